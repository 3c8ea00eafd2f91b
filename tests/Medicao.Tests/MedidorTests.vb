Public Class MedidorTests

    Private Shared ReadOnly n As String = (Environment.TickCount And &HFFFFF).ToString

    Private Shared Function Inserir(ByVal pSQL As String) As Integer
        Assert.True(classMySQL.Executar(pSQL, False, False, 0))
        Return classPrincipal.GetLastInsertID("")
    End Function

    Private Shared Sub Escolher(ByVal pCombo As ComboBox, ByVal pInicio As String)
        pCombo.SelectedIndex = pCombo.FindString(pInicio)
        Assert.NotEqual(-1, pCombo.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Picks the row of pId in the search window that is open.
    ''' </summary>
    Private Shared Sub Selecionar(ByVal pId As Integer)
        Dim p = Application.OpenForms.OfType(Of Apoio.UI.frmPesquisaSimples).Last()
        p.dgvLista.CurrentCell = p.dgvLista.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = pId).Cells(1)
        p.Selecionar()
    End Sub

    ''' <summary>
    ''' A transformer typed in, with its combos filled on Load and the tap description built, is
    ''' saved, changed and saved again, found by its code and through the search window, and closed.
    ''' </summary>
    <Fact>
    Public Sub Transformador_grava_altera_localiza_pesquisa_e_fecha()
        Executar(Sub()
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
                     Escolher(Ctl(Of ComboBox)(f, "cmbLocal"), Format(loc, "00000"))
                     Escolher(Ctl(Of ComboBox)(f, "cmbTipoLigacao"), "Delta / Estrela")
                     Escolher(Ctl(Of ComboBox)(f, "cmbPotencia"), Format(pot, "000"))
                     Escolher(Ctl(Of ComboBox)(f, "cmbTapPrimario"), Format(tp, "000"))
                     Escolher(Ctl(Of ComboBox)(f, "cmbTapSecundario"), Format(ts, "000"))
                     Escolher(Ctl(Of ComboBox)(f, "cmbClasseTensao"), Format(tp, "000"))
                     Assert.Equal(-1, Ctl(Of ComboBox)(f, "cmbClasseTensao").FindString(Format(ts, "000")))
                     Assert.Equal("13,8KV " & n & " | 220V " & n, Ctl(Of TextBox)(f, "txtDescrTAP").Text)
                     Ctl(Of TextBox)(f, "txtReatancia").Text = "1,5"
                     For Each par In {({"txtCodigoAlmox", mat}), ({"txtCodigoFabric", fab}), ({"txtCodigoProprietario", pro})}
                         Ctl(Of TextBox)(f, CStr(par(0))).Text = CStr(par(1))
                         Tecla(Ctl(Of TextBox)(f, CStr(par(0))), Keys.Enter)
                     Next
                     Assert.Equal({"Transformador salvo com sucesso."}, Responder(Sub() Botao(f, "btSalvar").PerformClick()))
                     Dim id = CInt(Ctl(Of TextBox)(f, "txtCodigo").Text)
                     Assert.Equal("NS" & n & "|75|kV|1.5|TRAFO 75 " & n & "|WEG " & n & "|CONCESSIONARIA " & n, Valor("SELECT CONCAT_WS('|', numero_serie, potencia, unidade_tap_primario, reatancia, descricao_almox, descricao_fabricante, descricao_proprietario) FROM medicao.transformador WHERE id = " & id))

                     Ctl(Of TextBox)(f, "txtModelo").Text = "M2"
                     Assert.Equal({"Transformador atualizado com sucesso."}, Responder(Sub() Botao(f, "btSalvar").PerformClick()))
                     Assert.Equal("M2", Valor("SELECT modelo FROM medicao.transformador WHERE id = " & id))
                     Assert.Equal(1L, Valor("SELECT COUNT(*) FROM medicao.transformador WHERE numero_serie = 'NS" & n & "'"))

                     Botao(f, "btNovo").PerformClick()
                     Dim txtCodigo = Ctl(Of TextBox)(f, "txtCodigo")
                     txtCodigo.Text = CStr(id)
                     Tecla(txtCodigo, Keys.Enter)
                     Assert.Equal("M2", Ctl(Of TextBox)(f, "txtModelo").Text)
                     Assert.Equal("1,50", Ctl(Of TextBox)(f, "txtReatancia").Text)
                     Assert.Equal("13,8KV " & n & " | 220V " & n, Ctl(Of TextBox)(f, "txtDescrTAP").Text)

                     Botao(f, "btNovo").PerformClick()
                     Botao(f, "btPesquisar").PerformClick()
                     Selecionar(id)
                     Assert.Equal("NS" & n, Ctl(Of TextBox)(f, "txtNumSerie").Text)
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
                     Dim id = Inserir("INSERT INTO " & pTabela & " SET descricao='ITEM " & n & "'")
                     Dim f = Abrir(Of Form)("Cadastros", "Transformador")
                     Dim codigo = Ctl(Of TextBox)(f, pCodigo)
                     Dim descricao = Ctl(Of TextBox)(f, pDescricao)
                     codigo.Text = CStr(id)
                     Tecla(codigo, Keys.Enter)
                     Assert.Equal(Format(id, "00000") & "|ITEM " & n, codigo.Text & "|" & descricao.Text)
                     Ctl(Of Button)(f, pLimpar).PerformClick()
                     Assert.Equal("|", codigo.Text & "|" & descricao.Text)
                     Tecla(codigo, Keys.F3)
                     Selecionar(id)
                     Assert.Equal("ITEM " & n, descricao.Text)
                     Ctl(Of Button)(f, pLimpar).PerformClick()
                     Ctl(Of Button)(f, pPesquisar).PerformClick()
                     Selecionar(id)
                     Assert.Equal(Format(id, "00000"), codigo.Text)
                 End Sub)
    End Sub

End Class
