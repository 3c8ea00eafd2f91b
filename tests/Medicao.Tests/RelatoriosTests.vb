''' <summary>
''' Tests the meter balance report window. Each test seeds rows dated in January 1950, keyed by a
''' random group or order sequence, and clears rows left by earlier runs. It then opens
''' frmRelSaldoMedidor through the Relatórios menu. Imprimir fixes the period to that month, prints
''' model 1 (synthetic) with the button or model 0 (analytic) with Ctrl+P, and reads the report
''' viewer's grid. It keeps only the test's own rows, turns each into a sorted "|"-joined string,
''' and appends the header and total, so each test compares one array.
''' </summary>
Public Class RelatoriosTests

    ''' <summary>
    ''' Asserts the statement succeeded and returns GetLastInsertID(""). Callers that run a DELETE
    ''' through it ignore the returned value.
    ''' </summary>
    Private Shared Function Inserir(ByVal pSQL As String) As Integer
        Assert.True(classMySQL.Executar(pSQL, False, False, 0))
        Return classPrincipal.GetLastInsertID("")
    End Function

    ''' <summary>
    ''' Prints January 1950 with the model from the report window and returns its viewer's rows (the
    ''' pCampos cells joined by "|", sorted), its header and its total.
    ''' </summary>
    Private Shared Function Imprimir(ByVal f As Form, ByVal pModelo As Integer, ByVal pFiltro As Func(Of DataGridViewRow, Boolean), ParamArray pCampos() As String) As String()
        Ctl(Of DateTimePicker)(f, "dtpDataInicial").Value = #1/1/1950#
        Ctl(Of DateTimePicker)(f, "dtpDataFinal").Value = #1/31/1950#
        Ctl(Of ComboBox)(f, "cmbModelo").SelectedIndex = pModelo
        ' Assert.Empty requires that no message box appears while printing.
        Assert.Empty(Responder(Sub() If pModelo = 0 Then Tecla(f, Keys.Control Or Keys.P) Else Botao(f, "btImprimir").PerformClick()))
        Dim v = Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Single().crvRelatorio
        ' The rows are sorted, so the order in which the report lists them does not matter to the
        ' comparison.
        Dim linhas = v.dgvLinhas.Rows.Cast(Of DataGridViewRow).Where(pFiltro).Select(Function(r) String.Join("|", pCampos.Select(Function(c) r.Cells(c).Value.ToString))).OrderBy(Function(s) s)
        Return linhas.Concat({v.lblCabecalho.Text, v.lblTotal.Text}).ToArray()
    End Function

    ''' <summary>
    ''' Sintético: opens on the server's current month; counts per group and meter type the units
    ''' with a meter connected up to the final date.
    ''' </summary>
    <Fact>
    Public Sub Sintetico_conta_medidores_das_ucs_ligadas_ate_a_data_final()
        Executar(Sub()
                     ' A random group keeps this run's units apart from other data, and the DELETE
                     ' removes every R6 group left by earlier runs.
                     Dim g = "R6" & New Random().Next(10000)
                     Inserir("DELETE FROM uc WHERE grupo LIKE 'R6%'")
                     ' Each entry reads as meter type, then "|", then the 1950 connection date as
                     ' MM-DD. Type 0 means a unit with no meter (id_medidor 0). Type 1 on 01-10
                     ' and 01-31 gives TIPO 1 a count of 2, and type 2 on 01-20 gives TIPO 2 a
                     ' count of 1. The 02-01 unit falls after the final date, and the meterless
                     ' unit is not counted, so the total is 3.
                     For Each u In {"1|01-10", "1|01-31", "2|01-20", "1|02-01", "0|01-05"}
                         Dim m = Inserir("INSERT INTO medicao.medidor SET id_tipo_medidor=" & u(0) & ", descricao_tipo_medidor='TIPO " & u(0) & "'")
                         Inserir("INSERT INTO uc SET regiao='NORTE', grupo='" & g & "', tipo_fase='T', tensao='220', situacao='L', data_ligacao='1950-" & u.Substring(2) & "', id_medidor=" & If(u(0) = "0", 0, m))
                     Next
                     Dim f = Abrir(Of frmRelSaldoMedidor)("Relatórios", "Saldo de Medidores")
                     Dim inicio = CDate(Valor("SELECT DATE_FORMAT(NOW(), '%Y-%m-01')"))
                     ' On opening, the window shows the first and last day of the server's current
                     ' month.
                     Assert.Equal({inicio, inicio.AddMonths(1).AddDays(-1)}, {Ctl(Of DateTimePicker)(f, "dtpDataInicial").Value, Ctl(Of DateTimePicker)(f, "dtpDataFinal").Value})
                     Assert.Equal({"NORTE|TIPO 1|T|220|L|2", "NORTE|TIPO 2|T|220|L|1",
                                   "Empresa Exemplo" & vbCrLf & "Relatório de Saldo de Medidores" & vbCrLf & "Período: 01/01/1950 até 31/01/1950", "Total: 3"},
                                  Imprimir(f, 1, Function(r) r.Cells("grupo").Value = g, "regiao", "descricao_tipo_medidor", "tipo_fase", "tensao", "situacao", "quantidade"))
                 End Sub)
    End Sub

    ''' <summary>
    ''' Analítico (Ctrl+P): the completed orders of the period in the listed classes give -1 for the
    ''' meter removed and +1 for the one installed; cancelled, other classes and other months count
    ''' nothing. Esc closes the window.
    ''' </summary>
    <Fact>
    Public Sub Analitico_lista_a_movimentacao_das_os_do_periodo_e_fecha_com_Esc()
        Executar(Sub()
                     Inserir("DELETE os, c FROM os LEFT JOIN os_conclusao c ON c.id = os.id WHERE os.nome = 'R6'")
                     ' The random sequence goes into the meter numbers and the orders, and the
                     ' report rows are filtered by it.
                     Dim s = New Random().Next(100000, 999999)
                     Dim velho = Inserir("INSERT INTO medicao.medidor SET numero='V" & s & "', id_tipo_medidor=1, descricao_tipo_medidor='TIPO 1', descricao_tipo_fase='TRIFASICO', situacao='R', id_fabricante=3, descricao_fabricante='FAB X'")
                     Dim novo = Inserir("INSERT INTO medicao.medidor SET numero='N" & s & "', id_tipo_medidor=2, descricao_tipo_medidor='TIPO 2', descricao_tipo_fase='MONOFASICO', situacao='I'")
                     ' Each entry reads as class, conclusion date, removed meter, and cancellation
                     ' date. 30.01 on 01-15 gives -1 for V and +1 for N. 30.08 has no removed
                     ' meter and gives only +1. 30.10 is cancelled, 40.01 is another class, and
                     ' 30.12.12 falls in February, so none of these three counts. The total is 1.
                     For Each o In {"30.01|1950-01-15|" & velho & "|NULL", "30.08|1950-01-31|NULL|NULL", "30.10|1950-01-20|" & velho & "|'1950-01-21'", "40.01|1950-01-20|" & velho & "|NULL", "30.12.12|1950-02-01|" & velho & "|NULL"}
                         Dim p = o.Split("|"c)
                         Dim id = Inserir("INSERT INTO os SET nome='R6', sequencia_os=" & s & ", id_class_comercial='" & p(0) & "', data_conclusao='" & p(1) & "', id_medidor=" & p(2) & ", medidor_numero=(SELECT numero FROM medicao.medidor WHERE id=" & p(2) & "), data_cancelamento=" & p(3))
                         ' Each order's conclusion records the new meter as the one installed.
                         Inserir("INSERT INTO os_conclusao SET id=" & id & ", id_medidor=" & novo & ", medidor_numero='N" & s & "'")
                     Next
                     Dim f = Abrir(Of frmRelSaldoMedidor)("Relatórios", "Saldo de Medidores")
                     ' Dates come back with " 00:00:00", which the Select removes before
                     ' comparing.
                     Assert.Equal({"15/01/1950|N" & s & "|TIPO 2|M|I||1", "15/01/1950|V" & s & "|TIPO 1|T|R|FAB X|-1", "31/01/1950|N" & s & "|TIPO 2|M|I||1",
                                   "Empresa Exemplo" & vbCrLf & "Relatório Analítico de Movimentação de Medidores" & vbCrLf & "Período: 01/01/1950 até 31/01/1950", "Total: 1"},
                                  Imprimir(f, 0, Function(r) r.Cells("sequencia_os").Value = s, "data_referencia", "numero", "descricao_tipo_medidor", "tipo_fase", "situacao", "descricao_fabricante", "quantidade").Select(Function(x) x.Replace(" 00:00:00", "")))
                     ' Esc on the report window closes and disposes it.
                     Tecla(f, Keys.Escape)
                     Assert.True(f.IsDisposed)
                 End Sub)
    End Sub

End Class
