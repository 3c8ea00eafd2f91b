' Creates, loads and updates rows of the tipo_posto table (description, abbreviation, active
' flag). Entering a code and pressing Enter calls Localizar, which clears the fields and fills
' them from the matching row; a successful load also copies the formatted code into
' txtCodigoControle. Salvar reads that control to choose between an insert and an update keyed on
' it, so clearing the form makes the next save an insert. Keyboard shortcuts on the form and on
' the code box lead to the same clear, search and save actions.
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports ADODB

Public Class frmCadastroTipoPostoTransf

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        LimparForm(Me)
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        ' Enter looks up only when the box has text; F3 opens the search just as the search button
        ' does.
        If e.KeyCode = Keys.Enter And txtCodigo.Text.Length > 0 Then
            Localizar(txtCodigo.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisar.PerformClick()
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Overloads Sub Localizar(ByVal id As Double)

        Dim sql As String = "select `descricao`,`sigla`,`ativo` from `tipo_posto` where `id`=" & id
        Dim rs As New Recordset

        ' Fields are cleared before querying, so an unknown id leaves them blank, including
        ' txtCodigoControle, and the next save inserts.
        txtCodigo.Text = ""
        txtDescricao.Text = ""
        txtSigla.Text = ""
        txtCodigoControle.Text = ""

        If Consultar(sql, rs, True, True) Then
            If rs.RecordCount > 0 Then
                ' Pads the id to five digits, so 42 becomes "00042".
                txtCodigo.Text = Format(id, "00000")
                txtCodigoControle.Text = txtCodigo.Text
                txtDescricao.Text = UCase(rs.Fields("descricao").Value & "")
                txtSigla.Text = rs.Fields("sigla").Value & ""
                chkAtivo.Checked = rs.Fields("ativo").Value
            End If
        End If

    End Sub

    Private Function EscaparSql(ByVal texto As String) As String
        ' Backslashes are doubled and single quotes doubled, so "a'b\c" becomes "a''b\\c" inside
        ' the quoted SQL literal.
        Return Replace(Replace(texto, "\", "\\"), "'", "''")
    End Function

    Private Sub Salvar()

        Dim erros, sql As String
        Dim campos(1) As Control

        campos(0) = txtDescricao
        campos(1) = txtSigla

        ' A non-empty message from TestarCampos stops the save before any SQL is built.
        erros = TestarCampos(campos)

        If erros.Length > 0 Then
            MsgBox(erros, MsgBoxStyle.Exclamation, "Informação requerida")
            Exit Sub
        End If

        ' Both statements use the MySQL INSERT ... SET form, so one column list serves insert and
        ' update, and only the WHERE clause differs.
        sql = "insert into tipo_posto set "
        If txtCodigoControle.Text.Length > 0 Then
            sql = "update tipo_posto set "
        End If

        sql = sql & "descricao='" & EscaparSql(txtDescricao.Text) & "',"
        sql = sql & "sigla='" & EscaparSql(txtSigla.Text) & "',"
        sql = sql & "id_usuario=" & usuario.id & ","
        sql = sql & "data_hora_usuario='" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "',"

        If chkAtivo.Checked Then
            sql = sql & "ativo=1 "
        Else
            sql = sql & "ativo=0 "
        End If

        If txtCodigoControle.Text.Length > 0 Then
            sql = sql & "where id=" & txtCodigoControle.Text
        End If

        Modulos.classMySQL.Executar(sql, True, True, 0)
        MsgBox("Salvo com sucesso.", MsgBoxStyle.Information, "Rotina concluída")
        ' Clearing empties txtCodigoControle, so saving again without reloading inserts a new row.
        LimparForm(Me)

    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        PesquisarPostoTransformador(Me, "Localizar", "")
    End Sub

    Private Sub frmCadastroTipoPostoTransf_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.N Then
            LimparForm(Me)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            btPesquisar.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.S Then
            Salvar()
        End If
    End Sub
End Class
