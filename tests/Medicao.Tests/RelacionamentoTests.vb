''' <summary>
''' Ferramentas > Relacionamento de Registros: the SGD (Oracle stand-in, stubs/SGD) rows linked to
''' the cable catalogues of MariaDB.
''' </summary>
Public Class RelacionamentoTests

    Private Const Item As String = "Relacionamento de Registros"

    ''' <summary>
    ''' A row of medicao.ramal_formacao of its own, with the link given (or none).
    ''' </summary>
    Private Shared Function NovoRamal(ByVal pIdGis As String) As Integer
        Dim descricao = "SGD " & Guid.NewGuid.ToString("N").Substring(0, 10)
        classMySQL.Executar("INSERT INTO medicao.ramal_formacao (descricao, id_gis) VALUES ('" & descricao & "', " & If(pIdGis Is Nothing, "NULL", "'" & pIdGis & "'") & ")", False, True, 0)
        Return CInt(Valor("SELECT id FROM medicao.ramal_formacao WHERE descricao = '" & descricao & "'"))
    End Function

    ''' <summary>
    ''' Opens the window, picks the SGD table FORMACAO_CABO and loads both grids.
    ''' </summary>
    Private Shared Function Carregar() As Form
        Dim f = Abrir(Of Form)("Ferramentas", Item)
        Dim cmb = Ctl(Of ComboBox)(f, "cmbTabelasSgd")
        cmb.SelectedIndex = cmb.Items.IndexOf("FORMACAO_CABO")
        Ctl(Of Button)(f, "btnCarregaDados").PerformClick()
        Return f
    End Function

    ''' <summary>
    ''' Makes the row whose pColuna holds pValor the grid's current one.
    ''' </summary>
    Private Shared Function Linha(ByVal pGrade As DataGridView, ByVal pColuna As String, ByVal pValor As Object) As DataGridViewRow
        Dim r = pGrade.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells(pColuna).Value.ToString = pValor.ToString)
        pGrade.CurrentCell = r.Cells(pColuna)
        Return r
    End Function

    ''' <summary>
    ''' Load: the driver and tnsnames folder of the stand-in, the service holding the company's
    ''' sigla, the table pairs, and the SGD user and password created when missing; Fechar closes.
    ''' </summary>
    <Fact>
    Public Sub Abre_com_conexao_tabelas_e_usuario_sgd_e_fecha()
        Executar(Sub()
                     classMySQL.Executar("DELETE FROM configuracoes WHERE nome LIKE 'integracao.gd.%'", False, True, 0)
                     Dim f = Abrir(Of Form)("Ferramentas", Item)
                     Assert.Equal("Oracle SGD (stand-in)", Ctl(Of TextBox)(f, "txtDrive").Text)
                     Assert.Equal(Environment.GetEnvironmentVariable("TNS_ADMIN"), Ctl(Of TextBox)(f, "txtTnsNames").Text)
                     Assert.Equal({"SGDTREINO", "SGDEXEMPLO"}, Ctl(Of ComboBox)(f, "cmbServico").Items.Cast(Of String))
                     Assert.Equal("SGDEXEMPLO", Ctl(Of ComboBox)(f, "cmbServico").Text)
                     Dim sgd = Ctl(Of ComboBox)(f, "cmbTabelasSgd")
                     sgd.SelectedIndex = sgd.Items.IndexOf("ISOLACAO_CABO")
                     Assert.Equal("ramal_isolacao", Ctl(Of ComboBox)(f, "cmbTabelasMySql").Text)
                     Assert.Equal("exemploflx_sgd", Ctl(Of TextBox)(f, "txtUser").Text)
                     Assert.Equal("SENHA_PADRAO", Ctl(Of TextBox)(f, "txtPass").Text)
                     Assert.Equal("exemploflx_sgd", Valor("SELECT valor FROM configuracoes WHERE nome = 'integracao.gd.user'"))
                     Assert.Equal("SENHA_PADRAO", Valor("SELECT valor FROM configuracoes WHERE nome = 'integracao.gd.pass'"))
                     Botao(f, "tsbFechar").PerformClick()
                     Assert.True(f.IsDisposed)
                 End Sub)
    End Sub

    ''' <summary>
    ''' Carregar dados: the SGD table's rows in the Oracle grid, the paired table's in the MySQL one.
    ''' </summary>
    <Fact>
    Public Sub Carregar_dados_enche_as_duas_grades()
        Executar(Sub()
                     Dim id = NovoRamal(Nothing)
                     Dim f = Carregar()
                     Dim oracle = Ctl(Of DataGridView)(f, "dgwOracle")
                     Assert.Equal({"201", "202", "203"}, oracle.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("NUMID").Value.ToString))
                     Assert.Equal("TRIPLEX", Linha(oracle, "NUMID", 202).Cells("DESCRICAO").Value)
                     Assert.Equal(DBNull.Value, Linha(Ctl(Of DataGridView)(f, "dgwMySql"), "id", id).Cells("id_gis").Value)
                 End Sub)
    End Sub

    ''' <summary>
    ''' Adiciona relacionamento and Salvar: a link made between two rows is saved and read back.
    ''' </summary>
    <Fact>
    Public Sub Link_feito_e_salvo_e_lido_do_banco()
        Executar(Sub()
                     Dim id = NovoRamal(Nothing)
                     Dim f = Carregar()
                     Linha(Ctl(Of DataGridView)(f, "dgwOracle"), "NUMID", 202)
                     Dim linhaMySql = Linha(Ctl(Of DataGridView)(f, "dgwMySql"), "id", id)
                     Ctl(Of Button)(f, "btnAdicionaRelacionamento").PerformClick()
                     Assert.Equal("202", linhaMySql.Cells("id_gis").Value)
                     Botao(f, "tsbSalvar").PerformClick()
                     Assert.Equal("202", Valor("SELECT id_gis FROM medicao.ramal_formacao WHERE id = " & id))
                     Assert.Equal("Registros salvos com sucesso", CType(f.Controls.Find("sspAuxiliar", True).Single(), StatusStrip).Items(0).Text)
                 End Sub)
    End Sub

    ''' <summary>
    ''' A row linked to another SGD row is replaced only when the user says Yes; an equal link is
    ''' left as it is without asking.
    ''' </summary>
    <Theory>
    <InlineData(203, DialogResult.Yes, 1, "203")>
    <InlineData(203, DialogResult.No, 1, "202")>
    <InlineData(202, DialogResult.Yes, 0, "202")>
    Public Sub Link_diferente_so_e_trocado_com_confirmacao(ByVal pNumid As Integer, ByVal pResposta As DialogResult, ByVal pPerguntas As Integer, ByVal pLink As String)
        Executar(Sub()
                     Dim id = NovoRamal("202")
                     Dim f = Carregar()
                     Linha(Ctl(Of DataGridView)(f, "dgwOracle"), "NUMID", pNumid)
                     Dim linhaMySql = Linha(Ctl(Of DataGridView)(f, "dgwMySql"), "id", id)
                     Dim perguntas = Responder(Sub() Ctl(Of Button)(f, "btnAdicionaRelacionamento").PerformClick(), pResposta)
                     Assert.Equal(pPerguntas, perguntas.Count)
                     Assert.Equal(pLink, linhaMySql.Cells("id_gis").Value.ToString)
                 End Sub)
    End Sub

    ''' <summary>
    ''' Limpa relacionamento empties the link in the grid; the table keeps it until Salvar, which
    ''' writes the cleared link and leaves rows never linked as they were.
    ''' </summary>
    <Fact>
    Public Sub Limpa_relacionamento_esvazia_o_link_e_salvar_o_grava()
        Executar(Sub()
                     Dim id = NovoRamal("202")
                     Dim semLink = NovoRamal(Nothing)
                     Dim f = Carregar()
                     Dim linhaMySql = Linha(Ctl(Of DataGridView)(f, "dgwMySql"), "id", id)
                     Ctl(Of Button)(f, "btnLimpaRelacionamento").PerformClick()
                     Assert.Equal("", linhaMySql.Cells("id_gis").Value)
                     Assert.Equal("202", Valor("SELECT id_gis FROM medicao.ramal_formacao WHERE id = " & id))
                     Botao(f, "tsbSalvar").PerformClick()
                     Assert.Equal("", Valor("SELECT id_gis FROM medicao.ramal_formacao WHERE id = " & id))
                     Assert.Equal(DBNull.Value, Valor("SELECT id_gis FROM medicao.ramal_formacao WHERE id = " & semLink))
                 End Sub)
    End Sub

End Class
