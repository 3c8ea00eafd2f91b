''' <summary>
''' The service connection register (frmCadastroRamal), opened from the main window.
''' </summary>
Public Class RamalTests

    ''' <summary>
    ''' Runs a statement and fails the test at once when classMySQL.Executar returns False, so a
    ''' setup step that did not reach the database stops the test before the later asserts run.
    ''' </summary>
    Private Shared Sub Sql(ByVal pSQL As String)
        Assert.True(classMySQL.Executar(pSQL, False, False, 0))
    End Sub

    ''' <summary>
    ''' Single throws when no search window is open or when more than one is, so a caller must have
    ''' opened exactly one frmPesquisaSimples before using this.
    ''' </summary>
    Private Shared Function Pesquisa() As Apoio.UI.frmPesquisaSimples
        Return Application.OpenForms.OfType(Of Apoio.UI.frmPesquisaSimples).Single()
    End Function

    ''' <summary>
    ''' Picks in the open search window the row of that id, filtered by pFiltro on column pColuna.
    ''' </summary>
    Private Shared Sub Escolher(ByVal pColuna As Integer, ByVal pFiltro As String, ByVal pId As Integer)
        Dim p = Pesquisa()
        p.cbColuna.SelectedIndex = pColuna
        p.txtFiltro.Text = pFiltro
        ' Listar runs after the column and filter are set, so the grid holds only the rows
        ' matching pFiltro.
        p.Listar()
        ' Takes the row whose first cell equals pId. Single fails if the filter left no such row
        ' or more than one. Cell 1 becomes current so that Selecionar acts on that row.
        p.dgvLista.CurrentCell = p.dgvLista.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = pId).Cells(1)
        ' Selecionar hands the chosen row back to the window that opened the search, which then
        ' fills its own fields.
        p.Selecionar()
    End Sub

    ''' <summary>
    ''' A new almox material, with its classification in the vida database; returns its code.
    ''' </summary>
    Private Shared Function Material() As Integer
        Sql("INSERT INTO almox.material (descricao, unidade) VALUES ('CABO RAMAL', 'M')")
        Dim id = CInt(Valor("SELECT LAST_INSERT_ID()"))
        ' REPLACE overwrites any vida.material row that already has this id, where a plain INSERT
        ' would fail on the key. The tipo_uc '10' and 'RAMAL' values come back as the first
        ' Classificação row in Material_do_almox_por_Enter_e_F3_e_limpar.
        Sql("REPLACE INTO vida.material (id, tipo_uc, tipo_uc_descricao) VALUES (" & id & ", '10', 'RAMAL')")
        Return id
    End Function

    Private Shared Function Abrir() As frmCadastroRamal
        Return Tela.Abrir(Of frmCadastroRamal)("Cadastros", "Ramal")
    End Function

    ''' <summary>
    ''' Opens the register and saves a new connection typed in: almox code, length, unit, phase A.
    ''' </summary>
    Private Shared Function Novo() As frmCadastroRamal
        Dim f = Abrir()
        ' btNovo puts the form into entry of a new record before any field is typed.
        Botao(f, "btNovo").PerformClick()
        Dim txt = Ctl(Of TextBox)(f, "txtCodigoAlmox")
        txt.Text = CStr(Material())
        ' Enter on the almox code runs the material lookup that fills the description and the
        ' Classificação tab.
        Tecla(txt, Keys.Enter)
        ' The length uses a comma as the decimal mark. Salvar_insere_e_depois_altera checks that
        ' it is stored as 12.5.
        Ctl(Of TextBox)(f, "txtComprimento").Text = "12,5"
        Dim cmb = Ctl(Of ComboBox)(f, "cmbUnidade")
        ' If "M" were missing, FindStringExact would return -1 and leave no unit selected. The
        ' save would then ask for Unidade, and the assert on the next line would fail.
        cmb.SelectedIndex = cmb.FindStringExact("M")
        Ctl(Of CheckBox)(f, "chkFaseA").Checked = True
        ' Responder collects the texts of the message boxes shown during the click. Exactly one
        ' text, the success message, must appear, so any validation message fails the test here.
        Assert.Equal({"Salvo com sucesso."}, Responder(Sub() Botao(f, "btSalvar").PerformClick()))
        Return f
    End Function

    Private Shared Function Codigo(ByVal f As Form) As Integer
        ' txtCodigo holds the id given on save or found by lookup. CInt throws on empty text, so
        ' call this only after one of those.
        Return CInt(Ctl(Of TextBox)(f, "txtCodigo").Text)
    End Function

    <Fact>
    Public Sub Ao_abrir_lista_as_unidades_do_almox_e_as_formacoes()
        ' The formation is inserted before Executar, so it already exists when the form fills its
        ' combo on opening.
        Sql("INSERT INTO medicao.ramal_formacao (descricao, ativo) VALUES ('QUADRUPLEX', 1)")
        Dim id = CInt(Valor("SELECT LAST_INSERT_ID()"))
        Executar(Sub()
                     Dim f = Abrir()
                     Assert.Contains("M", Ctl(Of ComboBox)(f, "cmbUnidade").Items.Cast(Of Object).Select(Function(i) CStr(i)))
                     ' Formation items read as the id padded to three digits, then " - ", then the
                     ' description. For example, id 7 gives "007 - QUADRUPLEX".
                     Assert.Contains(Format(id, "000") & " - QUADRUPLEX", Ctl(Of ComboBox)(f, "cmbFormacao").Items.Cast(Of String))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Banco_de_dados_inexistente_avisa_e_fecha()
        Executar(Sub()
                     ' Points the almox database name at one that does not exist. The Finally
                     ' block puts back "almox", so later tests in the same process use the real
                     ' database.
                     classPrincipal.strBD_Almox = "almox_inexistente"
                     Try
                         ' g is declared outside the lambda so the form returned by Abrir can
                         ' still be checked after Responder returns.
                         Dim g As Form = Nothing
                         Dim textos = Responder(Sub() g = Abrir())
                         ' The form disposed itself after showing the warning instead of staying
                         ' open.
                         Assert.True(g.IsDisposed)
                         Assert.Equal({"Não existe o banco de dados almox_inexistente!" & vbCrLf & "Favor entrar em contato com DraroRix."}, textos)
                     Finally
                         classPrincipal.strBD_Almox = "almox"
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub Salvar_pede_os_campos_obrigatorios()
        Executar(Sub()
                     Dim f = Abrir()
                     ' This count is taken before the save attempt and compared afterwards, which
                     ' shows the refused save wrote no row.
                     Dim linhas = Valor("SELECT COUNT(*) FROM medicao.ramal")
                     Botao(f, "btNovo").PerformClick()
                     ' The warning lists each empty required field by its control name without the
                     ' prefix, one per line, in this order.
                     Assert.Equal({"Por favor, preencha os campos:" & vbCrLf & " - CodigoAlmox" & vbCrLf & " - Comprimento" & vbCrLf & " - Unidade"},
                                  Responder(Sub() Botao(f, "btSalvar").PerformClick()))
                     Assert.Equal(linhas, Valor("SELECT COUNT(*) FROM medicao.ramal"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Salvar_insere_e_depois_altera()
        Executar(Sub()
                     Dim f = Novo()
                     Dim id = Codigo(f)
                     ' CONCAT_WS joins the columns with '|'. Here 12.5 is the "12,5" that was
                     ' typed, M is the unit, and 1 is phase A. The values A for tipo_ligacao and 1
                     ' for ativo were never set by Novo, so they are the form's defaults.
                     Assert.Equal("12.5|M|1|A|1", Valor("SELECT CONCAT_WS('|', comprimento, unidade, fase_a, tipo_ligacao, ativo) FROM medicao.ramal WHERE id = " & id))
                     Ctl(Of TextBox)(f, "txtComprimento").Text = "20"
                     ' A second save while the code is shown updates the same record.
                     Responder(Sub() Botao(f, "btSalvar").PerformClick())
                     Assert.Equal(id, Codigo(f))
                     Assert.Equal(20.0, Valor("SELECT comprimento FROM medicao.ramal WHERE id = " & id))
                     ' MAX(id) is still this id, so the second save inserted no new row.
                     Assert.Equal(id, CInt(Valor("SELECT MAX(id) FROM medicao.ramal")))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Localiza_pelo_codigo()
        Executar(Sub()
                     Dim f = Novo()
                     Dim id = Codigo(f)
                     ' The form is cleared first, so the values checked afterwards come from the
                     ' lookup and not from what was left on screen.
                     Botao(f, "btNovo").PerformClick()
                     Dim txt = Ctl(Of TextBox)(f, "txtCodigo")
                     txt.Text = CStr(id)
                     Tecla(txt, Keys.Enter)
                     Assert.Equal("CABO RAMAL", Ctl(Of TextBox)(f, "txtDescricaoAlmox").Text)
                     ' Ten Classificação rows are shown for the material found through the
                     ' connection.
                     Assert.Equal(10, Ctl(Of ListView)(f, "lvClassificacao").Items.Count)
                     Assert.Equal("12,5", Ctl(Of TextBox)(f, "txtComprimento").Text)
                     Assert.Equal("M", Ctl(Of ComboBox)(f, "cmbUnidade").Text)
                     Assert.True(Ctl(Of CheckBox)(f, "chkFaseA").Checked)
                     Assert.False(Ctl(Of CheckBox)(f, "chkFaseB").Checked)
                     ' This is the situation text of a connection with no consumer unit linked.
                     Assert.Equal("N - Não vinculado", Ctl(Of TextBox)(f, "txtSituacao").Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Pesquisa_e_escolhe_um_ramal()
        Executar(Sub()
                     Dim f = Novo()
                     Dim id = Codigo(f)
                     Botao(f, "btNovo").PerformClick()
                     Botao(f, "btPesquisar").PerformClick()
                     ' Search column 0 is filtered by the connection code itself.
                     Escolher(0, CStr(id), id)
                     Assert.Equal(id, Codigo(f))
                     Assert.Equal("12,5", Ctl(Of TextBox)(f, "txtComprimento").Text)
                 End Sub)
    End Sub

    ''' <summary>
    ''' The almox code found by Enter and by F3 (the search button) fills the description and the
    ''' Classificação tab from the vida database; the clear button empties them.
    ''' </summary>
    <Fact>
    Public Sub Material_do_almox_por_Enter_e_F3_e_limpar()
        Executar(Sub()
                     Dim id = Material()
                     Dim f = Abrir()
                     Dim txt = Ctl(Of TextBox)(f, "txtCodigoAlmox")
                     Dim lv = Ctl(Of ListView)(f, "lvClassificacao")
                     txt.Text = CStr(id)
                     Tecla(txt, Keys.Enter)
                     Assert.Equal("CABO RAMAL", Ctl(Of TextBox)(f, "txtDescricaoAlmox").Text)
                     Assert.Equal(10, lv.Items.Count)
                     ' The first classification row pairs the "Tipo UC" caption with the tipo_uc
                     ' code and description written by Material.
                     Assert.Equal({"Tipo UC", "10", "RAMAL"}, lv.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
                     Ctl(Of Button)(f, "btLimparAlmox").PerformClick()
                     ' Joining both texts and comparing them with "" checks that both boxes are
                     ' empty.
                     Assert.Equal("", txt.Text & Ctl(Of TextBox)(f, "txtDescricaoAlmox").Text)
                     Assert.Equal(0, lv.Items.Count)
                     ' F3 on the code box opens the same search window as the search button.
                     ' Escolher then picks the material there.
                     Tecla(txt, Keys.F3)
                     Escolher(0, CStr(id), id)
                     Assert.Equal(id, CInt(txt.Text))
                     Assert.Equal(10, lv.Items.Count)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Formacao_escolhida_traz_sua_quantidade()
        Sql("INSERT INTO medicao.ramal_formacao (descricao, ativo, quantidade) VALUES ('TRIPLEX', 1, 3)")
        Dim id = CInt(Valor("SELECT LAST_INSERT_ID()"))
        Executar(Sub()
                     Dim cmb = Ctl(Of ComboBox)(Abrir(), "cmbFormacao")
                     ' FindString matches the start of an item, for example "012 - " for id 12,
                     ' whatever description follows.
                     cmb.SelectedIndex = cmb.FindString(Format(id, "000") & " - ")
                     ' Selecting a formation copies its quantidade, 3 here, into the quantity box.
                     Assert.Equal("3", Ctl(Of TextBox)(cmb.FindForm(), "txtQuantidadeFormacao").Text)
                 End Sub)
    End Sub

    ''' <summary>
    ''' The formation, the underground type and the service date are saved and come back when the
    ''' connection is found.
    ''' </summary>
    <Fact>
    Public Sub Formacao_tipo_e_data_salvos_voltam_ao_localizar()
        Sql("INSERT INTO medicao.ramal_formacao (descricao, ativo, quantidade) VALUES ('DUPLEX', 1, 2)")
        Dim fm = CInt(Valor("SELECT LAST_INSERT_ID()"))
        Executar(Sub()
                     Dim f = Novo()
                     Dim id = Codigo(f)
                     Dim cmb = Ctl(Of ComboBox)(f, "cmbFormacao")
                     cmb.SelectedIndex = cmb.FindString(Format(fm, "000") & " - ")
                     Ctl(Of RadioButton)(f, "rbSubterranea").Checked = True
                     Dim dtp = Ctl(Of DateTimePicker)(f, "dtpDataServico")
                     dtp.Value = New Date(2020, 3, 15)
                     ' Checked must be True, otherwise no service date is saved.
                     dtp.Checked = True
                     Responder(Sub() Botao(f, "btSalvar").PerformClick())
                     ' With formation id 5, the expected text is "5|DUPLEX|2|S|2020-03-15". The
                     ' formation's description and quantity are copied into the connection row,
                     ' and S comes from rbSubterranea.
                     Assert.Equal(fm & "|DUPLEX|2|S|2020-03-15", Valor("SELECT CONCAT_WS('|', id_formacao, descricao_formacao, quantidade_formacao, tipo_ligacao, data_servico) FROM medicao.ramal WHERE id = " & id))
                     Botao(f, "btNovo").PerformClick()
                     Dim txt = Ctl(Of TextBox)(f, "txtCodigo")
                     txt.Text = CStr(id)
                     Tecla(txt, Keys.Enter)
                     Assert.Equal(Format(fm, "000") & " - DUPLEX", cmb.Text)
                     Assert.True(Ctl(Of RadioButton)(f, "rbSubterranea").Checked)
                     Assert.Equal(New Date(2020, 3, 15), dtp.Value.Date)
                     Botao(f, "btNovo").PerformClick()
                     ' btNovo leaves the service date unchecked.
                     Assert.False(dtp.Checked)
                 End Sub)
    End Sub

    ''' <summary>
    ''' Ligação tab: a consumer unit found through its search is linked, gone from the lists on
    ''' Novo, listed again when the connection is found, and unlinked.
    ''' </summary>
    <Fact>
    Public Sub Liga_lista_e_desliga_unidade_consumidora()
        Executar(Sub()
                     ' The unique name makes the filter on column 1 match only this unit.
                     Dim nome = "UC " & Guid.NewGuid().ToString("N")
                     ' The id is one above the highest id in either table, so it is unused in
                     ' both. IFNULL gives 1 when both tables are empty.
                     Dim uc = CInt(Valor("SELECT GREATEST((SELECT IFNULL(MAX(id), 0) FROM fatd.uc), (SELECT IFNULL(MAX(id), 0) FROM med_exemplo.uc)) + 1"))
                     Sql("INSERT INTO fatd.uc (id, nome, zlc, endereco) VALUES (" & uc & ", '" & nome & "', '12345678901', 'RUA A, 10')")
                     ' The same id goes into both databases. fatd.uc supplies the address, and
                     ' med_exemplo.uc holds the id_ramal link.
                     Sql("INSERT INTO med_exemplo.uc (id, nome, zlc) VALUES (" & uc & ", '" & nome & "', '12345678901')")
                     Dim f = Novo()
                     Dim id = Codigo(f)
                     Ctl(Of Button)(f, "btPesqUC").PerformClick()
                     Escolher(1, nome, uc)
                     Assert.Equal("RUA A, 10", Ctl(Of TextBox)(f, "txtEndereco").Text)
                     ' btAddUC writes id_ramal to the database at once, without btSalvar.
                     Ctl(Of Button)(f, "btAddUC").PerformClick()
                     Assert.Equal(id, Valor("SELECT id_ramal FROM med_exemplo.uc WHERE id = " & uc))
                     Dim lv = Ctl(Of ListView)(f, "lvUC")
                     Botao(f, "btNovo").PerformClick()
                     ' A sum of zero means that both lists were emptied by btNovo.
                     Assert.Equal(0, lv.Items.Count + Ctl(Of ListView)(f, "lvClassificacao").Items.Count)
                     Dim txt = Ctl(Of TextBox)(f, "txtCodigo")
                     txt.Text = CStr(id)
                     Tecla(txt, Keys.Enter)
                     ' The unit code is shown padded to five digits, then the zlc, then the name.
                     Assert.Equal({Format(uc, "00000"), "12345678901", nome}, lv.Items.Cast(Of ListViewItem).Single().SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
                     lv.Items(0).Selected = True
                     ' Unlinking needs a selected item and sets id_ramal back to 0.
                     Ctl(Of Button)(f, "btDelUC").PerformClick()
                     Assert.Equal(0, lv.Items.Count)
                     Assert.Equal(0, Valor("SELECT id_ramal FROM med_exemplo.uc WHERE id = " & uc))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Fechar_fecha_a_janela()
        Executar(Sub()
                     Dim f = Abrir()
                     ' btFechar closes the window, which leaves the form disposed.
                     Botao(f, "btFechar").PerformClick()
                     Assert.True(f.IsDisposed)
                 End Sub)
    End Sub

End Class
