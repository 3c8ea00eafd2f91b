Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class frmRelSaldoMedidor

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click


        ' Index 0 is "Analítico", anything else is "Sintético". Each layout fills temp_rel_medidor
        ' before its print step reads it, so processing must run first.
        If Me.cmbModelo.SelectedIndex = 0 Then
            ProcessarAnalitico()
            Me.ImprimirAnalitico()
        Else
            ProcessarSintetico()
            Me.ImprimirSintetico()
        End If
    End Sub


    Private Sub ImprimirSintetico()
        Dim WHERE As String = ""
        Dim rs As New ADODB.Recordset
        Dim rpt As New relSaldoMedidorSintetico

        Me.Enabled = False
        Dim frmAguarde As New Apoio.UI.frmAguarde
        frmAguarde.Show(Me)

        WHERE = "SELECT * FROM temp_rel_medidor "

        If Modulos.classMySQL.Consultar(WHERE, rs, True, True) Then

            ' An empty staging table shows a message instead of a blank report.
            If rs.RecordCount > 0 Then

                ' The header subreport must exist under exactly this name. Its period text comes
                ' from the two pickers.
                rpt.Subreports("cab_retrato.rpt").SetDataSource(Modulos.classPrincipal.GetCabecalhoRelatorio("Relatório de Saldo de Medidores", "Período: " & Format(Me.dtpDataInicial.Value, "dd/MM/yyyy") & " até " & Format(Me.dtpDataFinal.Value, "dd/MM/yyyy"), ""))
                rpt.SetDataSource(rs)
                ' The report declares a "data" parameter. Setting it here keeps the viewer from
                ' prompting for it.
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

    ''' <summary>
    ''' Builds the inside of a MySQL quoted literal. Backslashes are doubled because MySQL treats
    ''' them as escapes, and quotes are doubled. For example a'b\c becomes a''b\\c. Nothing and
    ''' DBNull become an empty string.
    ''' </summary>
    Private Function TextoSql(ByVal valor As Object) As String
        If valor Is Nothing OrElse IsDBNull(valor) Then Return ""
        Return valor.ToString.Replace("\", "\\").Replace("'", "''")
    End Function

    Private Sub ProcessarSintetico()
        Dim WHERE As String = ""

        ' This layout counts meters on units connected up to the final date. The start date is not
        ' used here, though the printed header still shows the whole period. The condition
        ' id_medidor>0 leaves out units without a meter.
        WHERE = "SELECT regiao,tipo_fase,grupo,tensao,uc.situacao, m.id_tipo_medidor, m.descricao_tipo_medidor, COUNT(*) AS quantidade"
        WHERE &= " FROM uc," & Modulos.classPrincipal.strBD_Medicao & ".medidor m"
        WHERE &= " WHERE data_ligacao<='" & Format(Me.dtpDataFinal.Value, "yyyy-MM-dd") & "' AND id_medidor>0"
        WHERE &= " AND uc.id_medidor=m.id"
        WHERE &= " GROUP BY grupo,m.id_tipo_medidor,uc.tipo_fase,uc.tensao,uc.situacao"

        Dim rs As New ADODB.Recordset
        Dim rpt As New relSaldoMedidor

        Me.Enabled = False
        Dim frmAguarde As New Apoio.UI.frmAguarde
        frmAguarde.Show(Me)

        ' Both layouts stage into this same table and the print step reads every row in it, so it
        ' must be emptied first. Otherwise rows from the previous run would be printed again.
        Modulos.classMySQL.Executar("truncate temp_rel_medidor", True, True, 0)
        Me.pgb.Value = 0
        Me.pgb.Minimum = Me.pgb.Value

        If Modulos.classMySQL.Consultar(WHERE, rs, True, True) Then

            If rs.RecordCount > 0 Then

                Me.pgb.Maximum = rs.RecordCount

                Do While Not rs.EOF

                    WHERE = "insert into temp_rel_medidor set "
                    WHERE &= "regiao='" & TextoSql(rs.Fields("regiao").Value) & "',"
                    WHERE &= "grupo='" & TextoSql(rs.Fields("grupo").Value) & "',"
                    WHERE &= "id_tipo_medidor=" & rs.Fields("id_tipo_medidor").Value & ","
                    WHERE &= "descricao_tipo_medidor='" & TextoSql(rs.Fields("descricao_tipo_medidor").Value.ToString) & "',"
                    WHERE &= "situacao='" & TextoSql(rs.Fields("situacao").Value.ToString) & "',"
                    WHERE &= "tipo_fase='" & TextoSql(rs.Fields("tipo_fase").Value.ToString) & "',"
                    WHERE &= "tensao='" & TextoSql(rs.Fields("tensao").Value) & "',"
                    WHERE &= "quantidade=" & Modulos.classPrincipal.SetDoubleMySql(CDbl(rs.Fields("quantidade").Value))

                    ' The result is not checked, so a failed insert simply leaves that group out
                    ' of the report.
                    Modulos.classMySQL.Executar(WHERE, True, True, 0)

                    Me.pgb.Value += 1

                    rs.MoveNext()
                Loop


            End If
        End If


        Me.Enabled = True
        frmAguarde.Close()
    End Sub

    Private Sub ImprimirAnalitico()
        Dim WHERE As String = ""
        Dim rs As New ADODB.Recordset
        Dim rpt As New relSaldoMedidor

        Me.Enabled = False
        Dim frmAguarde As New Apoio.UI.frmAguarde
        frmAguarde.Show(Me)

        WHERE = "SELECT "
        WHERE &= "grupo, "
        WHERE &= "id_tipo_medidor, "
        WHERE &= "descricao_tipo_medidor, "
        WHERE &= "situacao, "
        WHERE &= "tipo_fase, "
        WHERE &= "tensao, "
        WHERE &= "id_fabricante, "
        WHERE &= "descricao_fabricante, "
        WHERE &= "data_referencia, "
        WHERE &= "quantidade, "
        WHERE &= "numero,"
        WHERE &= "sequencia_os as sequencia_os "
        WHERE &= "FROM temp_rel_medidor "



        If Modulos.classMySQL.Consultar(WHERE, rs, True, True) Then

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
    ''' Each completed, non-cancelled service order in the period with one of the listed commercial
    ''' classes yields up to two rows: the removed meter (from os) with quantidade -1 and the
    ''' installed meter (from os_conclusao) with +1. A meter swap therefore adds -1 and +1, so it
    ''' nets to 0 in a sum.
    ''' </summary>
    Private Sub ProcessarAnalitico()
        Dim nErro As Double

        Dim WHERE As String = "SELECT"
        WHERE &= "  data_conclusao,"
        WHERE &= "  sequencia_os,"
        WHERE &= "  os.id_class_comercial,"
        WHERE &= "  os.descr_class_comercial,"
        WHERE &= "  os.nome,"
        WHERE &= "  os.id_medidor AS id_medidor_old,"
        WHERE &= "  os.medidor_numero AS numero_old,"
        WHERE &= "  (SELECT id_tipo_medidor FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os.id_medidor) AS id_tipo_medidor_old,"
        WHERE &= "  (SELECT descricao_tipo_medidor FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os.id_medidor) AS descricao_tipo_medidor_old,"
        WHERE &= "  (SELECT id_tipo_fase FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os.id_medidor) AS id_tipo_fase_old,"
        WHERE &= "  (SELECT descricao_tipo_fase FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os.id_medidor) AS descricao_tipo_fase_old,"
        WHERE &= "  (SELECT situacao FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os.id_medidor) AS situacao_old,"
        WHERE &= "  (SELECT id_fabricante FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os.id_medidor) AS id_fabricante_old,"
        WHERE &= "  (SELECT descricao_fabricante FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os.id_medidor) AS descricao_fabricante_old,"
        WHERE &= "  os.data_conclusao,"
        WHERE &= "  os_conclusao.id_medidor AS id_medidor_new,"
        WHERE &= "  os_conclusao.medidor_numero AS numero_new,"
        WHERE &= "  (SELECT id_tipo_medidor FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os_conclusao.id_medidor) AS id_tipo_medidor_new,"
        WHERE &= "  (SELECT descricao_tipo_medidor FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os_conclusao.id_medidor) AS descricao_tipo_medidor_new,"
        WHERE &= "  (SELECT id_tipo_fase FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os_conclusao.id_medidor) AS id_tipo_fase_new,"
        WHERE &= "  (SELECT descricao_tipo_fase FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os_conclusao.id_medidor) AS descricao_tipo_fase_new,"
        WHERE &= "  (SELECT situacao FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os_conclusao.id_medidor) AS situacao_new,"
        WHERE &= "  (SELECT id_fabricante FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os_conclusao.id_medidor) AS id_fabricante_new,"
        WHERE &= "  (SELECT descricao_fabricante FROM " & Modulos.classPrincipal.strBD_Medicao & ".medidor WHERE medidor.id=os_conclusao.id_medidor) AS descricao_fabricante_new"
        WHERE &= "        FROM os,"
        WHERE &= "          os_conclusao "
        WHERE &= "WHERE os.data_conclusao BETWEEN '" & Format(Me.dtpDataInicial.Value, "yyyy-MM-dd") & "'"
        WHERE &= "    AND '" & Format(Me.dtpDataFinal.Value, "yyyy-MM-dd") & "'"
        WHERE &= "    AND os.id_class_comercial IN('30.01','30.08','30.10','30.12.12')"
        WHERE &= "    AND os.id = os_conclusao.id"
        WHERE &= "    AND os.id_sub = os_conclusao.id_sub"
        WHERE &= "    AND isnull(os.data_cancelamento)"
        nErro = 0

        Dim rs As New ADODB.Recordset

        ' Minimum is set before Value because a Value below Minimum is rejected.
        Me.pgb.Minimum = 0
        Me.pgb.Value = Me.pgb.Minimum

        Modulos.classMySQL.Executar("truncate temp_rel_medidor", True, True, 0)

        If Modulos.classMySQL.Consultar(WHERE, rs, True, True) Then

            If rs.RecordCount > 0 Then

                ' One step per source row, so the bar is full once the last order has been staged.
                Me.pgb.Maximum = rs.RecordCount

                While Not rs.EOF

                    ' An order with no removed meter produces only the +1 row, and one with no
                    ' installed meter produces only the -1 row.
                    If Not IsDBNull(rs.Fields("id_medidor_old").Value) Then

                        WHERE = "insert into temp_rel_medidor set "
                        WHERE &= "sequencia_os=" & rs.Fields("sequencia_os").Value & ","
                        WHERE &= "id_medidor=" & rs.Fields("id_medidor_old").Value & ","
                        WHERE &= "numero='" & TextoSql(rs.Fields("numero_old").Value.ToString) & "',"
                        WHERE &= "id_tipo_medidor=" & rs.Fields("id_tipo_medidor_old").Value & ","
                        WHERE &= "descricao_tipo_medidor='" & TextoSql(rs.Fields("descricao_tipo_medidor_old").Value.ToString) & "',"
                        WHERE &= "situacao='" & TextoSql(rs.Fields("situacao_old").Value.ToString) & "',"
                        WHERE &= "tipo_fase='" & TextoSql(Microsoft.VisualBasic.Left(rs.Fields("descricao_tipo_fase_old").Value.ToString, 1)) & "',"
                        ' The column is left out when null, so the insert does not end in
                        ' "id_fabricante=,".
                        If Not IsDBNull(rs.Fields("id_fabricante_old").Value) Then
                            WHERE &= "id_fabricante=" & rs.Fields("id_fabricante_old").Value & ","
                        End If
                        WHERE &= "descricao_fabricante='" & TextoSql(rs.Fields("descricao_fabricante_old").Value.ToString) & "',"
                        WHERE &= "data_referencia='" & Format(rs.Fields("data_conclusao").Value, "yyyy-MM-dd") & "',"
                        WHERE &= "quantidade=-1"

                        If Not Modulos.classMySQL.Executar(WHERE, True, True, 0) Then
                            nErro += 1
                        End If

                    End If

                    If Not IsDBNull(rs.Fields("id_medidor_new").Value) Then

                        WHERE = "insert into temp_rel_medidor set "
                        WHERE &= "sequencia_os=" & rs.Fields("sequencia_os").Value & ","
                        WHERE &= "id_medidor=" & rs.Fields("id_medidor_new").Value & ","
                        WHERE &= "numero='" & TextoSql(rs.Fields("numero_new").Value.ToString) & "',"
                        WHERE &= "id_tipo_medidor=" & rs.Fields("id_tipo_medidor_new").Value & ","
                        WHERE &= "descricao_tipo_medidor='" & TextoSql(rs.Fields("descricao_tipo_medidor_new").Value.ToString) & "',"
                        WHERE &= "situacao='" & TextoSql(rs.Fields("situacao_new").Value.ToString) & "',"
                        WHERE &= "tipo_fase='" & TextoSql(Microsoft.VisualBasic.Left(rs.Fields("descricao_tipo_fase_new").Value.ToString, 1)) & "',"
                        If Not IsDBNull(rs.Fields("id_fabricante_new").Value) Then
                            WHERE &= "id_fabricante=" & rs.Fields("id_fabricante_new").Value & ","
                        End If
                        WHERE &= "descricao_fabricante='" & TextoSql(rs.Fields("descricao_fabricante_new").Value.ToString) & "',"
                        WHERE &= "data_referencia='" & Format(rs.Fields("data_conclusao").Value, "yyyy-MM-dd") & "',"
                        WHERE &= "quantidade=1"

                        If Not Modulos.classMySQL.Executar(WHERE, True, True, 0) Then
                            nErro += 1
                        End If

                    End If
                    Me.pgb.Value += 1

                    rs.MoveNext()
                End While


            End If
        End If


    End Sub

    Private Sub TratamentoTeclasDeAtalho(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+P prints and Esc closes. This works from any control because the form has
        ' KeyPreview on.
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

        ' The period defaults to the current month according to the MySQL server clock, not the
        ' local clock.
        dti = CDate("01/" & Format(Modulos.classPrincipal.GetDataHoraMySQL(), "MM/yyyy"))
        ' One month forward and one day back gives the last day of that month. For example, the
        ' first of a 30-day month becomes the 30th.
        dtf = dti.AddMonths(1).AddDays(-1)

        Me.dtpDataInicial.Value = dti
        Me.dtpDataFinal.Value = dtf

        ' The screen opens on the Sintético layout.
        Me.cmbModelo.SelectedIndex = 1

    End Sub


End Class
