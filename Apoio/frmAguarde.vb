''' <summary>
''' The wait window shown while a long task runs.
''' </summary>
Public Class frmAguarde
    Inherits Form

    Public Sub New()
        ClientSize = New Size(260, 60)
        FormBorderStyle = FormBorderStyle.FixedDialog
        ControlBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        Text = "Aguarde"
        Controls.Add(New Label With {.Text = "Aguarde, processando...", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
    End Sub

End Class
