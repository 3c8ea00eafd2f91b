' Collects either an individual-registration choice or a numbered range of meter numbers (prefix,
' first, last, digit count) and hands the result back to the owning form. The number boxes are
' re-padded to the chosen digit count when they lose focus and whenever that count changes. Every
' edit refreshes a preview of prefix plus first number. Confirming validates the range, then calls
' the owner's GetFaixaNumeracao by name and closes. Both closing paths end in FormClosed, which
' raises the owner and disposes the form.
Imports Modulos.classPrincipal

Public Class frmCadastroMedidorNovo

    ''' <summary>
    ''' These hold the last confirmed values; the constructor seeds them and btConfirmar overwrites
    ''' all five from the controls before they are passed on.
    ''' </summary>
    Private cadastroIndividual As Boolean = False
    Private numeroMedidorPrefixo As String = ""
    Private numeroMedidorInicial As Int64 = 0
    Private numeroMedidorFinal As Int64 = 0
    Private numeroDigitosFormat As Int64 = 0

    Sub New(ByVal pCadastroIndividual As Boolean,
            ByVal pNumeroMedidorPrefixo As String,
            ByVal pNumeroMedidorInicial As Int64,
            ByVal pNumeroMedidorFinal As Int64,
            ByVal pNumeroDigitosFormat As Int32)
        ' This call is required by the designer.
        InitializeComponent()

        Me.cadastroIndividual = pCadastroIndividual
        Me.numeroMedidorPrefixo = pNumeroMedidorPrefixo
        Me.numeroMedidorInicial = pNumeroMedidorInicial
        Me.numeroMedidorFinal = pNumeroMedidorFinal
        Me.numeroDigitosFormat = pNumeroDigitosFormat

    End Sub

    ''' <summary>
    ''' Choosing individual registration disables every range control, and unchecking it re-enables
    ''' them, since the range values are not needed in that mode.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Label1.Enabled = Not sender.Checked
        txtPrefixo.Enabled = Not sender.Checked
        Label2.Enabled = Not sender.Checked
        txtNumeroInicial.Enabled = Not sender.Checked
        Label3.Enabled = Not sender.Checked
        txtNumeroFinal.Enabled = Not sender.Checked
        Label4.Enabled = Not sender.Checked
        nudDigitosFormat.Enabled = Not sender.Checked
    End Sub

    Private Sub MontaPreview()
        ' Only the first number is previewed, so prefix "AB" with first number "00042" shows
        ' "AB00042"; edits to the final number refresh the preview but never appear in it.
        txtPreview.Text = txtPrefixo.Text + txtNumeroInicial.Text
    End Sub

    Private Sub txtNumeroInicial_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtNumeroInicial.GotFocus
        sender.SelectAll()
    End Sub

    Private Sub txtNumeroInicial_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtNumeroInicial.KeyPress
        'Só números
        Call SomenteInteger(e.KeyChar, sender, False)
    End Sub

    Private Sub txtNumeroInicial_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroInicial.LostFocus
        If sender.Text <> "" Then
            ' Pads to the digit count with a zero mask: with 5 digits, "42" becomes "00042", while
            ' a longer number is kept whole, so "123456" stays as it is. Setting Text fires
            ' TextChanged and so updates the preview.
            sender.Text = Format(Convert.ToInt64(sender.Text), New String("0", Convert.ToInt32(nudDigitosFormat.Value)))
        End If
    End Sub

    Private Sub txtNumeroInicial_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroInicial.TextChanged
        MontaPreview()
    End Sub

    Private Sub txtNumeroFinal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroFinal.GotFocus
        sender.SelectAll()
    End Sub

    Private Sub txtNumeroFinal_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtNumeroFinal.KeyPress
        'Só números
        Call SomenteInteger(e.KeyChar, sender, False)
    End Sub

    Private Sub txtNumeroFinal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroFinal.LostFocus
        If sender.Text <> "" Then
            sender.Text = Format(Convert.ToInt64(sender.Text), New String("0", Convert.ToInt32(nudDigitosFormat.Value)))
        End If
    End Sub

    Private Sub txtNumeroFinal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumeroFinal.TextChanged
        MontaPreview()
    End Sub

    Private Sub nudDigitosFormat_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudDigitosFormat.ValueChanged
        ' Re-pads existing entries to the new width, for example "00042" becomes "042" at 3 digits
        ' or "0000042" at 7.
        If (txtNumeroInicial.Text <> "") Then
            txtNumeroInicial.Text = Format(Convert.ToInt64(txtNumeroInicial.Text), New String("0", Convert.ToInt32(nudDigitosFormat.Value)))
        End If

        If (txtNumeroFinal.Text <> "") Then
            txtNumeroFinal.Text = Format(Convert.ToInt64(txtNumeroFinal.Text), New String("0", Convert.ToInt32(nudDigitosFormat.Value)))
        End If

        MontaPreview()
    End Sub

    Private Sub txtPrefixo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrefixo.GotFocus
        sender.SelectAll()
    End Sub

    Private Sub txtPrefixo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrefixo.TextChanged
        MontaPreview()
    End Sub

    Private Sub btConfirmar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConfirmar.Click
        'Seta as variaveis
        cadastroIndividual = RadioButton1.Checked
        numeroMedidorPrefixo = Trim(txtPrefixo.Text)
        ' An empty box counts as zero, so the checks below reject it in range mode.
        numeroMedidorInicial = Convert.ToInt64(IIf(txtNumeroInicial.Text = "", 0, txtNumeroInicial.Text))
        numeroMedidorFinal = Convert.ToInt64(IIf(txtNumeroFinal.Text = "", 0, txtNumeroFinal.Text))
        numeroDigitosFormat = Convert.ToInt64(nudDigitosFormat.Value)


        'Faz as checagens
        If Not cadastroIndividual And numeroMedidorInicial = 0 Then
            MessageBox.Show("O número inicial não pode ser zero!", "Cadastro de Medidores", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtNumeroInicial.Select()
            txtNumeroInicial.SelectAll()
        ElseIf Not cadastroIndividual And numeroMedidorFinal = 0 Then
            MessageBox.Show("O número final não pode ser zero!", "Cadastro de Medidores", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtNumeroFinal.Select()
            txtNumeroFinal.SelectAll()
        ElseIf Not cadastroIndividual And numeroMedidorInicial > numeroMedidorFinal Then
            MessageBox.Show("O número inicial não pode ser maior do que o número final!", "Cadastro de Medidores", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtNumeroInicial.Select()
            txtNumeroInicial.SelectAll()
        Else
            ' Late-bound call: the owner must expose GetFaixaNumeracao taking these five values in
            ' this order, and Owner must be set, as FormClosed also relies on it.
            CallByName(Me.Owner, "GetFaixaNumeracao", CallType.Method, cadastroIndividual, numeroMedidorPrefixo, numeroMedidorInicial, numeroMedidorFinal, numeroDigitosFormat)
            Me.Close()
        End If

    End Sub

    Private Sub frmCadastroMedidorNovo_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs after either button closes the form; the owner is brought forward before this
        ' form's resources are released.
        Me.Owner.BringToFront()
        Me.Dispose()

    End Sub

    Private Sub frmCadastroMedidorNovo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btCancelar_Click(sender As System.Object, e As System.EventArgs) Handles btCancelar.Click
        ' Closes without calling the owner, so no range is delivered.
        Me.Close()
    End Sub

End Class
