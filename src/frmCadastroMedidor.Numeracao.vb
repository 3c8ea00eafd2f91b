' Sets up and saves meter records, either one number at a time or a whole numbered range.
' GetFaixaNumeracao stores the mode and range in the shared fields. btNovo_Click opens the
' new-meter dialog and then reads those fields to set up txtNumero. btSalvar_Click checks the
' required fields and the situation rule, then calls Salvar once or once per number in the range.
Imports Modulos

Partial Public Class frmCadastroMedidor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the connection argument given to the constructor.
    ''' </summary>
    Private strBD_Medicao As String = ""
    ''' <summary>
    ''' Starts True, so the form stays in single-meter mode until GetFaixaNumeracao sets otherwise.
    ''' </summary>
    Private cadastroIndividual As Boolean = True
    Private numeroMedidorPrefixo As String = ""
    Private numeroMedidorInicial As Long = 0
    Private numeroMedidorFinal As Long = 0
    ''' <summary>
    ''' Gives the zero-padded width of the numeric part, so prefix "A", number 7 and width 4 produce
    ''' "A0007". It is kept as Long but converted with CInt wherever it is used.
    ''' </summary>
    Private numeroDigitosFormat As Long = 0

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Limpar(True)


        ' The current mode and range go into the dialog. ShowDialog is modal, so the lines below
        ' read the fields only after the dialog closes.
        Dim frmCadastroMedidorNovo As New frmCadastroMedidorNovo(cadastroIndividual, numeroMedidorPrefixo, numeroMedidorInicial, numeroMedidorFinal, CInt(numeroDigitosFormat))
        frmCadastroMedidorNovo.ShowDialog(Me)


        If cadastroIndividual Then
            txtNumero.Enabled = True
            txtNumero.Clear()
        Else
            txtNumero.Enabled = False
            ' In range mode txtNumero shows a description rather than an editable number. For
            ' example, prefix "X", range 1 to 20 and width 3 show "De X001 até X020".
            txtNumero.Text = "De " & numeroMedidorPrefixo & Format(numeroMedidorInicial, New String("0"c, CInt(numeroDigitosFormat))) & " até " & numeroMedidorPrefixo & Format(numeroMedidorFinal, New String("0"c, CInt(numeroDigitosFormat)))
        End If
    End Sub

    ''' <summary>
    ''' Copies the values as given, with no check that the start is at most the end or that the
    ''' width is positive.
    ''' </summary>
    Public Sub GetFaixaNumeracao(ByVal pCadastroIndividual As Boolean, ByVal pNumeroMedidorPrefixo As String, ByVal pNumeroMedidorInicial As Long, ByVal pNumeroMedidorFinal As Long, ByVal pNumeroDigitosFormat As Integer)
        cadastroIndividual = pCadastroIndividual
        numeroMedidorPrefixo = pNumeroMedidorPrefixo
        numeroMedidorInicial = pNumeroMedidorInicial
        numeroMedidorFinal = pNumeroMedidorFinal
        numeroDigitosFormat = pNumeroDigitosFormat
    End Sub

    Public Sub New(ByVal pstrBD_Medicao As String)

        ' Esta chamada é exigida pelo Windows Form Designer.
        InitializeComponent()

        ' Adicione quaisquer inicializações após a chamada InitializeComponent().
        strBD_Medicao = pstrBD_Medicao
    End Sub

    ''' <summary>
    ''' Checks run in order: Almox code, then number, then Almox meter type. The first empty one
    ''' shows a message, gets focus and stops the save.
    ''' </summary>
    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        With Me
            If .txtCodigoAlmox.Text = "" Then
                MessageBox.Show("Por favor, digite o código do medidor no Almox!", "Cadastro de Medidores", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                .txtCodigoAlmox.Select()
                Exit Sub
            ElseIf .txtNumero.Text = "" Then
                MsgBox("Por favor, digite o número do medidor!", MsgBoxStyle.Exclamation)
                .txtNumero.Select()
                Exit Sub
            ElseIf .txtCodigoTipoMedidorAlmox.Text = "" Then
                MsgBox("Por favor, digite o tipo de medidor do Almox!", MsgBoxStyle.Exclamation)
                .txtCodigoTipoMedidorAlmox.Select()
                Exit Sub
            Else
                If .txtCodigoUnidadeConsumidora.Text <> "" Then
                    ' A meter linked to a consumer unit must keep a situation whose text starts
                    ' with "I", and an unlinked meter must not have one. Either mismatch stops the
                    ' save before anything is written. With no item selected, cbSituacao's Text is
                    ' empty, which is not "I".
                    If Microsoft.VisualBasic.Left(.cbSituacao.Text, 1) <> "I" Then
                        MsgBox("Este medidor esta vinculado a uma unidade consumidora, e não pode ser modificado a situação." & vbCrLf & "Por favor faça o procedimento correto por ordens de serviços no atendimento comercial.", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
                        Exit Sub
                    End If
                Else
                    If Microsoft.VisualBasic.Left(.cbSituacao.Text, 1) = "I" Then
                        MsgBox("Este medidor não esta vinculado a nenhuma unidade consumidora, e não pode ser modificado a situação para imobilizado." & vbCrLf & "Por favor faça o procedimento correto por ordens de serviços no atendimento comercial.", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
                        Exit Sub
                    End If
                End If

                ' In single mode the typed number is saved as is. In range mode txtNumero holds
                ' only the description text, so it is not used.
                If cadastroIndividual Then
                    If .Salvar(txtNumero.Text) Then MsgBox("Medidor gravado com sucesso!", MsgBoxStyle.Information)
                Else
                    ' Count is final minus initial plus one, so the range 10 to 14 asks about 5
                    ' meters.
                    If MessageBox.Show("Tem certeza de que deseja adicionar " & numeroMedidorFinal - numeroMedidorInicial + 1 & " medidores?", "Cadastro de Medidores", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Dim frmIndicador As New Apoio.UI.frmIndicadorProgresso()
                        Dim gravouTodos As Boolean = True

                        frmIndicador.Show(Me)
                        frmIndicador.SetText("Cadastrando medidores...")
                        frmIndicador.SetTextLabel1("0 de " & numeroMedidorFinal - numeroMedidorInicial + 1)
                        frmIndicador.SetTextLabel2("-")
                        ' The progress bar maximum equals the meter count, and PerformStep
                        ' advances it once per number.
                        frmIndicador.SetProgressBarValues(0.0, numeroMedidorFinal - numeroMedidorInicial + 1, 0)
                        Me.Enabled = False
                        ' The loop counter is an Integer, so both Long bounds are converted with
                        ' CInt.
                        For i As Integer = CInt(numeroMedidorInicial) To CInt(numeroMedidorFinal) Step 1
                            frmIndicador.SetTextLabel1((i - numeroMedidorInicial + 1) & " de " & (numeroMedidorFinal - numeroMedidorInicial + 1))
                            frmIndicador.SetTextLabel2(numeroMedidorPrefixo & Format(i, New String("0"c, CInt(numeroDigitosFormat))))
                            ' A failed save only clears gravouTodos. The loop still goes on with
                            ' the remaining numbers.
                            If Not Me.Salvar(numeroMedidorPrefixo & Format(i, New String("0"c, CInt(numeroDigitosFormat)))) Then gravouTodos = False
                            txtCodigoControle.Clear()

                            ' DoEvents lets the progress form repaint between saves. This form is
                            ' disabled meanwhile, so its keys and buttons do nothing until the loop ends.
                            Application.DoEvents()

                            frmIndicador.PerformStep()
                        Next
                        ' Re-enables the form before clearing it and closing the progress window,
                        ' so control returns to the user.
                        Me.Enabled = True
                        Limpar(True)
                        frmIndicador.Close()
                        ' The success message appears only when every number saved. If any save
                        ' failed, no summary message is shown here.
                        If gravouTodos Then MsgBox("Medidores gravados com sucesso!", MsgBoxStyle.Information)
                    End If
                End If

                ' Focus returns to txtCodigo after a single save, a range save, or a No answer to
                ' the confirmation.
                .txtCodigo.Select()
                .txtCodigo.SelectAll()
            End If
        End With
    End Sub

End Class
