Imports ADODB
Imports Modulos
Imports Modulos.classPrincipal

''' <summary>
''' Form for creating, editing and deleting one row of the potencia table. txtCodigoControle holds
''' the id of the loaded record, and whether it is empty decides between INSERT and UPDATE.
''' </summary>
Public Class frmCadastroPotencia

    ''' <summary>
    ''' Schema name placed before every table reference in the SQL this form builds. It is set once,
    ''' in the constructor.
    ''' </summary>
    Dim bd_medicao As String

    ''' <summary>
    ''' The caller must pass the schema name. It is stored after InitializeComponent so every later
    ''' event handler can use it.
    ''' </summary>
    Public Sub New(ByVal pStrBD_Medicao As String)

        ' Esta chamada é exigida pelo Windows Form Designer.
        InitializeComponent()

        ' Adicione quaisquer inicializações depois da chamada InitializeComponent().

        bd_medicao = pStrBD_Medicao

    End Sub

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        ' Passing True sends focus to the minimum field, ready for typing a new record.
        Limpar(True)
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click

        ' Checks run in order and stop at the first failure, focusing the control at fault, so
        ' nothing is written until all of them pass.
        If txtPotenciaMinima.Text = "" Then
            MsgBox("Por favor, digite a potência mínima!", MsgBoxStyle.Exclamation)
            txtPotenciaMinima.Select()
            Exit Sub
        End If

        If txtPotenciaMaxima.Text = "" Then
            MsgBox("Por favor, digite a potência máxima!", MsgBoxStyle.Exclamation)
            txtPotenciaMaxima.Select()
            Exit Sub
        End If

        If Convert.ToDouble(txtPotenciaMinima.Text) > Convert.ToDouble(txtPotenciaMaxima.Text) Then
            MsgBox("A potência mínima não pode ser maior do que a potência máxima!", MsgBoxStyle.Exclamation)
            txtPotenciaMinima.Select()
            Exit Sub
        End If

        If cbUnidade.SelectedIndex = -1 Then
            MsgBox("Por favor, selecione a unidade de medida!", MsgBoxStyle.Exclamation)
            cbUnidade.Select()
            Exit Sub
        End If

        'Monta SQL
        Dim SQL As String = ""
        ' An empty hidden id means the record was never saved, so an INSERT is built; otherwise an
        ' UPDATE of that id. MySQL accepts the SET form for INSERT too, so both branches share the
        ' column list that follows.
        If txtCodigoControle.Text = "" Then
            SQL = "INSERT INTO " & bd_medicao & ".`potencia` SET "
        Else
            SQL = "UPDATE " & bd_medicao & ".`potencia` SET "
        End If

        'Informacoes gerais
        SQL = SQL & "`descricao` = '" & Replace(Replace(txtDescricao.Text, "\", "\\"), "'", "''") & "', "
        SQL = SQL & "`potencia_minima` = " & SetDoubleMySql(txtPotenciaMinima.Text) & ", "
        SQL = SQL & "`potencia_maxima` = " & SetDoubleMySql(txtPotenciaMaxima.Text) & ", "
        ' Backslashes are doubled before single quotes are doubled, the same escaping used for the
        ' description.
        SQL = SQL & "`unidade` = '" & Replace(Replace(cbUnidade.SelectedItem.ToString, "\", "\\"), "'", "''") & "', "
        ' The Boolean is concatenated as its text True or False, which MySQL reads as the keywords
        ' for 1 and 0.
        SQL = SQL & "`ativo` = " & chkAtivo.Checked & ", "

        'Informações de auditoria
        SQL = SQL & "`id_usuario` = " & usuario.id & ", "
        ' The timestamp uses a fixed year-month-day pattern, so MySQL can parse it whatever the
        ' local date format is.
        SQL = SQL & "`data_hora_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "

        'Acrescenta condição se for atualização
        If txtCodigoControle.Text <> "" Then
            ' The WHERE clause is added only for updates. The id text is zero-padded, and MySQL
            ' reads "00042" as the number 42.
            SQL = SQL & "WHERE `id` = " & txtCodigoControle.Text & " "
        End If

        ' The code fields and the label change only when Executar returns True.
        If classMySQL.Executar(SQL, True, True, 0) Then
            ' After an insert, the new id from GetLastInsertID is padded to five digits, so 7
            ' becomes "00007". Filling the hidden id makes the next save an UPDATE of the same
            ' row.
            If txtCodigoControle.Text = "" Then txtCodigoControle.Text = Format(GetLastInsertID("potencia"), "00000")
            txtCodigo.Text = txtCodigoControle.Text

            ' The label shows the local time of this save, not a value read back from the table.
            lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", às " & Format(Now, "HH:mm") & "hs"

            MsgBox("Potência gravada com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Ocorreu um erro ao gravar a potência", MsgBoxStyle.Exclamation)
        End If

        ' Focus returns to the code box whether or not the save succeeded.
        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click

        ' There is nothing to delete until a record has been loaded or saved.
        If txtCodigoControle.Text = "" Then Exit Sub
        ' Only an explicit Yes continues; any other answer leaves the row in place.
        If MsgBox("Tem certeza de que deseja excluir a potência selecionada?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        Dim SQL As String = ""

        SQL = "DELETE "
        SQL = SQL & "FROM " & bd_medicao & ".`potencia` "
        SQL = SQL & "WHERE `id` = " & txtCodigoControle.Text & " "

        ' On success the form is cleared with focus on the code box, ready for the next lookup.
        If classMySQL.Executar(SQL, True, True, 0) Then
            Limpar(False)
            MsgBox("Potência excluída com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Ocorreu um erro ao excluir a potência!", MsgBoxStyle.Critical)
        End If

    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' The second argument is the name of the public LocalizarPotencia method below, given as
        ' text.
        PesquisarPotencia(Me, "LocalizarPotencia", bd_medicao, "")
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Changing the unit rebuilds the description, just as edits to the two power fields do.
    ''' </summary>
    Private Sub cbUnidade_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUnidade.SelectedIndexChanged
        MontaDescricao()
    End Sub

    Private Sub frmCadastroPotencia_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form must have been shown with an owner. The owner is brought forward before this
        ' form releases its resources.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmCadastroPotencia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+L go through the buttons, so the same checks and
        ' confirmations apply. PerformClick fires only when the button can be selected, so Ctrl+E
        ' does nothing while btExcluir is hidden.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    ' SuppressKeyPress keeps the shortcut from also reaching the focused control
                    ' as a typed character.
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

    Private Sub frmCadastroPotencia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The delete button is shown only when the login is exactly "admin".
        btExcluir.Visible = (usuario.login = "admin")

        ' With exactly one unit there is nothing to choose, so it is preselected; Limpar repeats
        ' this rule.
        If cbUnidade.Items.Count = 1 Then
            cbUnidade.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Resets every field to the state of a new record; the parameter only chooses where focus
    ''' goes. Clearing the power boxes and resetting the unit raise events that call MontaDescricao,
    ''' which leaves the cleared description alone because a power is empty.
    ''' </summary>
    Private Sub Limpar(ByVal pNovoRegistro As Boolean)
        txtCodigoControle.Clear()
        txtCodigo.Clear()
        ' New records start as active.
        chkAtivo.Checked = True
        txtDescricao.Clear()
        txtPotenciaMinima.Clear()
        txtPotenciaMaxima.Clear()

        If cbUnidade.Items.Count = 1 Then
            cbUnidade.SelectedIndex = 0
        Else
            cbUnidade.SelectedIndex = -1
        End If
        lbAlteracao.Text = ""

        If pNovoRegistro Then
            txtPotenciaMinima.Select()
        Else
            txtCodigo.Select()
        End If
    End Sub

    ''' <summary>
    ''' Loads the record with the given id. The form is cleared first, so an id that is not found,
    ''' or a failed query, leaves an empty form instead of the previous record.
    ''' </summary>
    Public Sub LocalizarPotencia(ByVal pIdPotencia As Integer)

        Dim SQL As String = ""
        Dim rst As New Recordset

        Call Limpar(False)

        SQL = "SELECT `descricao`, `potencia_minima`, `potencia_maxima`, `unidade`, `ativo`, `id_usuario`, `data_hora_usuario` "
        SQL = SQL & "FROM " & bd_medicao & ".`potencia` "
        SQL = SQL & "WHERE `id` = " & pIdPotencia & " "

        If classMySQL.Consultar(SQL, rst, True, True) Then
            If rst.RecordCount > 0 Then
                ' The id is shown padded to five digits, so 42 becomes "00042". The filled hidden
                ' id turns the next save into an UPDATE.
                txtCodigoControle.Text = Format(pIdPotencia, "00000")
                txtCodigo.Text = txtCodigoControle.Text
                txtDescricao.Text = rst.Fields("descricao").Value.ToString
                txtPotenciaMinima.Text = rst.Fields("potencia_minima").Value
                ' These assignments raise TextChanged, and the unit selection below raises
                ' SelectedIndexChanged. So once both powers and a unit are set, MontaDescricao
                ' replaces the description read just above with a rebuilt one.
                txtPotenciaMaxima.Text = rst.Fields("potencia_maxima").Value
                ' FindStringExact returns -1 when the stored unit is not in the list, leaving no
                ' unit selected.
                cbUnidade.SelectedIndex = cbUnidade.FindStringExact(rst.Fields("unidade").Value.ToString)
                chkAtivo.Checked = rst.Fields("ativo").Value

                ' A NULL timestamp leaves the label empty, as Limpar set it.
                If Not IsDBNull(rst.Fields("data_hora_usuario").Value) Then
                    lbAlteracao.Text = "Última alteração: " & Format(rst.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(rst.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
                End If
            End If
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' Builds the description only when both powers and a unit are present; otherwise the text is
    ''' left untouched. With a unit such as W, 10 and 20 give "10/20W", while equal values 10 and 10
    ''' give "10W". The equality test compares text, which the LostFocus formatting normalises.
    ''' </summary>
    Private Sub MontaDescricao()
        If txtPotenciaMinima.Text <> "" And txtPotenciaMaxima.Text <> "" And cbUnidade.SelectedIndex >= 0 Then
            If txtPotenciaMinima.Text = txtPotenciaMaxima.Text Then
                txtDescricao.Text = txtPotenciaMinima.Text & cbUnidade.Text
            Else
                txtDescricao.Text = txtPotenciaMinima.Text & "/" & txtPotenciaMaxima.Text & cbUnidade.Text
            End If
        End If
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        ' Selecting all on focus lets typing replace the whole value; the power and description
        ' boxes do the same.
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCodigo.Text <> "" Then
                e.SuppressKeyPress = True
                ' The text is converted implicitly to the Integer parameter, so "00042" loads id
                ' 42.
                LocalizarPotencia(txtCodigo.Text)
            End If
        End If
        ' F3 opens the same search as the Search button.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarPotencia(Me, "LocalizarPotencia", bd_medicao, "")
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtPotenciaMinima_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPotenciaMinima.GotFocus
        txtPotenciaMinima.SelectAll()
    End Sub

    Private Sub txtPotenciaMinima_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPotenciaMinima.KeyPress
        SomenteDouble(e.KeyChar, txtPotenciaMinima, False)
    End Sub

    Private Sub txtPotenciaMinima_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPotenciaMinima.LostFocus
        ' On leaving the field, the value is rewritten with at most two decimals, so 12.345
        ' becomes 12.35 and 10.0 becomes 10. The description is then rebuilt.
        If txtPotenciaMinima.Text <> "" Then txtPotenciaMinima.Text = Format(Convert.ToDouble(txtPotenciaMinima.Text), "####0.##")
        MontaDescricao()
    End Sub

    Private Sub txtPotenciaMinima_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPotenciaMinima.TextChanged
        MontaDescricao()
    End Sub

    Private Sub txtPotenciaMaxima_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPotenciaMaxima.GotFocus
        txtPotenciaMaxima.SelectAll()
    End Sub

    Private Sub txtPotenciaMaxima_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPotenciaMaxima.KeyPress
        SomenteDouble(e.KeyChar, txtPotenciaMaxima, False)
    End Sub

    Private Sub txtPotenciaMaxima_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPotenciaMaxima.LostFocus
        ' Same rewriting and rebuild as for the minimum field.
        If txtPotenciaMaxima.Text <> "" Then txtPotenciaMaxima.Text = Format(Convert.ToDouble(txtPotenciaMaxima.Text), "####0.##")
        MontaDescricao()
    End Sub

    Private Sub txtpotenciaMaxima_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPotenciaMaxima.TextChanged
        MontaDescricao()
    End Sub

    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        txtDescricao.SelectAll()
    End Sub

End Class
