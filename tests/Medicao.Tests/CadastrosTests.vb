''' <summary>
''' Drives the catalogue register forms through their buttons and keys, then reads the database with
''' Valor to check what each action stored. Every test runs its body inside Executar and opens its
''' form with Abrir, using the Cadastros menu item named in its data. Preencher turns a
''' "name=text|name=text" string into control input, so each InlineData row can describe the fields
''' of its register without code of its own. Presses that can raise dialogs go through Responder,
''' and its result is compared with the expected message texts.
''' </summary>
Public Class CadastrosTests

    ''' <summary>
    ''' Splits pCampos on | and skips empty pieces, so a trailing | does no harm. Each pair is then
    ''' split on =, and only the piece after the first = is kept as the text. For example,
    ''' "txtSigla=FX" gives the control named txtSigla the text FX. A combo is set by
    ''' FindStringExact, so a text not among its items gives SelectedIndex -1: the selection is
    ''' cleared and the test does not fail at this point.
    ''' </summary>
    Private Shared Sub Preencher(ByVal pForm As Form, ByVal pCampos As String)
        For Each par In pCampos.Split("|"c).Where(Function(p) p <> "")
            Dim ctrl = Ctl(Of Control)(pForm, par.Split("="c)(0))
            Dim texto = par.Split("="c)(1)
            If TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).SelectedIndex = CType(ctrl, ComboBox).FindStringExact(texto)
            Else
                ctrl.Text = texto
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each catalogue register, from the main window: save a new record, find it by its code,
    ''' change it, untick Ativo and save it again, find it through the search window, delete it,
    ''' close with Esc.
    ''' </summary>
    <Theory>
    <InlineData("Corrente", "medicao.corrente", "txtCorrenteMinima=2|txtCorrenteMaxima=5|cbUnidade=A", "2/5A", "txtCorrenteMaxima=6", "2/6A", True)>
    <InlineData("Disjuntor", "medicao.disjuntor", "txtDescricao=DISJ 40A", "DISJ 40A", "txtDescricao=DISJ 40A 2", "DISJ 40A 2", True)>
    <InlineData("Fabricante", "medicao.fabricante", "txtDescricao=FABRICA X|txtSigla=FX", "FABRICA X", "txtDescricao=FABRICA X 2", "FABRICA X 2", True)>
    <InlineData("Formação de Ramal", "medicao.ramal_formacao", "txtDescricao=DUPLEX|txtSigla=DX", "DUPLEX", "txtDescricao=DUPLEX 2", "DUPLEX 2", True)>
    <InlineData("Grandeza de Medida", "medicao.grandeza_medida", "txtDescricao=KWH", "KWH", "txtDescricao=KWH 2", "KWH 2", True)>
    <InlineData("Isolação de Ramal", "medicao.ramal_isolacao", "txtDescricao=XLPE|txtSigla=XL", "XLPE", "txtDescricao=XLPE 2", "XLPE 2", True)>
    <InlineData("Local de Instalação", "medicao.local_instalacao", "txtDescricao=POSTE", "POSTE", "txtDescricao=POSTE 2", "POSTE 2", True)>
    <InlineData("Material de Ramal", "medicao.ramal_material", "txtDescricao=ALUMINIO|txtSigla=AL", "ALUMINIO", "txtDescricao=ALUMINIO 2", "ALUMINIO 2", True)>
    <InlineData("Potência", "medicao.potencia", "txtPotenciaMinima=15|txtPotenciaMaxima=75|cbUnidade=kVA", "15/75kVA", "txtPotenciaMaxima=112,5", "15/112,5kVA", True)>
    <InlineData("Proprietário", "medicao.proprietario", "txtDescricao=PARTICULAR|txtSigla=PA", "PARTICULAR", "txtDescricao=PARTICULAR 2", "PARTICULAR 2", True)>
    <InlineData("Tensão", "medicao.tensao", "txtTensaoMinima=127|txtTensaoMaxima=220|cbUnidade=V", "127/220V", "txtTensaoMaxima=380", "127/380V", True)>
    <InlineData("Tensão de Isolação", "med_exemplo.ramal_tensao_isolacao", "txtDescricao=0,6/1KV", "0,6/1KV", "txtDescricao=0,6/1KV 2", "0,6/1KV 2", True)>
    <InlineData("Tipo de Fase", "medicao.tipo_fase", "txtDescricao=TRIFASICO", "TRIFASICO", "txtDescricao=TRIFASICO 2", "TRIFASICO 2", True)>
    <InlineData("Tipo de Medidor", "medicao.tipo_medidor", "txtDescricao=ELETRONICO", "ELETRONICO", "txtDescricao=ELETRONICO 2", "ELETRONICO 2", True)>
    <InlineData("Tipo de Padrão de Medição", "medicao.tipo_padrao_medicao", "txtDescricao=MURETA", "MURETA", "txtDescricao=MURETA 2", "MURETA 2", True)>
    <InlineData("Tipo de Posto de Transformação", "med_exemplo.tipo_posto", "txtDescricao=AEREO|txtSigla=AE", "AEREO", "txtDescricao=AEREO 2", "AEREO 2", False)>
    Public Sub Cadastro_grava_localiza_altera_pesquisa_exclui_e_fecha(ByVal pItem As String, ByVal pTabela As String, ByVal pCampos As String, ByVal pDescricao As String, ByVal pAlteracao As String, ByVal pNova As String, ByVal pExclui As Boolean)
        ' One record is followed through its whole life. Later steps rely on id and linhas from
        ' the first save, so the steps can't be reordered or run apart.
        Executar(Sub()
                     Dim f = Abrir(Of Form)("Cadastros", pItem)
                     Dim txtCodigo = Ctl(Of TextBox)(f, "txtCodigo")
                     Dim txtDescricao = Ctl(Of TextBox)(f, "txtDescricao")
                     ' Novo empties the form first, so the save inserts a new row. The description
                     ' is checked right after filling because the form builds it: for Corrente,
                     ' minimum 2, maximum 5 and unit A give 2/5A.
                     Botao(f, "btNovo").PerformClick()
                     Preencher(f, pCampos)
                     Assert.Equal(pDescricao, txtDescricao.Text)
                     Responder(Sub() Botao(f, "btSalvar").PerformClick())
                     ' The saved row is taken to be the highest id in the table. This holds only
                     ' if nothing else inserts into that table between the save and this query.
                     Dim id = CInt(Valor("SELECT MAX(`id`) FROM " & pTabela))
                     ' The row count is kept so that the second save can be shown to update the
                     ' row rather than add one.
                     Dim linhas = Valor("SELECT COUNT(*) FROM " & pTabela)
                     Assert.Equal(pDescricao, Valor("SELECT `descricao` FROM " & pTabela & " WHERE `id` = " & id))

                     ' Found again by its code, changed and saved: the same row is updated.
                     Botao(f, "btNovo").PerformClick()
                     ' Novo has just emptied the form, so the description checked after the code
                     ' and Enter can only have been loaded from the database.
                     txtCodigo.Text = CStr(id)
                     Tecla(txtCodigo, Keys.Enter)
                     Assert.Equal(pDescricao, txtDescricao.Text)
                     Preencher(f, pAlteracao)
                     Assert.Equal(pNova, txtDescricao.Text)
                     ' The unticked Ativo shows up as the 0 after the | in the CONCAT_WS result
                     ' below. For Corrente that result is "2/6A|0".
                     Ctl(Of CheckBox)(f, "chkAtivo").Checked = False
                     Responder(Sub() Botao(f, "btSalvar").PerformClick())
                     ' The count is the same as after the first save, so the second save updated
                     ' the row with this id instead of inserting one.
                     Assert.Equal(linhas, Valor("SELECT COUNT(*) FROM " & pTabela))
                     Assert.Equal(pNova & "|0", Valor("SELECT CONCAT_WS('|', `descricao`, `ativo`) FROM " & pTabela & " WHERE `id` = " & id))

                     ' Found through the search window, filtered by its description.
                     Botao(f, "btNovo").PerformClick()
                     ' Single expects exactly one search window to be open. It is filtered by the
                     ' changed description and listed again before a row is picked.
                     Botao(f, "btPesquisar").PerformClick()
                     Dim pesquisa = Application.OpenForms.OfType(Of Apoio.UI.frmPesquisaSimples).Single()
                     pesquisa.txtFiltro.Text = pNova
                     pesquisa.Listar()
                     ' The row is found by its first cell equal to id, so other rows showing the
                     ' same text don't matter. The current cell is moved to column 1 before
                     ' Selecionar.
                     Dim linha = pesquisa.dgvLista.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = id)
                     pesquisa.dgvLista.CurrentCell = linha.Cells(1)
                     pesquisa.Selecionar()
                     ' After the selection the register must show the changed record with Ativo
                     ' still unticked, and the search window must have been disposed.
                     Assert.Equal(pNova, txtDescricao.Text)
                     Assert.Equal(id, CInt(txtCodigo.Text))
                     Assert.False(Ctl(Of CheckBox)(f, "chkAtivo").Checked)
                     Assert.True(pesquisa.IsDisposed)

                     ' Only the data rows whose last value is True delete. For the Tipo de Posto
                     ' de Transformação row the test skips this step, so its record stays in the
                     ' table.
                     If pExclui Then
                         Assert.True(Botao(f, "btExcluir").Visible)
                         ' The delete is confirmed by answering Yes. The count is compared with 0L
                         ' because MySQL returns COUNT(*) as a 64-bit integer.
                         Responder(Sub() Botao(f, "btExcluir").PerformClick(), DialogResult.Yes)
                         Assert.Equal(0L, Valor("SELECT COUNT(*) FROM " & pTabela & " WHERE `id` = " & id))
                     End If

                     ' Esc on the register must close the form and dispose it.
                     Tecla(f, Keys.Escape)
                     Assert.True(f.IsDisposed)
                 End Sub)
    End Sub

    ''' <summary>
    ''' The registers that build the description from minimum, maximum and unit refuse a minimum
    ''' above the maximum, and save nothing.
    ''' </summary>
    <Theory>
    <InlineData("Corrente", "medicao.corrente", "txtCorrenteMinima=10|txtCorrenteMaxima=5|cbUnidade=A", "A corrente mínima não pode ser maior do que a corrente máxima!")>
    <InlineData("Potência", "medicao.potencia", "txtPotenciaMinima=10|txtPotenciaMaxima=5|cbUnidade=kVA", "A potência mínima não pode ser maior do que a potência máxima!")>
    <InlineData("Tensão", "medicao.tensao", "txtTensaoMinima=10|txtTensaoMaxima=5|cbUnidade=V", "A tensão mínima não pode ser maior do que a tensão máxima!")>
    Public Sub Faixa_com_minimo_acima_do_maximo_e_recusada(ByVal pItem As String, ByVal pTabela As String, ByVal pCampos As String, ByVal pMensagem As String)
        ' The count is taken before any field is filled. The save must yield exactly the one
        ' expected message, for example for minimum 10 over maximum 5, and must leave the count
        ' unchanged.
        Executar(Sub()
                     Dim f = Abrir(Of Form)("Cadastros", pItem)
                     Dim linhas = Valor("SELECT COUNT(*) FROM " & pTabela)
                     Preencher(f, pCampos)
                     Assert.Equal({pMensagem}, Responder(Sub() Botao(f, "btSalvar").PerformClick()))
                     Assert.Equal(linhas, Valor("SELECT COUNT(*) FROM " & pTabela))
                 End Sub)
    End Sub

    ''' <summary>
    ''' Novo after a record saved without Croqui starts again with Croqui ticked, as the form opens.
    ''' </summary>
    <Theory>
    <InlineData("Grandeza de Medida", "medicao.grandeza_medida")>
    <InlineData("Tipo de Medidor", "medicao.tipo_medidor")>
    <InlineData("Tipo de Padrão de Medição", "medicao.tipo_padrao_medicao")>
    Public Sub Novo_volta_o_croqui_ao_padrao(ByVal pItem As String, ByVal pTabela As String)
        ' The first record is saved with Croqui unticked. After Novo, the second record is saved
        ' without touching the box, so the 1 in the second pair of the expected result can only
        ' come from Novo ticking Croqui again.
        Executar(Sub()
                     Dim f = Abrir(Of Form)("Cadastros", pItem)
                     Ctl(Of TextBox)(f, "txtDescricao").Text = "SEM CROQUI"
                     Ctl(Of CheckBox)(f, "chk_Croqui").Checked = False
                     Responder(Sub() Botao(f, "btSalvar").PerformClick())
                     Botao(f, "btNovo").PerformClick()
                     Ctl(Of TextBox)(f, "txtDescricao").Text = "COM CROQUI"
                     Responder(Sub() Botao(f, "btSalvar").PerformClick())
                     ' The inner query takes the two highest ids, and GROUP_CONCAT puts them back
                     ' in ascending order, oldest first. The check assumes no other row was added
                     ' to the table during the test.
                     Assert.Equal("SEM CROQUI|0|COM CROQUI|1", Valor("SELECT GROUP_CONCAT(CONCAT_WS('|', `descricao`, `croqui`) ORDER BY `id` SEPARATOR '|') FROM (SELECT * FROM " & pTabela & " ORDER BY `id` DESC LIMIT 2) t"))
                 End Sub)
    End Sub

    ''' <summary>
    ''' A register asks for its required field before it saves.
    ''' </summary>
    <Fact>
    Public Sub Cadastro_sem_descricao_pede_o_campo()
        ' Saving a Disjuntor with an empty description must yield only the request for the
        ' description and must insert no row.
        Executar(Sub()
                     Dim f = Abrir(Of Form)("Cadastros", "Disjuntor")
                     Dim linhas = Valor("SELECT COUNT(*) FROM medicao.disjuntor")
                     Assert.Equal({"Por favor, digite a descrição do disjuntor!"}, Responder(Sub() Botao(f, "btSalvar").PerformClick()))
                     Assert.Equal(linhas, Valor("SELECT COUNT(*) FROM medicao.disjuntor"))
                 End Sub)
    End Sub

End Class
