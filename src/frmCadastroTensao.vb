' Edits voltage-level records in the `tensao` table of the database whose name is passed to the
' constructor. Save and delete build SQL text and run it through Executar. Loading a record runs a
' SELECT through Consultar and fills the controls. txtCodigoControle holds the id of the loaded
' record, and whether it is empty decides INSERT or UPDATE; Limpar empties it to start over.
' Changes to the minimum, maximum or unit rebuild the description through MontaDescricao, and
' Ctrl+N/S/E/L and Escape trigger the buttons.
Imports ADODB
Imports System.Windows.Forms
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports Medicao.UI.modPesquisa

Public Class frmCadastroTensao

#Region "Declaração de variáveis"

    '=======================================================================
    '== DECLARAÇÃO DE VARIÁVEIS PRIVADAS
    '=======================================================================
    Private bd_medicao As String

#End Region

#Region "Construtor"

    '----------------------------------------------------------------------------------------
    'Name: Sub New
    'Purpose: Construtor da classe
    'ParamArray: pStrBD_Medicao As String
    '----------------------------------------------------------------------------------------
    Sub New(ByVal pStrBD_Medicao As String)

        ' Esta chamada é exigida pelo Windows Form Designer.
        InitializeComponent()

        ' Adicione qualquer inicialização após a chamada a InitializeComponent().
        bd_medicao = pStrBD_Medicao

    End Sub

#End Region

#Region "Eventos dos controles"

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click

        ' Clearing with True empties the id as well, so the next save inserts a new row; focus
        ' goes to the minimum voltage.
        Limpar(True)

    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click

        Dim sSQL As String
        Dim lngAffectedRows As Integer

        ' The checks run in order: minimum, maximum, minimum not above maximum, then unit. Each
        ' failure focuses the control at fault and leaves before any SQL is built.
        If (txtTensaoMinima.Text = "") Then
            MsgBox("Por favor, digite a tensão mínima!", vbExclamation)
            txtTensaoMinima.Select()
            Exit Sub

        End If

        If (txtTensaoMaxima.Text = "") Then
            MsgBox("Por favor, digite a tensão máxima!", vbExclamation)
            txtTensaoMaxima.Select()
            Exit Sub

        End If

        ' The comparison is numeric, not textual: minimum "10" and maximum "9" compare as 10 > 9
        ' and are rejected, although the strings "10" < "9".
        If (Convert.ToDouble(txtTensaoMinima.Text) > Convert.ToDouble(txtTensaoMaxima.Text)) Then
            MsgBox("A tensão mínima não pode ser maior do que a tensão máxima!", vbExclamation)
            txtTensaoMinima.Select()
            Exit Sub

        End If

        If (cbUnidade.SelectedIndex = -1) Then
            MsgBox("Por favor, selecione a unidade de medida!", vbExclamation)
            cbUnidade.Select()
            Exit Sub

        End If

        'Montando instrução SQL
        sSQL = ""
        ' Both statements use the same SET column list, so a single builder serves insert and
        ' update; only the update gets a WHERE clause.
        If (txtCodigoControle.Text = "") Then
            sSQL = "INSERT INTO " & bd_medicao & ".`tensao` SET "
        Else
            sSQL = "UPDATE " & bd_medicao & ".`tensao` SET "
        End If
        ' Backslashes are doubled before quotes are doubled, so the description stays one MySQL
        ' string literal; e.g. O'Neil becomes O''Neil.
        sSQL = sSQL & "`descricao` = '" & Replace(Replace(txtDescricao.Text, "\", "\\"), "'", "''") & "', "
        sSQL = sSQL & "`tensao_minima` = " & SetDoubleMySql(txtTensaoMinima.Text) & ", "
        sSQL = sSQL & "`tensao_maxima` = " & SetDoubleMySql(txtTensaoMaxima.Text) & ", "
        sSQL = sSQL & "`unidade` = '" & cbUnidade.SelectedItem.ToString & "', "
        ' Concatenating the Boolean yields the text True or False, which MySQL reads as boolean
        ' literals.
        sSQL = sSQL & "`ativo` = " & chkAtivo.Checked & ", "
        sSQL = sSQL & "`id_usuario` = " & usuario.id & ", "
        ' The timestamp uses the yyyy-MM-dd HH:mm:ss layout that MySQL accepts for a DATETIME
        ' literal.
        sSQL = sSQL & "`data_hora_usuario` = '" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "' "
        If (txtCodigoControle.Text <> "") Then
            sSQL = sSQL & "WHERE `id` = " & txtCodigoControle.Text & " "
        End If

        ' After a successful insert the new id is fetched and padded to five digits, e.g. 42
        ' becomes "00042". Storing it in txtCodigoControle makes every later save of this form
        ' update that same row.
        If Executar(sSQL, True, True, lngAffectedRows) Then
            If (txtCodigoControle.Text = "") Then
                'Setando valor do controle
                txtCodigoControle.Text = Format(GetLastInsertID("tensao"), "00000")
            End If
            txtCodigo.Text = txtCodigoControle.Text
            ' The label shows the local time of this save, in the same layout LocalizarTensao uses
            ' for the stored timestamp.
            lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", às " & Format(Now, "HH:mm") & "hs"
            MsgBox("Nível de tensão gravado com sucesso!", vbInformation)
        Else
            MsgBox("Ocorreu um erro ao gravar o nível de tensão!", vbExclamation)
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click

        Dim sSQL As String
        Dim lngAffectedRows As Integer

        ' Only a loaded record can be deleted, and only after the user answers Yes.
        If (txtCodigoControle.Text = "") Then Exit Sub
        If (MsgBox("Tem certeza de que deseja excluir o nível de tensão selecionado?", vbQuestion + vbYesNo) <> MsgBoxResult.Yes) Then Exit Sub

        'Montando instrução SQL
        sSQL = ""
        sSQL = "DELETE "
        sSQL = sSQL & "FROM " & bd_medicao & ".`tensao` "
        sSQL = sSQL & "WHERE `id` = " & txtCodigoControle.Text & " "

        If Executar(sSQL, True, True, lngAffectedRows) Then
            ' Clearing with False drops the id, so a later save cannot target the deleted row;
            ' focus returns to the code field.
            Limpar(False)
            MsgBox("Nível de tensão excluído com sucesso!", vbInformation)
        Else
            MsgBox("Ocorreu um erro ao excluir o nível de tensão selecionado!", vbCritical)
        End If

    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click

        ' The search receives this form and the name of LocalizarTensao, the public method that
        ' loads a record by id.
        PesquisarTensao(Me, "LocalizarTensao", bd_medicao, "")

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click

        Me.Close()

    End Sub

    Private Sub cbUnidade_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUnidade.SelectedIndexChanged

        MontaDescricao()

    End Sub

    Private Sub frmCadastroTensao_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Brings the owning form back to the front before this form is disposed.
        Me.Owner.BringToFront()
        Me.Dispose()

    End Sub

    Private Sub frmCadastroTensao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' With Ctrl held, N, S, E and L act as New, Save, Delete and Search. Suppressing the key
        ' press keeps the letter out of the focused text box.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()
                Case Keys.S
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()
                Case Keys.E
                    e.SuppressKeyPress = True
                    btExcluir.PerformClick()
                Case Keys.L
                    e.SuppressKeyPress = True
                    btPesquisar.PerformClick()
            End Select

        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select

        End If

    End Sub

    ''' <summary>
    ''' The delete button is shown only to the user whose login is "admin". A list holding a single
    ''' unit has that unit preselected.
    ''' </summary>
    Private Sub frmCadastroTensao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Setando restrições
        btExcluir.Visible = (usuario.login = "admin")
        If (cbUnidade.Items.Count = 1) Then cbUnidade.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Empties the id, code, description and voltage fields. chkAtivo and lbAlteracao keep their
    ''' values. pNovoRegistro chooses where focus goes: the minimum voltage for a new entry, or the
    ''' code field otherwise.
    ''' </summary>
    Private Sub Limpar(ByVal pNovoRegistro As Boolean)

        'Limpando controles
        txtCodigoControle.Clear()
        txtCodigo.Clear()
        txtDescricao.Clear()
        txtTensaoMinima.Clear()
        txtTensaoMaxima.Clear()
        ' A single unit stays selected. Otherwise no unit is selected, so the save check makes the
        ' user choose one.
        If (cbUnidade.Items.Count = 1) Then
            cbUnidade.SelectedIndex = 0
        Else
            cbUnidade.SelectedIndex = -1
        End If

        'Setando foco
        If (pNovoRegistro) Then
            txtTensaoMinima.Select()
        Else
            txtCodigo.Select()
        End If


    End Sub

    ''' <summary>
    ''' Clears the form first, so an id with no matching row leaves it empty; fields are filled only
    ''' when the query returns a row.
    ''' </summary>
    Public Sub LocalizarTensao(ByVal pIdTensao As Integer)

        Dim sSQL As String = ""
        Dim rsLocalizar As New Recordset

        'Limpando formulário
        Limpar(False)

        'Preparando instrução SQL
        sSQL = "SELECT `descricao`, `tensao_minima`, `tensao_maxima`, `unidade`, `ativo`, `id_usuario`, `data_hora_usuario` "
        sSQL = sSQL & "FROM " & bd_medicao & ".`tensao` "
        sSQL = sSQL & "WHERE `id` = " & pIdTensao & " "

        If Consultar(sSQL, rsLocalizar, True, True) Then
            If (rsLocalizar.RecordCount > 0) Then

                'Carregando dados do nível de tensão
                txtCodigoControle.Text = Format(pIdTensao, "00000")
                txtCodigo.Text = txtCodigoControle.Text
                txtDescricao.Text = rsLocalizar.Fields("descricao").Value.ToString()
                txtTensaoMinima.Text = rsLocalizar.Fields("tensao_minima").Value & ""
                txtTensaoMaxima.Text = rsLocalizar.Fields("tensao_maxima").Value & ""
                ' FindStringExact returns -1 when the stored unit is not in the list, which leaves
                ' no unit selected.
                cbUnidade.SelectedIndex = cbUnidade.FindStringExact(rsLocalizar.Fields("unidade").Value.ToString())
                chkAtivo.Checked = CType(rsLocalizar.Fields("ativo").Value, Boolean)
                ' The last-change label is updated only when the row has a timestamp. Otherwise it
                ' keeps the value it already had, because Limpar does not reset it.
                If Not (IsDBNull(rsLocalizar.Fields("data_hora_usuario").Value)) Then
                    lbAlteracao.Text = "Última alteração: " & Format(rsLocalizar.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(rsLocalizar.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
                End If

            End If

        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    ''' <summary>
    ''' Runs only when both voltages and a unit are set, and then overwrites any typed description.
    ''' Minimum 220, maximum 220 and unit V give "220V"; minimum 127, maximum 220 and unit V give
    ''' "127/220V".
    ''' </summary>
    Private Sub MontaDescricao()

        If (txtTensaoMinima.Text <> "") And (txtTensaoMaxima.Text <> "") And (cbUnidade.SelectedIndex >= 0) Then
            If (txtTensaoMinima.Text = txtTensaoMaxima.Text) Then
                txtDescricao.Text = txtTensaoMinima.Text & cbUnidade.Text
            Else
                txtDescricao.Text = txtTensaoMinima.Text & "/" & txtTensaoMaxima.Text & cbUnidade.Text
            End If
        End If

    End Sub

#End Region

#Region "txtCodigo"

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus

        txtCodigo.SelectAll()

    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown

        ' Enter on a non-empty code loads that record; the key press is suppressed so nothing is
        ' typed into the box.
        If e.KeyCode = Keys.Enter Then
            If (txtCodigo.Text <> "") Then
                e.SuppressKeyPress = True
                LocalizarTensao(CInt(txtCodigo.Text))
            End If
        End If
        ' F3 opens the same search as the search button.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarTensao(Me, "LocalizarTensao", bd_medicao, "")
        End If

    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress

        SomenteInteger(e.KeyChar, txtCodigo, False)

    End Sub

#End Region

#Region "txtTensaoMinima"

    Private Sub txtTensaoMinima_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTensaoMinima.GotFocus

        txtTensaoMinima.SelectAll()

    End Sub

    Private Sub txtTensaoMinima_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTensaoMinima.KeyPress

        SomenteDouble(e.KeyChar, txtTensaoMinima, False)

    End Sub

    Private Sub txtTensaoMinima_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTensaoMinima.LostFocus

        If (txtTensaoMinima.Text.Length > 0) Then
            ' Reformats the value with at most two decimals and no leading zeros, e.g. 0220
            ' becomes 220, so the description is built from the normalized text.
            txtTensaoMinima.Text = Format(Convert.ToDouble(txtTensaoMinima.Text), "####0.##")
        End If
        MontaDescricao()

    End Sub

    Private Sub txtTensaoMinima_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTensaoMinima.TextChanged

        ' Rebuilds the description on every edit, including the reformatting done when the field
        ' loses focus.
        MontaDescricao()

    End Sub

#End Region

#Region "txtTensaoMaxima"

    Private Sub txtTensaoMaxima_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTensaoMaxima.GotFocus

        txtTensaoMaxima.SelectAll()

    End Sub

    Private Sub txtTensaoMaxima_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTensaoMaxima.KeyPress

        SomenteDouble(e.KeyChar, txtTensaoMaxima, False)

    End Sub

    Private Sub txtTensaoMaxima_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTensaoMaxima.LostFocus

        If (txtTensaoMaxima.Text.Length > 0) Then
            ' Applies the same normalization as the minimum field before the description is
            ' rebuilt.
            txtTensaoMaxima.Text = Format(Convert.ToDouble(txtTensaoMaxima.Text), "####0.##")
        End If
        MontaDescricao()

    End Sub

    Private Sub txtTensaoMaxima_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTensaoMaxima.TextChanged

        MontaDescricao()

    End Sub

#End Region

#Region "txtDescricao"

    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus

        txtDescricao.SelectAll()

    End Sub

#End Region

End Class
