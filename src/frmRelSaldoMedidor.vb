' Builds a meter balance report in one of two models, using the MySQL work table temp_rel_medidor
' as the hand-off between a processing step and a printing step. Printing (button or Ctrl+P) first
' truncates and refills that table, then reads it back into an ADODB recordset bound to a Crystal
' report shown in frmRelatorio. The analytical model writes one row per meter removed (-1) or
' installed (+1) by completed, non-cancelled service orders in the period. The synthetic model
' writes meter counts for consumer units connected by the final date, grouped by unit and meter
' attributes. Loading the form defaults to the current month and the synthetic model.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class frmRelSaldoMedidor

    ''' <summary>
    ''' Index 0 of cmbModelo selects the analytical pair and any other index the synthetic pair;
    ''' each print routine reads only what its own processing routine has just written to
    ''' temp_rel_medidor, so the processing call must come first.
    ''' </summary>
    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click


        If Me.cmbModelo.SelectedIndex = 0 Then
            ProcessarAnalitico()
            Me.ImprimirAnalitico()
        Else
            ProcessarSintetico()
            Me.ImprimirSintetico()
        End If
    End Sub


    ''' <summary>
    ''' Reads every row of temp_rel_medidor, as left by ProcessarSintetico, and shows it in the
    ''' synthetic report. The form stays disabled behind a wait window until the query and report
    ''' setup finish.
    ''' </summary>
    Private Sub ImprimirSintetico()
        Dim strSQL As String = ""
        Dim rs As New ADODB.Recordset
        Dim rpt As New relSaldoMedidorSintetico

        Me.Enabled = False
        Dim frmAguarde As New Apoio.UI.frmAguarde
        frmAguarde.Show(Me)

        strSQL = "SELECT * FROM temp_rel_medidor "

        If Modulos.classMySQL.Consultar(strSQL, rs, True, True) Then

            If rs.RecordCount > 0 Then

                ' The header subreport gets its data from GetCabecalhoRelatorio, with the title
                ' and a period line showing both pickers in dd/MM/yyyy.
                rpt.Subreports("cab_retrato.rpt").SetDataSource(Modulos.classPrincipal.GetCabecalhoRelatorio("Relatório de Saldo de Medidores", "Período: " & Format(Me.dtpDataInicial.Value, "dd/MM/yyyy") & " até " & Format(Me.dtpDataFinal.Value, "dd/MM/yyyy"), ""))
                rpt.SetDataSource(rs)
                rpt.SetParameterValue("data", "")

                Dim frmRelatorio As New Apoio.UI.frmRelatorio
                frmRelatorio.Text = "Relatório de Saldo de Medidores"
                frmRelatorio.cryRpt = rpt
                frmRelatorio.Show(Me)

            Else
                MsgBox("Sem registros para imprimir!", MsgBoxStyle.Exclamation)
            End If
            ' The recordset is closed only on the branch where the query succeeded, whether or not
            ' it returned rows.
            rs.Close()

        Else
            MsgBox("Erro ao consultar!", MsgBoxStyle.Critical)
        End If

        ' Reached on every branch of the If, so the form is re-enabled and the wait window closed
        ' after both success and failure messages.
        Me.Enabled = True
        frmAguarde.Close()
    End Sub

    ''' <summary>
    ''' Prepares a value for a single-quoted SQL literal: Nothing or DBNull give an empty string,
    ''' then each backslash and each single quote is doubled. For example, O'Neil\A becomes
    ''' O''Neil\\A.
    ''' </summary>
    Private Function TextoSql(ByVal valor As Object) As String
        If valor Is Nothing OrElse IsDBNull(valor) Then Return ""
        Return valor.ToString.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Fills temp_rel_medidor with one row per group of meters attached to consumer units, carrying
    ''' the group's COUNT as quantidade.
    ''' </summary>
    Private Sub ProcessarSintetico()
        Dim strSQL As String = ""

        strSQL = "SELECT regiao,tipo_fase,grupo,tensao,uc.situacao, m.id_tipo_medidor, m.descricao_tipo_medidor, COUNT(*) AS quantidade"
        ' The medidor table is qualified with the schema name in strBD_Medicao, so it is read from
        ' a database other than the one holding uc.
        strSQL &= " FROM uc," & Modulos.classPrincipal.strBD_Medicao & ".medidor m"
        ' Only units connected on or before the final date count, and id_medidor>0 drops units
        ' with no meter; the initial date plays no part in this query.
        strSQL &= " WHERE data_ligacao<='" & Format(Me.dtpDataFinal.Value, "yyyy-MM-dd") & "' AND id_medidor>0"
        strSQL &= " AND uc.id_medidor=m.id"
        strSQL &= " GROUP BY grupo,m.id_tipo_medidor,uc.tipo_fase,uc.tensao,uc.situacao"

        Dim rs As New ADODB.Recordset

        Me.Enabled = False
        Dim frmAguarde As New Apoio.UI.frmAguarde
        frmAguarde.Show(Me)

        ' Clears rows from any earlier run of either model, since both processing routines share
        ' this table.
        Modulos.classMySQL.Executar("truncate temp_rel_medidor", True, True, 0)
        Me.pgb.Value = 0
        Me.pgb.Minimum = Me.pgb.Value

        If Modulos.classMySQL.Consultar(strSQL, rs, True, True) Then

            If rs.RecordCount > 0 Then

                ' With Maximum equal to the row count and one increment per row, the bar reaches
                ' Maximum exactly on the last row.
                Me.pgb.Maximum = rs.RecordCount

                Do While Not rs.EOF

                    strSQL = "insert into temp_rel_medidor set "
                    strSQL &= "regiao='" & TextoSql(rs.Fields("regiao").Value) & "',"
                    strSQL &= "grupo='" & TextoSql(rs.Fields("grupo").Value) & "',"
                    ' Numeric columns are appended without quotes; only text columns go through
                    ' TextoSql.
                    strSQL &= "id_tipo_medidor=" & rs.Fields("id_tipo_medidor").Value & ","
                    strSQL &= "descricao_tipo_medidor='" & TextoSql(rs.Fields("descricao_tipo_medidor").Value.ToString) & "',"
                    strSQL &= "situacao='" & TextoSql(rs.Fields("situacao").Value.ToString) & "',"
                    strSQL &= "tipo_fase='" & TextoSql(rs.Fields("tipo_fase").Value.ToString) & "',"
                    strSQL &= "tensao='" & TextoSql(rs.Fields("tensao").Value) & "',"
                    strSQL &= "quantidade=" & Modulos.classPrincipal.SetDoubleMySql(CDbl(rs.Fields("quantidade").Value))

                    ' The result of Executar is not checked here, so a failed insert only leaves
                    ' that group out of the report.
                    Modulos.classMySQL.Executar(strSQL, True, True, 0)

                    Me.pgb.Value += 1

                    rs.MoveNext()
                Loop


            End If
        End If


        Me.Enabled = True
        frmAguarde.Close()
    End Sub

    ''' <summary>
    ''' Reads the rows written by ProcessarAnalitico, naming each column the analytical report binds
    ''' to, and shows that report with the same disable and wait-window handling as
    ''' ImprimirSintetico.
    ''' </summary>
    Private Sub ImprimirAnalitico()
        Dim strSQL As String = ""
        Dim rs As New ADODB.Recordset
        Dim rpt As New relSaldoMedidor

        Me.Enabled = False
        Dim frmAguarde As New Apoio.UI.frmAguarde
        frmAguarde.Show(Me)

        strSQL = "SELECT "
        strSQL &= "grupo, "
        strSQL &= "id_tipo_medidor, "
        strSQL &= "descricao_tipo_medidor, "
        strSQL &= "situacao, "
        strSQL &= "tipo_fase, "
        strSQL &= "tensao, "
        strSQL &= "id_fabricante, "
        strSQL &= "descricao_fabricante, "
        strSQL &= "data_referencia, "
        strSQL &= "quantidade, "
        strSQL &= "numero,"
        strSQL &= "sequencia_os as sequencia_os "
        strSQL &= "FROM temp_rel_medidor "



        If Modulos.classMySQL.Consultar(strSQL, rs, True, True) Then

            If rs.RecordCount > 0 Then

                rpt.Subreports("cab_retrato.rpt").SetDataSource(Modulos.classPrincipal.GetCabecalhoRelatorio("Relatório Analítico de Movimentação de Medidores", "Período: " & Format(Me.dtpDataInicial.Value, "dd/MM/yyyy") & " até " & Format(Me.dtpDataFinal.Value, "dd/MM/yyyy"), ""))
                rpt.SetDataSource(rs)
                rpt.SetParameterValue("data", "")


                Dim frmRelatorio As New Apoio.UI.frmRelatorio
                frmRelatorio.Text = "Relatório de Saldo de Medidores"
                frmRelatorio.cryRpt = rpt
                frmRelatorio.Show(Me)

            Else
                MsgBox("Sem registros para imprimir!", MsgBoxStyle.Exclamation)
            End If
            rs.Close()

        Else
            MsgBox("Erro ao consultar!", MsgBoxStyle.Critical)
        End If

        Me.Enabled = True
        frmAguarde.Close()

    End Sub



    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Queries completed service orders in the period and turns each one into up to two movement
    ''' rows in temp_rel_medidor: -1 for the meter taken out (from os) and +1 for the meter put in
    ''' (from os_conclusao). Summing quantidade per meter type gives the net movement; a swap from
    ''' type A to type B yields A -1 and B +1.
    ''' </summary>
    Private Sub ProcessarAnalitico()
        ' Counts the inserts for which Executar returns False.
        Dim nErro As Double

        Dim strSQL As String = "SELECT"
        strSQL &= "  data_conclusao,"
        strSQL &= "  sequencia_os,"
        strSQL &= "  os.id_class_comercial,"
        strSQL &= "  os.descr_class_comercial,"
        strSQL &= "  os.nome,"
        strSQL &= "  os.id_medidor AS id_medidor_old,"
        strSQL &= "  os.medidor_numero AS numero_old,"
        ' Each correlated subquery pulls one attribute of the old meter from medidor by
        ' os.id_medidor, giving NULL when the order has no old meter; the matching block below
        ' does the same for the new meter.
        strSQL &= "  (SELECT id_tipo_medidor FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os.id_medidor) AS id_tipo_medidor_old,"
        strSQL &= "  (SELECT descricao_tipo_medidor FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os.id_medidor) AS descricao_tipo_medidor_old,"
        strSQL &= "  (SELECT id_tipo_fase FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os.id_medidor) AS id_tipo_fase_old,"
        strSQL &= "  (SELECT descricao_tipo_fase FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os.id_medidor) AS descricao_tipo_fase_old,"
        strSQL &= "  (SELECT situacao FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os.id_medidor) AS situacao_old,"
        strSQL &= "  (SELECT id_fabricante FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os.id_medidor) AS id_fabricante_old,"
        strSQL &= "  (SELECT descricao_fabricante FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os.id_medidor) AS descricao_fabricante_old,"
        strSQL &= "  os.data_conclusao,"
        strSQL &= "  os_conclusao.id_medidor AS id_medidor_new,"
        strSQL &= "  os_conclusao.medidor_numero AS numero_new,"
        strSQL &= "  (SELECT id_tipo_medidor FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os_conclusao.id_medidor) AS id_tipo_medidor_new,"
        strSQL &= "  (SELECT descricao_tipo_medidor FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os_conclusao.id_medidor) AS descricao_tipo_medidor_new,"
        strSQL &= "  (SELECT id_tipo_fase FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os_conclusao.id_medidor) AS id_tipo_fase_new,"
        strSQL &= "  (SELECT descricao_tipo_fase FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os_conclusao.id_medidor) AS descricao_tipo_fase_new,"
        strSQL &= "  (SELECT situacao FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os_conclusao.id_medidor) AS situacao_new,"
        strSQL &= "  (SELECT id_fabricante FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os_conclusao.id_medidor) AS id_fabricante_new,"
        strSQL &= "  (SELECT descricao_fabricante FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os_conclusao.id_medidor) AS descricao_fabricante_new"
        strSQL &= "        FROM os,"
        strSQL &= "          os_conclusao "
        ' BETWEEN includes both ends of the range, compared as yyyy-MM-dd strings.
        strSQL &= "WHERE os.data_conclusao BETWEEN '" & Format(Me.dtpDataInicial.Value, "yyyy-MM-dd") & "'"
        strSQL &= "    AND '" & Format(Me.dtpDataFinal.Value, "yyyy-MM-dd") & "'"
        ' Only orders whose commercial classification is one of these four codes are counted.
        strSQL &= "    AND os.id_class_comercial IN('30.01','30.08','30.10','30.12.12')"
        ' os and os_conclusao are paired on both id and id_sub, so each order part meets only its
        ' own conclusion record.
        strSQL &= "    AND os.id = os_conclusao.id"
        strSQL &= "    AND os.id_sub = os_conclusao.id_sub"
        ' Keeps only orders with no cancellation date.
        strSQL &= "    AND isnull(os.data_cancelamento)"
        nErro = 0

        Dim rs As New ADODB.Recordset

        ' The bar is reset here, but this routine neither disables the form nor shows the wait
        ' window.
        Me.pgb.Minimum = 0
        Me.pgb.Value = Me.pgb.Minimum

        Modulos.classMySQL.Executar("truncate temp_rel_medidor", True, True, 0)

        If Modulos.classMySQL.Consultar(strSQL, rs, True, True) Then

            If rs.RecordCount > 0 Then

                Me.pgb.Maximum = rs.RecordCount

                While Not rs.EOF

                    ' The removal row is written only when the order had an old meter, so an order
                    ' that only installs a meter adds just the +1 row.
                    If Not IsDBNull(rs.Fields("id_medidor_old").Value) Then

                        strSQL = "insert into temp_rel_medidor set "
                        strSQL &= "sequencia_os=" & rs.Fields("sequencia_os").Value & ","
                        strSQL &= "id_medidor=" & rs.Fields("id_medidor_old").Value & ","
                        strSQL &= "numero='" & TextoSql(rs.Fields("numero_old").Value.ToString) & "',"
                        strSQL &= "id_tipo_medidor=" & rs.Fields("id_tipo_medidor_old").Value & ","
                        strSQL &= "descricao_tipo_medidor='" & TextoSql(rs.Fields("descricao_tipo_medidor_old").Value.ToString) & "',"
                        strSQL &= "situacao='" & TextoSql(rs.Fields("situacao_old").Value.ToString) & "',"
                        ' Only the first character of the phase description is stored as
                        ' tipo_fase.
                        strSQL &= "tipo_fase='" & TextoSql(Microsoft.VisualBasic.Left(rs.Fields("descricao_tipo_fase_old").Value.ToString, 1)) & "',"
                        ' When the manufacturer id is NULL the column is left out of the insert,
                        ' so it takes the table's default.
                        If Not IsDBNull(rs.Fields("id_fabricante_old").Value) Then
                            strSQL &= "id_fabricante=" & rs.Fields("id_fabricante_old").Value & ","
                        End If
                        strSQL &= "descricao_fabricante='" & TextoSql(rs.Fields("descricao_fabricante_old").Value.ToString) & "',"
                        ' Both rows of an order are dated with the order's completion date.
                        strSQL &= "data_referencia='" & Format(rs.Fields("data_conclusao").Value, "yyyy-MM-dd") & "',"
                        strSQL &= "quantidade=-1"

                        If Not Modulos.classMySQL.Executar(strSQL, True, True, 0) Then
                            nErro += 1
                        End If

                    End If

                    If Not IsDBNull(rs.Fields("id_medidor_new").Value) Then

                        strSQL = "insert into temp_rel_medidor set "
                        strSQL &= "sequencia_os=" & rs.Fields("sequencia_os").Value & ","
                        strSQL &= "id_medidor=" & rs.Fields("id_medidor_new").Value & ","
                        strSQL &= "numero='" & TextoSql(rs.Fields("numero_new").Value.ToString) & "',"
                        strSQL &= "id_tipo_medidor=" & rs.Fields("id_tipo_medidor_new").Value & ","
                        strSQL &= "descricao_tipo_medidor='" & TextoSql(rs.Fields("descricao_tipo_medidor_new").Value.ToString) & "',"
                        strSQL &= "situacao='" & TextoSql(rs.Fields("situacao_new").Value.ToString) & "',"
                        strSQL &= "tipo_fase='" & TextoSql(Microsoft.VisualBasic.Left(rs.Fields("descricao_tipo_fase_new").Value.ToString, 1)) & "',"
                        If Not IsDBNull(rs.Fields("id_fabricante_new").Value) Then
                            strSQL &= "id_fabricante=" & rs.Fields("id_fabricante_new").Value & ","
                        End If
                        strSQL &= "descricao_fabricante='" & TextoSql(rs.Fields("descricao_fabricante_new").Value.ToString) & "',"
                        strSQL &= "data_referencia='" & Format(rs.Fields("data_conclusao").Value, "yyyy-MM-dd") & "',"
                        strSQL &= "quantidade=1"

                        If Not Modulos.classMySQL.Executar(strSQL, True, True, 0) Then
                            nErro += 1
                        End If

                    End If
                    ' Advances once per order, not per inserted row, matching Maximum set from the
                    ' order count.
                    Me.pgb.Value += 1

                    rs.MoveNext()
                End While


            End If
        End If


    End Sub

    ''' <summary>
    ''' Ctrl+P prints and Esc closes; SuppressKeyPress stops the key from also reaching the focused
    ''' control.
    ''' </summary>
    Private Sub TratamentoTeclasDeAtalho(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.P
                    e.SuppressKeyPress = True
                    btImprimir.PerformClick()
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub frmRelSaldoMedidor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dti, dtf As Date

        ' Builds a day-one date in the month of the database server's clock; CDate parses the
        ' string with the current culture, which must read it as day/month/year.
        dti = CDate("01/" & Format(Modulos.classPrincipal.GetDataHoraMySQL(), "MM/yyyy"))
        ' Adding a month and subtracting a day gives the month's last day, for example the 30th
        ' for a 30-day month.
        dtf = dti.AddMonths(1).AddDays(-1)

        Me.dtpDataInicial.Value = dti
        Me.dtpDataFinal.Value = dtf

        ' Index 1 makes the synthetic model the default.
        Me.cmbModelo.SelectedIndex = 1

    End Sub


End Class
