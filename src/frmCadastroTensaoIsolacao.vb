' A Windows Forms screen for adding, editing, deleting and looking up rows of the
' `ramal_tensao_isolacao` table, each holding a description, an active flag and the user and time
' of the last change. txtCodigoControle holds the id of the loaded record and is the shared state:
' saving reads it to choose INSERT or UPDATE, deleting requires it, and Limpar clears it. Records
' are loaded only through LocalizarTensaoIsolacao, reached by pressing Enter in the code box or
' passed by name to PesquisarTensaoIsolacaoRamal.
Imports Modulos

Public Class frmCadastroTensaoIsolacao

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Limpar(True)
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite a descrição da tensão de isolação!", MsgBoxStyle.Exclamation)
            txtDescricao.Select()
            Exit Sub
        End If

        Dim lSQL As String = ""

        ' An empty control code means no record is loaded, so the statement creates a row; MySQL
        ' accepts the SET form for both INSERT and UPDATE, so the shared column list below serves
        ' both.
        If txtCodigoControle.Text = "" Then
            lSQL = "INSERT INTO `ramal_tensao_isolacao` SET "
        Else
            lSQL = "UPDATE `ramal_tensao_isolacao` SET "
        End If

        ' Backslashes and single quotes are doubled so the description stays inside its quoted
        ' literal, e.g. a\b'c is sent as a\\b''c.
        lSQL &= "`descricao` = '" & txtDescricao.Text.Replace("\", "\\").Replace("'", "''") & "', "
        ' Concatenating a Boolean yields True or False, which MySQL reads as its boolean keywords.
        lSQL &= "`ativo` = " & chkAtivo.Checked & ", "
        lSQL &= "`id_usuario` = " & classPrincipal.usuario.id & ", "
        lSQL &= "`data_hora_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "

        ' The WHERE clause is added only when updating; each fragment ends in a space so clauses
        ' don't run together.
        If txtCodigoControle.Text <> "" Then lSQL &= "WHERE `id` = " & txtCodigoControle.Text & " "

        If classMySQL.Executar(lSQL, True, True, 0) Then
            ' After an insert the new id is fetched and padded to five digits, e.g. 42 becomes
            ' 00042, which switches the form to update mode for later saves.
            If txtCodigoControle.Text = "" Then txtCodigoControle.Text = Format(classPrincipal.GetLastInsertID("ramal_tensao_isolacao"), "00000")
            txtCodigo.Text = txtCodigoControle.Text
            ' Uses the same wording and formats as the label built from the stored timestamp in
            ' LocalizarTensaoIsolacao.
            lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", às " & Format(Now, "HH:mm") & "hs"
            MsgBox("Tensão de isolação gravada com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Ocorreu um erro ao gravar a tensão de isolação!", MsgBoxStyle.Critical)
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        ' With no record loaded there is nothing to delete.
        If txtCodigoControle.Text = "" Then Exit Sub

        If MsgBox("Tem certeza de que deseja excluir a tensão de isolação selecionada?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            Dim lSQL As String = ""
            lSQL = "DELETE "
            lSQL &= "FROM `ramal_tensao_isolacao` "
            lSQL &= "WHERE `id` = " & txtCodigoControle.Text & " "

            If classMySQL.Executar(lSQL, True, True, 0) Then
                ' Limpar(False) leaves focus in the code box, ready to load another record.
                Limpar(False)
                MsgBox("Tensão de isolação excluída com sucesso!", MsgBoxStyle.Information)
            Else
                MsgBox("Ocorreu um erro ao excluir a tensão de isolação!", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' Passes this form and the name of its public loader method.
        PesquisarTensaoIsolacaoRamal(Me, "LocalizarTensaoIsolacao", "")
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroTensaoIsolacao_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Expects the form to have been shown with an Owner.
        Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmCadastroTensaoIsolacao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'botoes
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    ' SuppressKeyPress keeps the key from reaching the focused control, so Ctrl+S
                    ' doesn't type into a text box.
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

    Private Sub frmCadastroTensaoIsolacao_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The delete button is shown only when the logged-in user's login is exactly admin.
        btExcluir.Visible = classPrincipal.usuario.login = "admin"
    End Sub

    ''' <summary>
    ''' Resets the form to the new-record state, with Ativo checked by default; the flag picks the
    ''' focus: the description for a fresh entry, the code box otherwise.
    ''' </summary>
    Private Sub Limpar(ByVal pNovoRegistro As Boolean)
        txtCodigoControle.Clear()
        txtCodigo.Clear()
        chkAtivo.Checked = True
        txtDescricao.Clear()
        lbAlteracao.Text = ""
        If pNovoRegistro Then
            txtDescricao.Select()
        Else
            txtCodigo.Select()
        End If
    End Sub

    Public Sub LocalizarTensaoIsolacao(ByVal pIdTensaoIsolacao As Integer)
        Dim lSQL As String = ""
        Dim rs As New ADODB.Recordset
        ' Clearing first means an id with no matching row leaves the form empty and in insert
        ' mode.
        Limpar(False)

        lSQL = "SELECT `descricao`, `ativo`, `data_hora_usuario` "
        lSQL &= "FROM `ramal_tensao_isolacao` "
        lSQL &= "WHERE `id` = " & pIdTensaoIsolacao & " "

        If classMySQL.Consultar(lSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                txtCodigoControle.Text = Format(pIdTensaoIsolacao, "00000")
                txtCodigo.Text = txtCodigoControle.Text
                txtDescricao.Text = rs.Fields("descricao").Value.ToString
                ' The stored value is assigned straight to Checked through VB's implicit
                ' conversion.
                chkAtivo.Checked = rs.Fields("ativo").Value
                ' A NULL timestamp leaves the label blank as set by Limpar.
                If Not IsDBNull(rs.Fields("data_hora_usuario").Value) Then
                    lbAlteracao.Text = "Última alteração: " & Format(rs.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(rs.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
                End If
            End If
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCodigo.Text <> "" Then
                e.SuppressKeyPress = True
                ' The typed code is converted with CInt and loaded; an empty box is ignored.
                LocalizarTensaoIsolacao(CInt(txtCodigo.Text))
            End If
        End If

        ' F3 opens the same search as the search button.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarTensaoIsolacaoRamal(Me, "LocalizarTensaoIsolacao", "")
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        ' Selecting everything on focus lets typing replace the whole description.
        txtDescricao.SelectAll()
    End Sub

End Class
