''' <summary>
''' The search window that the registers open through modPesquisa: it lists p7 FROM p3, filtered
''' by p4 and by the user's text on a p8 column, and hands the chosen row's id back to
''' p1FormOrigem through the method named in p2MetodoOrigem.
''' </summary>
Public Class frmPesquisaSimples
    Inherits Form

    Public p0TituloJanelaPesquisa As String
    Public p1FormOrigem As Form
    Public p2MetodoOrigem As String
    Public p3Tabela As String
    Public p4CriterioOpcional As String
    ''' <summary>
    ''' Each row describes one shown column, in order: (i, 0) is its header and (i, 1) is an
    ''' alignment code that Listar reads ("D" right, "C" centre, anything else left).
    ''' </summary>
    Public p5OrdemListagem As String
    Public p6Colunas As String(,)
    ''' <summary>
    ''' The SELECT expressions, joined as written. When there are more of them than p6 rows, the
    ''' extra ones at the start are fetched but hidden, so an id can lead the list without being
    ''' shown.
    ''' </summary>
    Public p7ColunasLista As String()
    ''' <summary>
    ''' Compared in OnLoad with each p7 expression stripped of its alias. Its position is also the
    ''' combo index that Listar uses to pick the column it filters on.
    ''' </summary>
    Public p8ColunasFiltro As String()
    Public p9RetornarResultado As Boolean
    Public p10GroupBy As String

    Public ReadOnly cbColuna As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(12, 12), .Width = 180}
    Public ReadOnly txtFiltro As New TextBox With {.Location = New Point(200, 12), .Width = 300}
    Public ReadOnly btPesquisar As New Button With {.Text = "Pesquisar", .Location = New Point(510, 10), .Width = 90}
    Public ReadOnly dgvLista As New DataGridView With {.Location = New Point(12, 44), .Size = New Size(680, 340), .ReadOnly = True, .AllowUserToAddRows = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .RowHeadersVisible = False, .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
    Public ReadOnly btSelecionar As New Button With {.Text = "Selecionar", .Location = New Point(510, 392), .Width = 90, .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    Public ReadOnly btFechar As New Button With {.Text = "Fechar", .Location = New Point(602, 392), .Width = 90, .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}

    Public Sub New()
        ClientSize = New Size(704, 424)
        StartPosition = FormStartPosition.CenterParent
        ' KeyPreview lets OnKeyDown see Escape and Enter before the focused control does.
        KeyPreview = True
        Controls.AddRange(New Control() {cbColuna, txtFiltro, btPesquisar, dgvLista, btSelecionar, btFechar})
        ' Enter in the filter box runs the search.
        AcceptButton = btPesquisar
        AddHandler btPesquisar.Click, Sub() Listar()
        AddHandler btSelecionar.Click, Sub() Selecionar()
        AddHandler btFechar.Click, Sub() Close()
        ' Header double-clicks arrive with RowIndex -1 and are ignored.
        AddHandler dgvLista.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then Selecionar()
    End Sub

    ''' <summary>
    ''' How many p7 columns come before the visible ones.
    ''' </summary>
    Private ReadOnly Property ColunasOcultas As Integer
        Get
            ' For example, four p7 columns and three p6 rows give one hidden leading column. Fewer
            ' p7 columns than p6 rows give 0, not a negative count.
            Return Math.Max(0, p7ColunasLista.Length - p6Colunas.GetLength(0))
        End Get
    End Property

    Private Shared Function SemApelido(ByVal pExpressao As String) As String
        ' The last " AS " is taken, ignoring case, so "`m`.`id` AS `Código`" gives "`m`.`id`". An
        ' expression without an alias comes back trimmed.
        Dim posicao As Integer = pExpressao.ToUpper.LastIndexOf(" AS ")
        Return If(posicao < 0, pExpressao, pExpressao.Substring(0, posicao)).Trim
    End Function

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Text = p0TituloJanelaPesquisa
        ' Each filter is named by the header of the listed column that it repeats.
        For Each filtro In p8ColunasFiltro
            ' FindIndex gives -1 when nothing matches, which stays negative after the shift and
            ' sends the filter to the fallback name below.
            Dim indice As Integer = Array.FindIndex(p7ColunasLista, Function(c) SemApelido(c) = filtro) - ColunasOcultas
            cbColuna.Items.Add(If(indice >= 0 AndAlso indice < p6Colunas.GetLength(0), p6Colunas(indice, 0), filtro.Replace("`", "")))
        Next
        ' The second filter is preselected when there are two or more. With one filter it is the
        ' first, and with none the index becomes -1, which Listar treats as no filter.
        If cbColuna.Items.Count > 1 Then cbColuna.SelectedIndex = 1 Else cbColuna.SelectedIndex = cbColuna.Items.Count - 1
        Listar()
        txtFiltro.Select()
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        If e.KeyCode = Keys.Escape Then
            Close()
        ElseIf e.KeyCode = Keys.Enter AndAlso dgvLista.Focused Then
            ' Enter picks a row only while the grid has focus. In the filter box it reaches the
            ' accept button and searches instead.
            e.SuppressKeyPress = True
            Selecionar()
        End If
    End Sub

    ''' <summary>
    ''' Fills the grid; the filter text goes to the server as a parameter.
    ''' </summary>
    Public Sub Listar()
        Dim sql As String = "SELECT " & String.Join(", ", p7ColunasLista) & " FROM " & p3Tabela
        Dim criterios As New List(Of String)
        ' The optional criterion is put in parentheses so that an OR inside it cannot escape the
        ' AND with the user's filter.
        If p4CriterioOpcional <> "" Then criterios.Add("(" & p4CriterioOpcional & ")")
        Dim cmd As New ADODB.Command With {.ActiveConnection = classMySQL.dbConnection}
        If txtFiltro.Text.Trim <> "" AndAlso cbColuna.SelectedIndex >= 0 Then
            ' Casting to CHAR lets numbers and dates be searched as text. The typed text is
            ' wrapped in % and bound to the ?, so "12" matches 12, 112 or 1203.
            criterios.Add("CAST(" & p8ColunasFiltro(cbColuna.SelectedIndex) & " AS CHAR) LIKE ?")
            cmd.Parameters.Append(cmd.CreateParameter("filtro", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, "%" & txtFiltro.Text.Trim & "%"))
        End If
        ' Clauses are appended in the order SQL requires: WHERE, then GROUP BY, then ORDER BY.
        If criterios.Count > 0 Then sql &= " WHERE " & String.Join(" AND ", criterios)
        If p10GroupBy <> "" Then sql &= " GROUP BY " & p10GroupBy
        If p5OrdemListagem <> "" Then sql &= " ORDER BY " & p5OrdemListagem
        cmd.CommandText = sql
        Try
            dgvLista.DataSource = cmd.Execute().ToDataTable()
        Catch ex As Exception
            MsgBox("Erro ao pesquisar:" & vbCrLf & ex.Message, MsgBoxStyle.Critical, classPrincipal.strTituloMensagem)
            ' On failure the grid keeps the rows of the last search that worked.
            Exit Sub
        End Try
        For i As Integer = 0 To dgvLista.Columns.Count - 1
            ' Grid columns follow p7 order, so shifting by the hidden count lines grid column i up
            ' with p6 row i minus that count.
            Dim indice As Integer = i - ColunasOcultas
            Dim coluna = dgvLista.Columns(i)
            coluna.Visible = indice >= 0 AndAlso indice < p6Colunas.GetLength(0)
            If Not coluna.Visible Then Continue For
            coluna.HeaderText = p6Colunas(indice, 0)
            coluna.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Select Case p6Colunas(indice, 1)
                Case "D" : coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Case "C" : coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Case Else : coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Hands the current row's id (its first column) to the form that opened the search.
    ''' </summary>
    Public Sub Selecionar()
        If dgvLista.CurrentRow Is Nothing Then Exit Sub
        ' The method is found by name at run time, so it must stay public on the origin form and
        ' accept the first column's value. That column is read even when it is hidden.
        CallByName(p1FormOrigem, p2MetodoOrigem, CallType.Method, dgvLista.CurrentRow.Cells(0).Value)
        ' Without p9RetornarResultado the window stays open, so several rows can be handed back
        ' one after another.
        If p9RetornarResultado Then Close()
    End Sub

End Class
