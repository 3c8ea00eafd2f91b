' Stand-in for the Crystal Reports engine, which can't be had here: only the members that the
' program calls. A report keeps the data it is given (its rows, its subreports' rows and its
' parameter values); the viewer shows the header, the rows and the total of a report in a window.
' It lays nothing out and renders nothing.
Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument

        ''' <summary>
        ''' The report's rows, from the data source given to SetDataSource.
        ''' </summary>
        Public Dados As DataTable
        Public ReadOnly Subreports As New Dictionary(Of String, ReportDocument)
        Public ReadOnly Parametros As New Dictionary(Of String, Object)
        ''' <summary>
        ''' The columns a typed report shows (field, heading) and the field it totals.
        ''' </summary>
        Public Campos As String(,) = {}
        Public CampoTotal As String = ""

        ''' <summary>
        ''' Keeps the rows of a recordset (anything with ToDataTable), read at once.
        ''' </summary>
        Public Sub SetDataSource(ByVal pDados As Object)
            Dados = pDados.ToDataTable()
        End Sub

        Public Sub SetParameterValue(ByVal pNome As String, ByVal pValor As Object)
            Parametros(pNome) = pValor
        End Sub

    End Class

End Namespace

Namespace CrystalDecisions.Windows.Forms

    ''' <summary>
    ''' Shows its report: the values of the subreports' first rows as the header, then the rows
    ''' under the report's columns, then the sum of its total field.
    ''' </summary>
    Public Class CrystalReportViewer
        Inherits UserControl

        Public ReadOnly lblCabecalho As New Label With {.Dock = DockStyle.Top, .AutoSize = False, .Height = 64, .Font = New Font("Segoe UI", 10.0!, FontStyle.Bold)}
        Public ReadOnly dgvLinhas As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .AutoGenerateColumns = False}
        Public ReadOnly lblTotal As New Label With {.Dock = DockStyle.Bottom, .Height = 24, .Padding = New Padding(0, 0, 8, 0), .TextAlign = ContentAlignment.MiddleRight}
        Private rpt As CrystalReports.Engine.ReportDocument

        Public Sub New()
            Controls.AddRange(New Control() {dgvLinhas, lblTotal, lblCabecalho})
        End Sub

        Public Property ReportSource As CrystalReports.Engine.ReportDocument
            Get
                Return rpt
            End Get
            Set(ByVal value As CrystalReports.Engine.ReportDocument)
                rpt = value
                Dim linhas As New List(Of String)
                For Each subrelatorio In rpt.Subreports.Values
                    If subrelatorio.Dados IsNot Nothing AndAlso subrelatorio.Dados.Rows.Count > 0 Then
                        linhas.AddRange(subrelatorio.Dados.Rows(0).ItemArray.Select(Function(v) v.ToString).Where(Function(v) v <> ""))
                    End If
                Next
                lblCabecalho.Text = String.Join(vbCrLf, linhas)
                dgvLinhas.Columns.Clear()
                For i As Integer = 0 To rpt.Campos.GetLength(0) - 1
                    dgvLinhas.Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = rpt.Campos(i, 0), .Name = rpt.Campos(i, 0), .HeaderText = rpt.Campos(i, 1)})
                Next
                dgvLinhas.DataSource = rpt.Dados
                dgvLinhas.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
                If rpt.CampoTotal <> "" Then lblTotal.Text = "Total: " & rpt.Dados.Compute("SUM(" & rpt.CampoTotal & ")", "").ToString
            End Set
        End Property

    End Class

End Namespace
