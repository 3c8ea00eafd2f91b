' Lets the user link records in a MySQL table to records in an Oracle table by copying a key value
' from a selected Oracle row into a link column of the selected MySQL row, then writing those
' links back. On load it fills in the Oracle connection fields, the table pairs from
' importacao_tabelas_cabos and the connection user and password from the configuracoes table.
' Loading data fills one grid from the Oracle table and the other from the paired MySQL table. The
' add and clear buttons only change the grid in memory, and nothing reaches the database until
' Save runs one UPDATE per linked row.
Imports system.IO
Imports adodb
Imports Apoio.UI
Imports Modulos
Imports Modulos.classPrincipal

Public Class frmRelacionamentoRegistros
    ''' <summary>
    ''' Disposing on close means each opening of this screen needs a new instance of the form.
    ''' </summary>
    Private Sub frmRelacionamentoRegistros_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmRelacionamentoRegistros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Owner must be set by whoever shows the form, otherwise this line throws a
        ' NullReferenceException before anything is loaded.
        Me.Icon = Me.Owner.Icon
        ' The three loaders fill separate controls and none of them reads another's output, so
        ' their order only affects what the status strip shows.
        Call CarregaDadosConexaoOracle()
        Call CarregaTabelasRelacionamento()
        Call CriaConfiguracaoUserSgd()
    End Sub

    Private Sub CarregaDadosConexaoOracle()
        Dim strSigla As String
        Dim strDriver As String
        Dim strOracleHome As String
        Dim I As Integer
        ' The company sigla is used below to choose the Oracle service whose name contains it.
        strSigla = GetValorCampoTabela("sigla", "empresa", "id_empresa=" & intIdEmpresa, "nss", True)
        ' The registry reads are nested as defaults: CurrentControlSet first, then ControlSet001,
        ' then ControlSet002, otherwise "" (a missing key gives Nothing, which joins as ""). All
        ' three reads run every time because defaults are evaluated first.
        strOracleHome = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Environment", "ORACLE_HOME", My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\ControlSet001\Control\Session Manager\Environment", "ORACLE_HOME", My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\ControlSet002\Control\Session Manager\Environment", "ORACLE_HOME", "")))
        strDriver = GetOracleDriver(True)
        Try
            '-> Símbolo ODBC (DRIVER), Nome do servidor Oracle, Usuário e Senha conexão database oracle            
            Me.txtDrive.Text = strDriver
            ' When the helper finds no tnsnames path, the ORACLE_HOME read above supplies
            ' NETWORK\ADMIN under it. If ORACLE_HOME was also empty, the text becomes just
            ' "\NETWORK\ADMIN".
            Me.txtTnsNames.Text = GetTNSNAMESORACaminho()

            If Me.txtTnsNames.Text = "" Then
                Me.txtTnsNames.Text = strOracleHome & "\NETWORK\ADMIN"
            End If

            Me.cmbServico.DataSource = New classPrincipal().LoadTNSNames()
            With Me.cmbServico
                ' The loop does not stop at the first match, so the last matching service wins.
                ' For example, with services "abc" and "abc_test" and sigla "ABC", index 1 is
                ' selected. The status strip ends up showing the last item's name.
                For I = 0 To .Items.Count - 1
                    Me.tssInformacao.Text = .Items(I).ToString.ToLower
                    If InStr(.Items(I).ToString.ToLower, strSigla.ToLower) > 0 Then
                        .SelectedIndex = I
                    End If
                Next I
                ' Without a match the first service is used. An empty list makes this assignment
                ' throw, and the Catch below reports that in the status strip.
                If .SelectedIndex = -1 Then
                    .SelectedIndex = 0
                End If
            End With

        Catch ex As Exception
            Me.tssInformacao.Text = ex.Message
        End Try
    End Sub

    Private Sub CriaConfiguracaoUserSgd()
        Dim strUser As String = ""
        Dim strPass As String = ""
        Dim strSigla As String
        strSigla = GetValorCampoTabela("sigla", "empresa", "id_empresa=" & intIdEmpresa, "nss", True)
        ' Each setting is created when its row is missing and then read back, so later runs read
        ' whatever is stored. For example, sigla "ABC" gives the initial user "abcflx_sgd".
        If VerificaRegistroTabela("*", "configuracoes", "nome='integracao.gd.user'") = True Then
            strUser = GetConfig("integracao.gd.user", strSigla.ToLower & "flx_sgd", "", "")
        Else
            SetConfig("integracao.gd.user", "String", strSigla.ToLower & "flx_sgd", strSigla.ToLower & "flx_sgd", "Usuário conexão GD", 0, "", "")
            strUser = GetConfig("integracao.gd.user", strSigla.ToLower & "flx_sgd", "", "")
        End If
        ' The password follows the same create-if-missing pattern with a fixed initial value.
        If VerificaRegistroTabela("*", "configuracoes", "nome='integracao.gd.pass'") = True Then
            strPass = GetConfig("integracao.gd.pass", "SENHA_PADRAO", "", "")
        Else
            SetConfig("integracao.gd.pass", "String", "SENHA_PADRAO", "SENHA_PADRAO", "Senha conexão GD", 0, "", "")
            strPass = GetConfig("integracao.gd.pass", "SENHA_PADRAO", "", "")
        End If
        Me.txtUser.Text = strUser
        Me.txtPass.Text = strPass
    End Sub

    ''' <summary>
    ''' Both combos are filled in the same loop, so index i in each refers to the same row of
    ''' importacao_tabelas_cabos. The two SelectedIndexChanged handlers and every lookup by table
    ''' name depend on this alignment.
    ''' </summary>
    Private Sub CarregaTabelasRelacionamento()
        Dim strSQL As String
        Dim rs As RecordSet

        strSQL = "SELECT table_sgd, table_prodist FROM importacao_tabelas_cabos"
        rs = New Recordset

        Me.cmbTabelasMySql.Items.Clear()
        Me.cmbTabelasSgd.Items.Clear()

        Me.tssInformacao.Text = "Listando as tabelas, aguarde..."

        If classMySQL.Consultar(strSQL, rs, True, True) = True Then
            With rs
                If .RecordCount > 0 Then
                    Do While Not .EOF
                        ' Null names become "" rather than being skipped, which keeps the two
                        ' lists the same length.
                        Me.cmbTabelasMySql.Items.Add(IIf(IsDBNull(.Fields("table_prodist").Value), "", .Fields("table_prodist").Value))
                        Me.cmbTabelasSgd.Items.Add(IIf(IsDBNull(.Fields("table_sgd").Value), "", .Fields("table_sgd").Value))
                        .MoveNext()
                    Loop
                End If
                .Close()
            End With
        End If
        ' The status text is cleared whether or not the query succeeded. A failed query leaves
        ' both combos empty.
        Me.tssInformacao.Text = ""
    End Sub

    Private Sub cmbTabelasSgd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTabelasSgd.SelectedIndexChanged
        ' Mirroring the selected index keeps the SGD and prodist tables of one row selected
        ' together. sender is late-bound here.
        Me.cmbTabelasMySql.SelectedIndex = sender.SelectedIndex
    End Sub

    Private Sub cmbTabelasMySql_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTabelasMySql.SelectedIndexChanged
        Me.cmbTabelasSgd.SelectedIndex = sender.SelectedIndex
    End Sub

    Private Sub btnCarregaDados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarregaDados.Click
        Dim strSQL As String
        Dim rs As Recordset
        Dim rsMySql As Recordset
        Dim strInstancia As String
        Dim strDataBase As String
        Dim ds_Oracle As New DataSet("Pesquisa")
        Dim ds_MySql As New DataSet("Pesquisa")
        strDataBase = ""
        strSQL = ""
        rs = New RecordSet
        rsMySql = New RecordSet
        ' Both a service and an SGD table must be selected, because a SelectedIndex of -1 makes
        ' these Items lookups throw.
        strInstancia = Me.cmbServico.Items(Me.cmbServico.SelectedIndex).ToString.ToUpper
        Me.dgwOracle.Columns.Clear()
        Me.dgwMySql.Columns.Clear()
        Me.tssInformacao.Text = " Conectando no Oracle, aguarde..."
        If classMySQL.ConectarOracle(Me.txtDrive.Text, strInstancia, Me.txtUser.Text, Me.txtPass.Text) = True Then
            Me.tssInformacao.Text = " Buscando as dados oracle, aguarde..."
            strSQL = "SELECT * FROM " & Me.cmbTabelasSgd.Items(Me.cmbTabelasSgd.SelectedIndex).ToString
            If classMySQL.ConsultarOracle(strSQL, rs, False, True) = True Then
                With rs
                    ' State 1 is ADO's open state. The grid is bound only when the recordset is
                    ' open and has rows, so an empty table leaves the Oracle grid without columns.
                    If .State = 1 Then
                        If .RecordCount > 0 Then
                            ds_Oracle.Load(rs.ToDataTable().CreateDataReader(), LoadOption.OverwriteChanges, "TabelaOracle")  '--> Aqui ele insere no Dataset
                            Me.dgwOracle.DataSource = ds_Oracle '--> Seta a propriedade datasource do DataGridView
                            Me.dgwOracle.DataMember = "TabelaOracle"   '--> nome da tabela importada
                        End If
                    End If
                End With
            End If
            '-> Desconecto o database oracle
            Call classMySQL.DesconectarOracle()
        End If

        ' The MySQL half runs even when the Oracle connection failed, so the right-hand grid can
        ' load alone.
        Me.tssInformacao.Text = " Buscando as dados mysql, aguarde..."
        strDataBase = GetValorCampoTabela("database_prodist", "importacao_tabelas_cabos", "table_prodist = '" & Me.cmbTabelasMySql.Items(Me.cmbTabelasMySql.SelectedIndex).ToString & "'", strBD_Medicao, True)
        ' The query is qualified as database.table, with the database name looked up by the
        ' selected prodist table.
        strSQL = "SELECT * FROM " & strDataBase & "." & Me.cmbTabelasMySql.Items(Me.cmbTabelasMySql.SelectedIndex).ToString
        If classMySQL.Consultar(strSQL, rsMySql, True, True) = True Then
            With rsMySql
                If .State = 1 Then
                    If .RecordCount > 0 Then
                        ds_MySql.Load(rsMySql.ToDataTable().CreateDataReader(), LoadOption.OverwriteChanges, "TabelaMySql")  '--> Aqui ele insere no Dataset
                        Me.dgwMySql.DataSource = ds_MySql '--> Seta a propriedade datasource do DataGridView
                        Me.dgwMySql.DataMember = "TabelaMySql"   '--> nome da tabela importada
                    End If
                End If
            End With
        End If

    End Sub

    Private Sub tsbFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFechar.Click
        Me.Close()
    End Sub

    Private Sub dgwOracle_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgwOracle.SelectionChanged
        Call ValidaBotaoAdicionaRelacionamento()
    End Sub

    Private Sub ValidaBotaoAdicionaRelacionamento()
        ' Adding needs a whole selected row in both grids, while clearing needs one only in the
        ' MySQL grid.
        If Me.dgwOracle.SelectedRows.Count > 0 And Me.dgwMySql.SelectedRows.Count > 0 Then
            Me.btnAdicionaRelacionamento.Enabled = True
        Else
            Me.btnAdicionaRelacionamento.Enabled = False
        End If
        If Me.dgwMySql.SelectedRows.Count > 0 Then
            Me.btnLimpaRelacionamento.Enabled = True
        Else
            Me.btnLimpaRelacionamento.Enabled = False
        End If

    End Sub
    Private Sub dgwMySql_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgwMySql.SelectionChanged
        Call ValidaBotaoAdicionaRelacionamento()
    End Sub

    Private Sub btnAdicionaRelacionamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionaRelacionamento.Click
        Dim strColunaMySql As String
        Dim strColunaOracle As String
        ' The link column on each side comes from importacao_tabelas_cabos for the selected table
        ' pair.
        strColunaMySql = GetValorCampoTabela("column_prodist", "importacao_tabelas_cabos", "table_prodist = '" & Me.cmbTabelasMySql.Items(Me.cmbTabelasMySql.SelectedIndex) & "'", "id_gis", True)
        strColunaOracle = GetValorCampoTabela("column_sgd", "importacao_tabelas_cabos", "table_sgd = '" & Me.cmbTabelasSgd.Items(Me.cmbTabelasSgd.SelectedIndex) & "'", "NUMID", True)
        ' An empty cell, including DBNull, takes the key from the current Oracle row directly. A
        ' different existing value is replaced only after the user confirms, with No as the
        ' default button. An equal value is left as it is.
        If Me.dgwMySql(Me.dgwMySql.Columns(strColunaMySql).Index, Me.dgwMySql.CurrentRow.Index).Value.ToString = "" Then
            Me.dgwMySql(Me.dgwMySql.Columns(strColunaMySql).Index, Me.dgwMySql.CurrentRow.Index).Value = Me.dgwOracle(Me.dgwOracle.Columns(strColunaOracle).Index, Me.dgwOracle.CurrentRow.Index).Value
        Else
            ' Both cell values are Objects, so this is a late-bound comparison.
            If Me.dgwMySql(Me.dgwMySql.Columns(strColunaMySql).Index, Me.dgwMySql.CurrentRow.Index).Value <> Me.dgwOracle(Me.dgwOracle.Columns(strColunaOracle).Index, Me.dgwOracle.CurrentRow.Index).Value Then
                If MessageBox.Show("Este registro já foi informado outro valor de referência! Tem certeza que deseja substituir?", strTituloMensagem, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    Me.dgwMySql(Me.dgwMySql.Columns(strColunaMySql).Index, Me.dgwMySql.CurrentRow.Index).Value = Me.dgwOracle(Me.dgwOracle.Columns(strColunaOracle).Index, Me.dgwOracle.CurrentRow.Index).Value
                End If
            End If
        End If
    End Sub

    Private Sub btnLimpaRelacionamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpaRelacionamento.Click
        Dim strColunaMySql As String
        strColunaMySql = GetValorCampoTabela("column_prodist", "importacao_tabelas_cabos", "table_prodist = '" & Me.cmbTabelasMySql.Items(Me.cmbTabelasMySql.SelectedIndex) & "'", "id_gis", True)
        ' The cell is set to "" rather than DBNull. Save still writes it, because its original
        ' value was not empty.
        Me.dgwMySql(Me.dgwMySql.Columns(strColunaMySql).Index, Me.dgwMySql.CurrentRow.Index).Value = ""
    End Sub

    Private Sub tsbSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalvar.Click
        Dim strColunaMySql As String
        Dim strDataBase As String
        ' The column and database lookups repeat the ones made when adding and loading, so the
        ' table selection must not change between loading and saving.
        strColunaMySql = GetValorCampoTabela("column_prodist", "importacao_tabelas_cabos", "table_prodist = '" & Me.cmbTabelasMySql.Items(Me.cmbTabelasMySql.SelectedIndex) & "'", "id_gis", True)
        strDataBase = GetValorCampoTabela("database_prodist", "importacao_tabelas_cabos", "table_prodist = '" & Me.cmbTabelasMySql.Items(Me.cmbTabelasMySql.SelectedIndex).ToString & "'", strBD_Medicao, True)
        Dim strSQL As String = ""
        Try
            With Me.dgwMySql
                ' Each grid row is checked against its bound DataRow, whose Original version holds
                ' the value as it was loaded.
                For intContador As Integer = 0 To .Rows.Count - 1
                    ' Rows whose link column is not empty, or was not empty when loaded (a cleared
                    ' link), produce an UPDATE.
                    If Me.dgwMySql(Me.dgwMySql.Columns(strColunaMySql).Index, intContador).Value.ToString <> "" OrElse CType(.Rows(intContador).DataBoundItem, DataRowView).Row(strColunaMySql, DataRowVersion.Original).ToString <> "" Then
                        Dim strValor As String = Me.dgwMySql(Me.dgwMySql.Columns(strColunaMySql).Index, intContador).Value.ToString
                        Dim strId As String = Me.dgwMySql(Me.dgwMySql.Columns("id").Index, intContador).Value.ToString
                        ' Only the table and column names are concatenated into the text. The
                        ' value and id are sent as positional ? parameters, value first, then id.
                        strSQL = "UPDATE " & strDataBase & "." & Me.cmbTabelasMySql.Items(Me.cmbTabelasMySql.SelectedIndex).ToString & " SET "
                        strSQL = strSQL & strColunaMySql & " = ? "
                        strSQL = strSQL & " WHERE id = ?"
                        Dim cmd As New ADODB.Command
                        cmd.ActiveConnection = classMySQL.dbConnection
                        cmd.CommandText = strSQL
                        ' An ADO varchar parameter needs a size of at least 1, so a cleared link
                        ' "" is sent with size 1, while "12345" gets size 5. The id is also sent
                        ' as text.
                        cmd.Parameters.Append(cmd.CreateParameter("valor", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(1, strValor.Length), strValor))
                        cmd.Parameters.Append(cmd.CreateParameter("id", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(1, strId.Length), strId))
                        cmd.Execute()
                    End If
                Next
                ' The success message appears only after every row has been written. An exception
                ' stops the loop at the failing row, and UPDATEs already run for earlier rows are
                ' not undone here.
                Me.tssInformacao.Text = "Registros salvos com sucesso"
            End With
        Catch ex As Exception
            Me.tssInformacao.Text = ex.Message
        End Try
    End Sub
End Class
