''' <summary>
''' The tool strip of the registers' windows.
''' </summary>
Public Class ToolStripEx
    Inherits ToolStrip

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' The menu strip of the registers' windows.
''' </summary>
Public Class MenuStripEx
    Inherits MenuStrip

    Public Sub New()
        MyBase.New()
    End Sub

End Class
