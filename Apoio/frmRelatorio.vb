''' <summary>
''' The report window: shows the report set in cryRpt in its viewer.
''' </summary>
Public Class frmRelatorio
    Inherits Form

    Public cryRpt As ReportDocument
    Public ReadOnly crvRelatorio As New CrystalReportViewer With {.Dock = DockStyle.Fill}

    Public Sub New()
        ClientSize = New Size(800, 560)
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(crvRelatorio)
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        crvRelatorio.ReportSource = cryRpt
    End Sub

End Class
