''' <summary>
''' A small window that shows how far a long task has gone: a text, two lines of detail and a
''' progress bar that PerformStep moves one step at a time.
''' </summary>
Public Class frmIndicadorProgresso
    Inherits Form

    Public ReadOnly lblTexto As New Label With {.Location = New Point(12, 12), .Size = New Size(360, 20), .Font = New Font(SystemFonts.DefaultFont, FontStyle.Bold)}
    Public ReadOnly lblLinha1 As New Label With {.Location = New Point(12, 36), .Size = New Size(360, 18)}
    Public ReadOnly lblLinha2 As New Label With {.Location = New Point(12, 56), .Size = New Size(360, 18)}
    Public ReadOnly pgbProgresso As New ProgressBar With {.Location = New Point(12, 80), .Size = New Size(360, 22), .Step = 1}

    Public Sub New()
        ClientSize = New Size(384, 114)
        FormBorderStyle = FormBorderStyle.FixedDialog
        ControlBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        Text = Modulos.classPrincipal.strTituloMensagem
        Controls.AddRange(New Control() {lblTexto, lblLinha1, lblLinha2, pgbProgresso})
    End Sub

    Public Sub SetText(ByVal pTexto As String)
        lblTexto.Text = pTexto
        lblTexto.Refresh()
    End Sub

    Public Sub SetTextLabel1(ByVal pTexto As String)
        lblLinha1.Text = pTexto
        lblLinha1.Refresh()
    End Sub

    Public Sub SetTextLabel2(ByVal pTexto As String)
        lblLinha2.Text = pTexto
        lblLinha2.Refresh()
    End Sub

    ''' <summary>
    ''' Sets the bar's minimum, maximum and current value.
    ''' </summary>
    Public Sub SetProgressBarValues(ByVal pMinimo As Double, ByVal pMaximo As Long, ByVal pValor As Integer)
        pgbProgresso.Minimum = CInt(pMinimo)
        pgbProgresso.Maximum = CInt(pMaximo)
        pgbProgresso.Value = pValor
    End Sub

    Public Sub PerformStep()
        pgbProgresso.PerformStep()
        pgbProgresso.Refresh()
    End Sub

End Class
