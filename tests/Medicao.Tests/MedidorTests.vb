''' <summary>
''' Drives the meter and transformer registers against the database. Each test inserts the rows it
''' needs with Inserir, opens the register through Abrir, works its controls, and compares the form
''' and the stored rows. The suffix n, appended to every inserted text and number, keeps the rows of
''' one run apart from those of other runs. NovoMedidor opens a register through Novo, which answers
''' the Novo dialog from a timer. The Almox meter type whose id is kept in tipo is inserted once and
''' reused by later tests in the same process, and Selecionar answers any search window by picking a
''' row by its id.
''' </summary>
Public Class MedidorTests

    ''' <summary>
    ''' Keeps the low 20 bits of the tick count, so n lies between 0 and 1048575 even when TickCount
    ''' is negative. For example, 5000000 gives 805696. It is Shared, so every test in one run uses
    ''' the same value.
    ''' </summary>
    Private Shared ReadOnly n As String = (Environment.TickCount And &HFFFFF).ToString

    ''' <summary>
    ''' The test fails at once if Executar returns False. Otherwise the new id is read with
    ''' GetLastInsertID, so no other insert may run between the two calls.
    ''' </summary>
    Private Shared Function Inserir(ByVal pSQL As String) As Integer
        Assert.True(classMySQL.Executar(pSQL, False, False, 0))
        Return classPrincipal.GetLastInsertID("")
    End Function

    ''' <summary>
    ''' FindString matches a prefix without regard to case and returns the first item that starts
    ''' with pInicio. For example, "00001" picks the item whose text begins with that code. The
    ''' assertion fails the test when no item matches.
    ''' </summary>
    Private Shared Sub Escolher(ByVal pCombo As ComboBox, ByVal pInicio As String)
        pCombo.SelectedIndex = pCombo.FindString(pInicio)
        Assert.NotEqual(-1, pCombo.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Picks the row of pId in the search window that is open.
    ''' </summary>
    Private Shared Sub Selecionar(ByVal pId As Integer)
        ' Takes the last search window in Application.OpenForms. Single throws if no row, or more
        ' than one row, has pId in its first cell. The current cell is put on column 1 before that
        ' window's Selecionar is called.
        Dim p = Application.OpenForms.OfType(Of Apoio.UI.frmPesquisaSimples).Last()
        p.dgvLista.CurrentCell = p.dgvLista.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = pId).Cells(1)
        p.Selecionar()
    End Sub

    ''' <summary>
    ''' Id of the Almox meter type row, shared by every test of the class. A value of 0 means it has
    ''' not been inserted yet. Medidor_tipo_almox_pesquisa_e_limpa looks for this same id in the
    ''' search window.
    ''' </summary>
    Private Shared tipo As Integer

    ''' <summary>
    ''' Presses Novo in the meter register and answers its dialog: a single meter, or the range
    ''' pFaixa (prefix, first, last, digits). A dialog left open by a refusal is cancelled.
    ''' </summary>
    Private Shared Sub Novo(ByVal f As Form, ByVal ParamArray pFaixa() As String)
        ' The timer starts before btNovo is pressed, so its ticks can reach the dialog while the
        ' click is still running. It polls every 50 ms.
        Using relogio As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick, Sub()
                                         ' Each tick returns until a visible dialog exists. The
                                         ' timer then stops, so the dialog is answered only once.
                                         Dim d = Application.OpenForms.OfType(Of frmCadastroMedidorNovo).FirstOrDefault(Function(x) x.Visible)
                                         If d Is Nothing Then Exit Sub
                                         relogio.Stop()
                                         ' With pFaixa, RadioButton2 chooses the range mode, and
                                         ' the four values fill the digits, prefix, first and last
                                         ' numbers. Novo(f, "M", "5", "12", "4") asks for M
                                         ' numbers 5 to 12, written with 4 digits.
                                         If pFaixa.Length > 0 Then
                                             Ctl(Of RadioButton)(d, "RadioButton2").Checked = True
                                             Ctl(Of NumericUpDown)(d, "nudDigitosFormat").Value = CInt(pFaixa(3))
                                             Ctl(Of TextBox)(d, "txtPrefixo").Text = pFaixa(0)
                                             Ctl(Of TextBox)(d, "txtNumeroInicial").Text = pFaixa(1)
                                             Ctl(Of TextBox)(d, "txtNumeroFinal").Text = pFaixa(2)
                                         End If
                                         Botao(d, "btConfirmar").PerformClick()
                                         ' If Confirmar refuses the range, the dialog is still
                                         ' open. Cancelar then closes it, so the press of btNovo
                                         ' can return and the test does not hang.
                                         If Not d.IsDisposed Then Botao(d, "btCancelar").PerformClick()
                                     End Sub
            relogio.Start()
            Botao(f, "btNovo").PerformClick()
        End Using
    End Sub

    ''' <summary>
    ''' Opens the meter register and starts a new meter with its required fields: the number, an
    ''' Almox meter type found by its code (Enter) and the situation A.
    ''' </summary>
    Private Shared Function NovoMedidor(ByVal pNumero As String, ByVal ParamArray pFaixa() As String) As Form
        ' The type row is inserted on the first call only. Its id_almox 77, the TRIFASICO and
        ' ELETRONICO descriptions, 220V, 6 digits, ABCN and KWH are the values later tests expect
        ' the form and the saved meter to carry.
        If tipo = 0 Then tipo = Inserir("INSERT INTO medicao.tipo_medidor_almox SET id_almox=77, descricao_tipo_fase='TRIFASICO', descricao_tipo_medidor='ELETRONICO', fase_ligacao='ABCN', numero_digitos=6, id_tipo_medidor=3, id_tipo_fase=2, id_tensao=4, descricao_tensao='220V', id_corrente=5, tipo_medicao='E', descricao_tipo_grandeza_medida='KWH'")
        Dim f = Abrir(Of Form)("Cadastros", "Medidor")
        ' An empty pNumero leaves txtNumero as the dialog left it. For a range, that is the De ...
        ' até ... text that Medidor_faixa_grava_oito_medidores checks.
        Novo(f, pFaixa)
        If pNumero <> "" Then Ctl(Of TextBox)(f, "txtNumero").Text = pNumero
        Dim tipoAlmox = Ctl(Of TextBox)(f, "txtCodigoTipoMedidorAlmox")
        tipoAlmox.Text = CStr(tipo)
        ' Enter on the type code loads the type's fields into the form. Situation A is then picked
        ' by prefix.
        Tecla(tipoAlmox, Keys.Enter)
        Escolher(Ctl(Of ComboBox)(f, "cbSituacao"), "A")
        Return f
    End Function

    ''' <summary>
    ''' A transformer typed in, with its combos filled on Load and the tap description built, is
    ''' saved, changed and saved again, found by its code and through the search window, and closed.
    ''' </summary>
    <Fact>
    Public Sub Transformador_grava_altera_localiza_pesquisa_e_fecha()
        Executar(Sub()
                     ' Each lookup row is inserted with n in its description, so the combos and
                     ' the descriptions stored by the save can be matched to this run.
                     Dim pot = Inserir("INSERT INTO medicao.potencia SET descricao='75KVA " & n & "', potencia_minima=75, potencia_maxima=75, unidade='kVA'")
                     Dim tp = Inserir("INSERT INTO medicao.tensao SET descricao='13,8KV " & n & "', tensao_minima=13.8, tensao_maxima=13.8, unidade='kV'")
                     Dim ts = Inserir("INSERT INTO medicao.tensao SET descricao='220V " & n & "', tensao_minima=127, tensao_maxima=220, unidade='V'")
                     Dim loc = Inserir("INSERT INTO medicao.local_instalacao SET descricao='POSTE " & n & "'")
                     Dim mat = Inserir("INSERT INTO almox.material SET descricao='TRAFO 75 " & n & "', unidade='UN'")
                     Dim fab = Inserir("INSERT INTO medicao.fabricante SET descricao='WEG " & n & "'")
                     Dim pro = Inserir("INSERT INTO medicao.proprietario SET descricao='CONCESSIONARIA " & n & "'")
                     Dim f = Abrir(Of Form)("Cadastros", "Transformador")
                     Ctl(Of TextBox)(f, "txtNumSerie").Text = "NS" & n
                     Escolher(Ctl(Of ComboBox)(f, "cmbDistrito"), "00001")
                     ' Combo items start with the padded id: a location with id 42 is found as
                     ' 00042. Potency and tension ids are padded to three digits, so 7 becomes
                     ' 007.
                     Escolher(Ctl(Of ComboBox)(f, "cmbLocal"), Format(loc, "00000"))
                     Escolher(Ctl(Of ComboBox)(f, "cmbTipoLigacao"), "Delta / Estrela")
                     ' With only serial number, district, location and connection type given, the
                     ' save must name the four missing fields in one message and insert nothing.
                     Assert.Equal({"Por favor, preencha os campos:" & vbCrLf & " - Potencia" & vbCrLf & " - TapPrimario" & vbCrLf & " - TapSecundario" & vbCrLf & " - ClasseTensao"}, Responder(Sub() Botao(f, "btSalvar").PerformClick()))
                     Assert.Equal(0L, Valor("SELECT COUNT(*) FROM medicao.transformador WHERE numero_serie = 'NS" & n & "'"))
                     Escolher(Ctl(Of ComboBox)(f, "cmbPotencia"), Format(pot, "000"))
                     Escolher(Ctl(Of ComboBox)(f, "cmbTapPrimario"), Format(tp, "000"))
                     Escolher(Ctl(Of ComboBox)(f, "cmbTapSecundario"), Format(ts, "000"))
                     Escolher(Ctl(Of ComboBox)(f, "cmbClasseTensao"), Format(tp, "000"))
                     ' The classe de tensão combo offers the 13,8KV tension but not the 220V one:
                     ' FindString returns -1 for the secondary tap's id.
                     Assert.Equal(-1, Ctl(Of ComboBox)(f, "cmbClasseTensao").FindString(Format(ts, "000")))
                     ' The tap description joins the primary and secondary tension descriptions
                     ' with " | ".
                     Assert.Equal("13,8KV " & n & " | 220V " & n, Ctl(Of TextBox)(f, "txtDescrTAP").Text)
                     Ctl(Of TextBox)(f, "txtReatancia").Text = "1,5"
                     Ctl(Of DateTimePicker)(f, "dtpDataFabricacao").Value = #12/10/2020#
                     Ctl(Of DateTimePicker)(f, "dtpDataCompra").Value = #6/5/2021#
                     ' Each code is typed and confirmed with Enter so the form fetches the
                     ' matching description. The save stores these descriptions, as the query
                     ' below expects.
                     For Each par In {({"txtCodigoAlmox", mat}), ({"txtCodigoFabric", fab}), ({"txtCodigoProprietario", pro})}
                         Ctl(Of TextBox)(f, CStr(par(0))).Text = CStr(par(1))
                         Tecla(Ctl(Of TextBox)(f, CStr(par(0))), Keys.Enter)
                     Next
                     Assert.Equal({"Transformador salvo com sucesso."}, Responder(Sub() Botao(f, "btSalvar").PerformClick()))
                     Dim id = CInt(Ctl(Of TextBox)(f, "txtCodigo").Text)
                     ' The reactance typed as 1,5 is stored as 1.5. Potency 75 and tap unit kV
                     ' come from the chosen potency and primary tension rows.
                     Assert.Equal("NS" & n & "|75|kV|1.5|TRAFO 75 " & n & "|WEG " & n & "|CONCESSIONARIA " & n, Valor("SELECT CONCAT_WS('|', numero_serie, potencia, unidade_tap_primario, reatancia, descricao_almox, descricao_fabricante, descricao_proprietario) FROM medicao.transformador WHERE id = " & id))

                     Ctl(Of TextBox)(f, "txtModelo").Text = "M2"
                     ' A second save of the same record updates it. The message changes, and only
                     ' one row keeps this serial number.
                     Assert.Equal({"Transformador atualizado com sucesso."}, Responder(Sub() Botao(f, "btSalvar").PerformClick()))
                     Assert.Equal("M2", Valor("SELECT modelo FROM medicao.transformador WHERE id = " & id))
                     Assert.Equal(1L, Valor("SELECT COUNT(*) FROM medicao.transformador WHERE numero_serie = 'NS" & n & "'"))

                     ' The dates come back on a search by code, and a save keeps them.
                     Botao(f, "btNovo").PerformClick()
                     ' The pickers are set to today before loading, so the dates that are saved
                     ' afterwards can only have come back from the record.
                     Ctl(Of DateTimePicker)(f, "dtpDataFabricacao").Value = Today
                     Ctl(Of DateTimePicker)(f, "dtpDataCompra").Value = Today
                     Dim txtCodigo = Ctl(Of TextBox)(f, "txtCodigo")
                     txtCodigo.Text = CStr(id)
                     Tecla(txtCodigo, Keys.Enter)
                     Assert.Equal("M2", Ctl(Of TextBox)(f, "txtModelo").Text)
                     Ctl(Of TextBox)(f, "txtModelo").Text = "M3"
                     Responder(Sub() Botao(f, "btSalvar").PerformClick())
                     ' The save after loading by code keeps the fabrication and purchase dates of
                     ' the first save.
                     Assert.Equal("M3|2020-12-10|2021-06-05", Valor("SELECT CONCAT_WS('|', modelo, data_fabricacao, data_compra) FROM medicao.transformador WHERE id = " & id))
                     ' After loading, the reactance is shown with two decimals.
                     Assert.Equal("1,50", Ctl(Of TextBox)(f, "txtReatancia").Text)
                     Assert.Equal("13,8KV " & n & " | 220V " & n, Ctl(Of TextBox)(f, "txtDescrTAP").Text)

                     Botao(f, "btNovo").PerformClick()
                     Botao(f, "btPesquisar").PerformClick()
                     ' The search window is answered by picking this id, and the register must
                     ' then show the record's serial number.
                     Selecionar(id)
                     Assert.Equal("NS" & n, Ctl(Of TextBox)(f, "txtNumSerie").Text)
                     ' Fechar must close and dispose the register.
                     Botao(f, "btFechar").PerformClick()
                     Assert.True(f.IsDisposed)
                 End Sub)
    End Sub

    ''' <summary>
    ''' The transformer's lookups: a code and Enter, F3 and the search button through the search
    ''' window, and the clear button.
    ''' </summary>
    <Theory>
    <InlineData("almox.material", "txtCodigoAlmox", "txtDescrAlmox", "btPesqAlmox", "btLimparDescrAlmox")>
    <InlineData("medicao.fabricante", "txtCodigoFabric", "txtDescrFabric", "btPesqFabric", "txtLimparFabric")>
    <InlineData("medicao.proprietario", "txtCodigoProprietario", "txtDescrProprietario", "btPesqProprietario", "btLimparProprietario")>
    Public Sub Transformador_busca_material_fabricante_e_proprietario(ByVal pTabela As String, ByVal pCodigo As String, ByVal pDescricao As String, ByVal pPesquisar As String, ByVal pLimpar As String)
        Executar(Sub()
                     ' The inserted row's id is what the code box must show, padded to five
                     ' digits. For id 42, the check expects "00042|ITEM " followed by n.
                     Dim id = Inserir("INSERT INTO " & pTabela & " SET descricao='ITEM " & n & "'")
                     Dim f = Abrir(Of Form)("Cadastros", "Transformador")
                     Dim codigo = Ctl(Of TextBox)(f, pCodigo)
                     Dim descricao = Ctl(Of TextBox)(f, pDescricao)
                     codigo.Text = CStr(id)
                     Tecla(codigo, Keys.Enter)
                     Assert.Equal(Format(id, "00000") & "|ITEM " & n, codigo.Text & "|" & descricao.Text)
                     ' The clear button must empty both the code and the description.
                     Ctl(Of Button)(f, pLimpar).PerformClick()
                     Assert.Equal("|", codigo.Text & "|" & descricao.Text)
                     ' F3 in the empty code box opens a search window. After the pick, only the
                     ' description is checked here.
                     Tecla(codigo, Keys.F3)
                     Selecionar(id)
                     Assert.Equal("ITEM " & n, descricao.Text)
                     Ctl(Of Button)(f, pLimpar).PerformClick()
                     ' After a second clear, the search button must fill both boxes, including the
                     ' padded code.
                     Ctl(Of Button)(f, pPesquisar).PerformClick()
                     Selecionar(id)
                     Assert.Equal(Format(id, "00000"), codigo.Text)
                 End Sub)
    End Sub

    ''' <summary>
    ''' A new single meter is saved with the fields its Almox type fills, changed (the situation
    ''' from the refreshed list) and saved again (with its audit rows), found by its code and through the search window, deleted by the
    ''' admin and the window closed with Esc.
    ''' </summary>
    <Fact>
    Public Sub Medidor_grava_altera_localiza_pesquisa_exclui_e_fecha()
        Executar(Sub()
                     Dim f = NovoMedidor("A" & n)
                     ' Loading the type fills the code with 77, the phase and meter descriptions
                     ' joined by a space, the measurement description, 220V and 6 digits.
                     Assert.Equal("77|TRIFASICO ELETRONICO|ELETRÔNICA|220V|6", Ctl(Of TextBox)(f, "txtCodigoAlmox").Text & "|" & Ctl(Of TextBox)(f, "txtDescricaoTipoMedidorAlmox").Text & "|" & Ctl(Of TextBox)(f, "txtDescricaoTipoMedicao").Text & "|" & Ctl(Of TextBox)(f, "txtDescricaoBobinaTensao").Text & "|" & Ctl(Of NumericUpDown)(f, "nudDigitos").Value)
                     Ctl(Of TextBox)(f, "txtConstKwh").Text = "1,5"
                     Ctl(Of DateTimePicker)(f, "dtpDataAquisicao").Value = #1/2/2020#
                     ' The acquisition picker is ticked so that its date is saved. The stored row
                     ' below carries that date, and after reloading the picker is still ticked.
                     Ctl(Of DateTimePicker)(f, "dtpDataAquisicao").Checked = True
                     Assert.Equal({"Medidor gravado com sucesso!"}, Responder(Sub() Botao(f, "btSalvar").PerformClick()))
                     Dim txtCodigo = Ctl(Of TextBox)(f, "txtCodigo")
                     Dim id = CInt(txtCodigo.Text)
                     ' Values not typed in (ABCN, 6, E, 220V, KWH) come from the Almox type row.
                     ' The constant 1,5 is stored as 1.5.
                     Assert.Equal("A" & n & "|ABCN|6|A|E|1.5|2020-01-02|220V|KWH", Valor("SELECT CONCAT_WS('|', numero, fase_ligacao, numero_digitos, situacao, tipo_medicao, const_kwh, data_aquisicao, descricao_tensao, descricao_tipo_grandeza_medida) FROM medicao.medidor WHERE id = " & id))

                     Ctl(Of TextBox)(f, "txtModelo").Text = "MOD " & n
                     ' The situation combo is refreshed before R - Reparo is picked, so the choice
                     ' is made from the reloaded list.
                     Ctl(Of Button)(f, "btAtualizarComboSituacao").PerformClick()
                     Escolher(Ctl(Of ComboBox)(f, "cbSituacao"), "R - Reparo")
                     Responder(Sub() Botao(f, "btSalvar").PerformClick())
                     Assert.Equal("MOD " & n & "|R", Valor("SELECT CONCAT_WS('|', modelo, situacao) FROM medicao.medidor WHERE id = " & id))
                     ' The audit rows for this meter, read in id order, must be exactly the
                     ' operations I, O and U. The U row's data must include the new model.
                     Assert.Equal("IOU", Valor("SELECT GROUP_CONCAT(operacao ORDER BY id SEPARATOR '') FROM medicao.auditoria WHERE tabela = '`medicao`.medidor' AND id_registro = " & id))
                     Assert.Contains("modelo=MOD " & n, CStr(Valor("SELECT dados FROM medicao.auditoria WHERE operacao = 'U' AND id_registro = " & id)))

                     txtCodigo.Text = CStr(id)
                     Tecla(txtCodigo, Keys.Enter)
                     ' Loading by code restores the number, the model, the situation with its
                     ' description, the constant as 1,5, phase C ticked and the acquisition picker
                     ' ticked.
                     Assert.Equal("A" & n & "|MOD " & n & "|R - Reparo|1,5|True|True", Ctl(Of TextBox)(f, "txtNumero").Text & "|" & Ctl(Of TextBox)(f, "txtModelo").Text & "|" & Ctl(Of ComboBox)(f, "cbSituacao").Text & "|" & Ctl(Of TextBox)(f, "txtConstKwh").Text & "|" & Ctl(Of CheckBox)(f, "chkFaseC").Checked & "|" & Ctl(Of DateTimePicker)(f, "dtpDataAquisicao").Checked)

                     Botao(f, "btPesquisar").PerformClick()
                     Selecionar(id)
                     Assert.Equal(CStr(id), txtCodigo.Text)

                     Assert.True(Botao(f, "btExcluir").Visible)
                     Responder(Sub() Botao(f, "btExcluir").PerformClick(), DialogResult.Yes)
                     ' The delete is confirmed with Yes, after which no row with this id may
                     ' remain.
                     Assert.Equal(0L, Valor("SELECT COUNT(*) FROM medicao.medidor WHERE id = " & id))
                     Tecla(f, Keys.Escape)
                     Assert.True(f.IsDisposed)
                 End Sub)
    End Sub

    ''' <summary>
    ''' A meter without a situation is saved with none; one whose Almox code is not a number is
    ''' refused by the server, and no success is shown.
    ''' </summary>
    <Fact>
    Public Sub Medidor_sem_situacao_grava_e_codigo_almox_invalido_nao()
        Executar(Sub()
                     Dim f = NovoMedidor("B" & n)
                     ' SelectedIndex -1 empties the situation. The save must still succeed, and
                     ' the stored situation is read back as DBNull.
                     Ctl(Of ComboBox)(f, "cbSituacao").SelectedIndex = -1
                     Assert.Equal({"Medidor gravado com sucesso!"}, Responder(Sub() Botao(f, "btSalvar").PerformClick()))
                     Assert.IsType(Of DBNull)(Valor("SELECT situacao FROM medicao.medidor WHERE numero = 'B" & n & "'"))
                     f = NovoMedidor("C" & n)
                     ' A non-numeric Almox code is sent to the server. Only the last message is
                     ' checked, and it must be the error text. No row with that number may exist
                     ' afterwards.
                     Ctl(Of TextBox)(f, "txtCodigoAlmox").Text = "ABC"
                     Dim textos = Responder(Sub() Botao(f, "btSalvar").PerformClick())
                     Assert.Equal("Ocorreu um erro ao gravar o medidor!", textos.Last())
                     Assert.Equal(0L, Valor("SELECT COUNT(*) FROM medicao.medidor WHERE numero = 'C" & n & "'"))
                 End Sub)
    End Sub

    ''' <summary>
    ''' "Faixa de medidores" from M0005 to M0012 saves the 8 meters, with a progress window.
    ''' </summary>
    <Fact>
    Public Sub Medidor_faixa_grava_oito_medidores()
        Executar(Sub()
                     Dim p = "M" & n & "-"
                     ' With prefix M plus n plus a hyphen, first number 5, last number 12 and 4
                     ' digits, txtNumero shows the range from ...0005 to ...0012. That asks for 12
                     ' - 5 + 1 = 8 meters.
                     Dim f = NovoMedidor("", p, "5", "12", "4")
                     Assert.Equal("De " & p & "0005 até " & p & "0012", Ctl(Of TextBox)(f, "txtNumero").Text)
                     Dim progresso As Apoio.UI.frmIndicadorProgresso = Nothing
                     ' The progress window is caught while the save runs. On each change of
                     ' txtCodigoControle, If keeps the first window found, so it can still be read
                     ' after the save has finished.
                     AddHandler Ctl(Of TextBox)(f, "txtCodigoControle").TextChanged, Sub() progresso = If(progresso, Application.OpenForms.OfType(Of Apoio.UI.frmIndicadorProgresso).FirstOrDefault())
                     ' Yes answers the confirmation for 8 meters, and the success message follows.
                     Assert.Equal({"Tem certeza de que deseja adicionar 8 medidores?", "Medidores gravados com sucesso!"}, Responder(Sub() Botao(f, "btSalvar").PerformClick(), DialogResult.Yes))
                     ' At the end the progress window reads 8 de 8, its second line shows the last
                     ' number, and the bar stands at its maximum of 8.
                     Assert.Equal("8 de 8|" & p & "0012|8|8", progresso.lblLinha1.Text & "|" & progresso.lblLinha2.Text & "|" & progresso.pgbProgresso.Value & "|" & progresso.pgbProgresso.Maximum)
                     ' All eight numbers must be stored. Padding to 4 digits makes their text
                     ' order the same as their numeric order.
                     Assert.Equal(p & "0005," & p & "0006," & p & "0007," & p & "0008," & p & "0009," & p & "0010," & p & "0011," & p & "0012", Valor("SELECT GROUP_CONCAT(numero ORDER BY numero) FROM medicao.medidor WHERE numero LIKE '" & p & "%'"))
                 End Sub)
    End Sub

    ''' <summary>
    ''' A meter linked to a consumer unit (its group filled from uc) keeps the situation I; an
    ''' unlinked one can't be set to I. Nothing is saved.
    ''' </summary>
    <Theory>
    <InlineData("I", True, "A", "Este medidor esta vinculado a uma unidade consumidora, e não pode ser modificado a situação.")>
    <InlineData("A", False, "I", "Este medidor não esta vinculado a nenhuma unidade consumidora, e não pode ser modificado a situação para imobilizado.")>
    Public Sub Medidor_situacao_segue_o_vinculo_com_a_uc(ByVal pSituacao As String, ByVal pVinculado As Boolean, ByVal pNova As String, ByVal pMensagem As String)
        Executar(Sub()
                     Dim id = Inserir("INSERT INTO medicao.medidor SET id_almox=1, numero='S" & n & "', id_tipo_medidor_almox=1, situacao='" & pSituacao & "'")
                     If pVinculado Then Inserir("INSERT INTO med_exemplo.uc SET id_medidor=" & id & ", nome='CLIENTE " & n & "', zlc='12345678901', cep='12345678', uf='SP'")
                     Dim f = Abrir(Of Form)("Cadastros", "Medidor")
                     Dim txtCodigo = Ctl(Of TextBox)(f, "txtCodigo")
                     txtCodigo.Text = CStr(id)
                     Tecla(txtCodigo, Keys.Enter)
                     ' The consumer's data is formatted on load: zlc 12345678901 is shown as
                     ' 123.45.678901 and cep 12345678 as 12345-678.
                     If pVinculado Then Assert.Equal("CLIENTE " & n & "|123.45.678901|12345-678|SP", Ctl(Of TextBox)(f, "txtNome").Text & "|" & Ctl(Of TextBox)(f, "txtZonaLivroConta").Text & "|" & Ctl(Of MaskedTextBox)(f, "txtCep").Text & "|" & Ctl(Of TextBox)(f, "txtUf").Text)
                     Escolher(Ctl(Of ComboBox)(f, "cbSituacao"), pNova)
                     Dim textos = Responder(Sub() Botao(f, "btSalvar").PerformClick())
                     ' Exactly one message, matched by its start, and the stored situation must
                     ' still be pSituacao.
                     Assert.StartsWith(pMensagem, textos.Single())
                     Assert.Equal(pSituacao, Valor("SELECT situacao FROM medicao.medidor WHERE id = " & id))
                 End Sub)
    End Sub

    ''' <summary>
    ''' The meter's transformer: picked in the search window, cleared, found by its code with Enter,
    ''' and opened in its own register by the add button.
    ''' </summary>
    <Fact>
    Public Sub Medidor_transformador_pesquisa_limpa_localiza_e_abre()
        Executar(Sub()
                     ' The space-separated column names are turned into ", column=0" pieces, so
                     ' every listed id and numeric column of the transformer row is set to 0.
                     Dim trafo = Inserir("INSERT INTO medicao.transformador SET numero_serie='NS" & n & "', descricao_almox='TRAFO " & n & "'" & String.Concat("id_almox id_distrito id_local id_fabricante id_proprietario id_potencia reatancia impendancia perda_ferro perda_cobre id_tap_primario id_tap_secundario id_classe_tensao classe_inicial classe_final".Split(" "c).Select(Function(c) ", " & c & "=0")))
                     Dim f = Abrir(Of Form)("Cadastros", "Medidor")
                     Dim codigo = Ctl(Of TextBox)(f, "txtCodigoTransformador")
                     Dim descricao = Ctl(Of TextBox)(f, "txtDescricaoTransformador")
                     Ctl(Of Button)(f, "btPesquisarTransformador").PerformClick()
                     Selecionar(trafo)
                     ' Picking fills the code without padding and builds the description from the
                     ' serial number, " - " and the almox description.
                     Assert.Equal(trafo & "|NS" & n & " - TRAFO " & n, codigo.Text & "|" & descricao.Text)
                     Ctl(Of Button)(f, "btLimparTransformador").PerformClick()
                     Assert.Equal("|", codigo.Text & "|" & descricao.Text)
                     codigo.Text = CStr(trafo)
                     Tecla(codigo, Keys.Enter)
                     Assert.Equal("NS" & n & " - TRAFO " & n, descricao.Text)
                     ' The add button must open the transformer register on this same record,
                     ' checked here by its serial number.
                     Ctl(Of Button)(f, "btAddTransformador").PerformClick()
                     Dim t = Application.OpenForms.OfType(Of frmCadastroTransformador).Single()
                     Assert.Equal("NS" & n, Ctl(Of TextBox)(t, "txtNumSerie").Text)
                 End Sub)
    End Sub

    ''' <summary>
    ''' The Almox meter type picked in the search window fills the type fields; clear empties it.
    ''' </summary>
    <Fact>
    Public Sub Medidor_tipo_almox_pesquisa_e_limpa()
        Executar(Sub()
                     Dim f = NovoMedidor("")
                     Ctl(Of Button)(f, "btLimparTipoMedidorAlmox").PerformClick()
                     Assert.Equal("", Ctl(Of TextBox)(f, "txtCodigoTipoMedidorAlmox").Text & Ctl(Of TextBox)(f, "txtDescricaoTipoMedidorAlmox").Text)
                     ' The phase code is emptied before searching, so the values checked after the
                     ' pick come from the chosen type: phase 2 and current coil 5, the
                     ' id_tipo_fase and id_corrente of the row NovoMedidor inserted.
                     Ctl(Of TextBox)(f, "txtCodigoTipoFase").Text = ""
                     Ctl(Of Button)(f, "btPesquisarTipoMedidorAlmox").PerformClick()
                     Selecionar(tipo)
                     Assert.Equal(tipo & "|TRIFASICO ELETRONICO|2|5", Ctl(Of TextBox)(f, "txtCodigoTipoMedidorAlmox").Text & "|" & Ctl(Of TextBox)(f, "txtDescricaoTipoMedidorAlmox").Text & "|" & Ctl(Of TextBox)(f, "txtCodigoTipoFase").Text & "|" & Ctl(Of TextBox)(f, "txtCodigoBobinaCorrente").Text)
                 End Sub)
    End Sub

    ''' <summary>
    ''' Each refresh button fills its combo again from its table.
    ''' </summary>
    <Theory>
    <InlineData("btAtualizarComboFabricante", "cbFabricante", "fabricante")>
    <InlineData("btAtualizarComboDisjuntor", "cbDisjuntor", "disjuntor")>
    <InlineData("Button1", "cbTipoPadraoMedicao", "tipo_padrao_medicao")>
    Public Sub Medidor_atualiza_combos(ByVal pBotao As String, ByVal pCombo As String, ByVal pTabela As String)
        Executar(Sub()
                     Dim f = Abrir(Of Form)("Cadastros", "Medidor")
                     ' The row is inserted after the form has loaded, so it can't be in the combo
                     ' until the refresh button is pressed. The expected item text is the padded
                     ' id, " - " and the description.
                     Dim id = Inserir("INSERT INTO medicao." & pTabela & " SET descricao='NOVO " & n & "'")
                     Dim combo = Ctl(Of ComboBox)(f, pCombo)
                     Assert.Equal(-1, combo.FindStringExact(Format(id, "00000") & " - NOVO " & n))
                     Ctl(Of Button)(f, pBotao).PerformClick()
                     Escolher(combo, Format(id, "00000") & " - NOVO " & n)
                     ' The row is deleted at the end; the result of this Executar call is not
                     ' checked.
                     classMySQL.Executar("DELETE FROM medicao." & pTabela & " WHERE id = " & id, False, False, 0)
                 End Sub)
    End Sub

    ''' <summary>
    ''' The observations keep bold, italic and the font size chosen through a save and a new
    ''' search by code.
    ''' </summary>
    <Fact>
    Public Sub Medidor_observacoes_negrito_italico_e_tamanho()
        Executar(Sub()
                     Dim f = NovoMedidor("O" & n)
                     ' The second tab, which holds the observations box, is selected before the
                     ' text is edited.
                     Ctl(Of TabControl)(f, "TabControl1").SelectedIndex = 1
                     Dim obs = Ctl(Of RichTextBox)(f, "txtObservacoes")
                     obs.Text = "negrito normal"
                     ' The first 7 characters are the word negrito. They get bold, italic and the
                     ' first size in the list, which must be 8.
                     obs.Select(0, 7)
                     Dim barra = Ctl(Of ToolStrip)(f, "ToolStrip2")
                     barra.Items("btNegrito").PerformClick()
                     barra.Items("btItalico").PerformClick()
                     Dim tamanho = CType(barra.Items("cbFontSize"), ToolStripComboBox)
                     tamanho.SelectedIndex = 0
                     Assert.Equal(FontStyle.Bold Or FontStyle.Italic, obs.SelectionFont.Style)
                     Assert.Equal(8.0F, obs.SelectionFont.Size)
                     Responder(Sub() Botao(f, "btSalvar").PerformClick())
                     Dim txtCodigo = Ctl(Of TextBox)(f, "txtCodigo")
                     ' Rewriting the same code and pressing Enter reloads the record, so the
                     ' formatting checked next has gone through the database.
                     txtCodigo.Text = txtCodigo.Text
                     Tecla(txtCodigo, Keys.Enter)
                     obs.Select(0, 7)
                     Assert.Equal(FontStyle.Bold Or FontStyle.Italic, obs.SelectionFont.Style)
                     Assert.Equal(8.0F, obs.SelectionFont.Size)
                     Assert.StartsWith("negrito normal", obs.Text)
                 End Sub)
    End Sub

    ''' <summary>
    ''' The Novo dialog refuses a range that starts at zero or above its end; Cancelar closes it
    ''' and the meter stays a single one.
    ''' </summary>
    <Theory>
    <InlineData("0", "12", "O número inicial não pode ser zero!")>
    <InlineData("13", "12", "O número inicial não pode ser maior do que o número final!")>
    Public Sub Medidor_novo_recusa_faixa_invalida(ByVal pInicial As String, ByVal pFinal As String, ByVal pMensagem As String)
        Executar(Sub()
                     Dim f = Abrir(Of Form)("Cadastros", "Medidor")
                     ' Novo runs inside Responder, which collects the refusal. Novo then presses
                     ' Cancelar, so afterwards no Novo dialog may remain open and txtNumero must
                     ' still be editable, as for a single meter.
                     Assert.Equal({pMensagem}, Responder(Sub() Novo(f, "M", pInicial, pFinal, "4")))
                     Assert.True(Ctl(Of TextBox)(f, "txtNumero").Enabled)
                     Assert.Empty(Application.OpenForms.OfType(Of frmCadastroMedidorNovo))
                 End Sub)
    End Sub

End Class
