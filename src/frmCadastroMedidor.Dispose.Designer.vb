Imports System.Data.SqlClient
Imports Apoio.UI


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCadastroMedidor
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtCodigoTipoMedidor As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoBobinaCorrente As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoBobinaCorrente As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoBobinaTensao As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoBobinaTensao As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoTipoFase As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoTipoFase As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoGrandezaMedida As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoTipoMedicao As System.Windows.Forms.TextBox
    Friend WithEvents lblSituacao As System.Windows.Forms.Label
    Friend WithEvents txtSituacao As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cbTipoPadraoMedicao As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A RichTextBox keeps formatting only in Rtf. Reading Text returns plain text and drops bold,
    ''' italic and font size.
    ''' </summary>
    Friend WithEvents txtObservacoes As System.Windows.Forms.RichTextBox
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents cbFontSize As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btNegrito As System.Windows.Forms.ToolStripButton
    Friend WithEvents btItalico As System.Windows.Forms.ToolStripButton
    Friend WithEvents btAddTransformador As System.Windows.Forms.Button
    ''' <summary>
    ''' This is unqualified and resolves the same way as ToolStrip1.
    ''' </summary>
    Friend WithEvents MenuStripEx1 As MenuStripEx
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtFaseUc As System.Windows.Forms.TextBox

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even when disposing the component container
        ' throws, so the form's own handle and controls are still released.
        Try
            ' When disposing is False the call comes from the finalizer, and managed objects such
            ' as the container must not be touched then. components stays Nothing when the
            ' designer added no component that needs a container, which this test guards against.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This must run last and on both paths, because it releases the window handle and the
            ' child controls that the fields below refer to.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
