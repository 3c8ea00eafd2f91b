Imports Modulos

''' <summary>
''' Form for creating, editing and deleting rows of the `usuarios` table and the per-company
''' permission rows in `usuarios_empresas`. Whether `txtId` is empty decides if a save inserts or
''' updates.
''' </summary>
Public Class frmCadastroUsuarios

#Region "Variáveis Privadas"

    ''' <summary>
    ''' Schema name put in front of every table in this form's queries, so changing it redirects all
    ''' of this form's reads and writes.
    ''' </summary>
    Private bdConfig As String = "nss"

#End Region

#Region "Ações dos Botões"

    Private Sub botaoNovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btNovo.Click

        LimparCampos()

    End Sub

    Private Sub botaoSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSalvar.Click

        SalvarUsuario()

    End Sub

    Private Sub botaoExcluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btExcluir.Click

        ExcluirUsuario()

    End Sub

    Private Sub botaoProcurar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPesquisar.Click

        ' The string must match the name of the public method `LocalizarUsuario` below, which
        ' takes an Integer id, so both have to be kept in step.
        Call PesquisarUsuario(Me, "LocalizarUsuario", "")

    End Sub

    Private Sub botaoFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click

        Me.Close()

    End Sub

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Returns the form to new-user mode. An empty `txtId` makes the next save an insert, and login
    ''' is re-enabled because `LocalizarUsuario` locks it while editing. The company list is
    ''' rebuilt, so every checkbox starts unchecked.
    ''' </summary>
    Private Sub LimparCampos()

        Me.txtId.Clear()
        Me.txtNomeCompleto.Clear()
        Me.txtLogin.Clear()
        Me.txtSenha.Clear()
        Me.txtConfirmacaoSenha.Clear()
        Me.txtUltimoAcesso.Clear()
        ' -1 means no profile is selected, which `SalvarUsuario` rejects.
        Me.cbPerfilMenu.SelectedIndex = -1
        Me.txtLogin.Enabled = True

        Call ListarEmpresas()

        Me.txtNomeCompleto.Select()

    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first failure, focusing that field. It
    ''' then inserts or updates the user, rewrites the company permissions, logs the action and
    ''' clears the form.
    ''' </summary>
    Private Sub SalvarUsuario()

        Dim sql As String
        Dim rs As ADODB.Recordset
        Dim intResultado As Integer

        If Me.txtNomeCompleto.Text.Trim = "" Then

            MsgBox("Por favor, digite o nome do usuário!", vbExclamation)

            Me.txtNomeCompleto.Select()

            Exit Sub

        End If

        If Me.txtLogin.Text.Trim = "" Then

            MsgBox("Por favor, digite o login do usuário!", vbExclamation)

            Me.txtLogin.Select()

            Exit Sub

        End If

        If Me.txtSenha.Text.Trim = "" Then

            MsgBox("Por favor, digite a senha do usuário!", vbExclamation)

            Me.txtSenha.Select()

            Exit Sub

        End If

        If Me.txtConfirmacaoSenha.Text.Trim = "" Then

            MsgBox("Por favor, digite a confirmação de senha do usuário!", vbExclamation)

            Me.txtConfirmacaoSenha.Select()

            Exit Sub

        End If

        If Me.cbPerfilMenu.SelectedIndex = -1 Then

            MsgBox("Por favor, selecione o perfil de acesso aos menus do sistema!", vbExclamation)

            Me.cbPerfilMenu.Select()

            Exit Sub

        End If

        ' Compares the raw text, while the checks above trim it. For example, "abc " and "abc"
        ' both pass the empty checks but fail here, and both boxes are then cleared.
        If Me.txtSenha.Text <> Me.txtConfirmacaoSenha.Text Then

            MsgBox("A senha digitada é diferente da confirmação de senha." & vbCrLf & vbCrLf & _
                   "Por favor, tente novamente.", vbExclamation)

            Me.txtSenha.Clear()
            Me.txtConfirmacaoSenha.Clear()

            Me.txtSenha.Select()

            Exit Sub

        End If

        ' An empty id means the user is new. The uniqueness check on login below runs only on this
        ' branch, because when editing, the login box is disabled.
        If Len(Trim(Me.txtId.Text)) = 0 Then

            rs = New ADODB.Recordset

            sql = "SELECT * "
            sql = sql & "FROM `" & Me.bdConfig & "`.`usuarios` "
            sql = sql & "WHERE `login` = '" & classPrincipal.SetStringMySql(Me.txtLogin.Text, False) & "' "

            classMySQL.Consultar(sql, rs, True, True)

            If rs.RecordCount > 0 Then

                MsgBox("O login digitado já existe." & vbCrLf & vbCrLf & _
                       "Por favor, selecione um login diferente.", vbExclamation)

                Me.txtLogin.Select()
                Me.txtLogin.SelectAll()

                Exit Sub

            End If

            sql = "INSERT INTO `" & Me.bdConfig & "`.`usuarios` SET "
            sql = sql & "`nome` = '" & classPrincipal.SetStringMySql(Me.txtNomeCompleto.Text.Trim, False) & "', "
            sql = sql & "`login` = '" & classPrincipal.SetStringMySql(Me.txtLogin.Text, False) & "', "
            sql = sql & "`senha` = '" & classPrincipal.Crypt(Me.txtSenha.Text) & "', "
            ' Takes the first two characters of the combo text, which `ListarPerfis` builds as the
            ' id formatted "00" plus ". descricao". For example, "03. Vendas" gives 03, which
            ' MySQL reads as the number 3. The two-character prefix holds ids 0 to 99.
            sql = sql & "`perfil_menu` = " & Strings.Left(Me.cbPerfilMenu.Text, 2) & ", "
            ' New users are always created with `administrador` FALSE. The update below assigns
            ' the column to itself, so editing never changes it.
            sql = sql & "`administrador` = FALSE "

            classMySQL.Executar(sql, True, True, 0)

            ' Called after the INSERT so that the id of the row just created is used for the
            ' permission rows.
            Call GravarPermissoes(classPrincipal.GetLastInsertID(Me.bdConfig & ".`usuarios`"))

            classPrincipal.GravaRastreamento("Criou o usuário `" & Me.txtLogin.Text & "`.")

        Else

            sql = "UPDATE `" & Me.bdConfig & "`.`usuarios` SET "
            sql = sql & "`nome` = '" & classPrincipal.SetStringMySql(Me.txtNomeCompleto.Text.Trim, False) & "', "
            sql = sql & "`senha` = '" & classPrincipal.Crypt(Me.txtSenha.Text) & "', "
            sql = sql & "`perfil_menu` = " & Strings.Left(Me.cbPerfilMenu.Text, 2) & ", "
            sql = sql & "`administrador` = `administrador` "
            sql = sql & "WHERE `id` = " & Me.txtId.Text & " "

            classMySQL.Executar(sql, True, True, 0)

            ' Permissions are fully rewritten on every save, whether inserting or updating.
            Call GravarPermissoes(CInt(Me.txtId.Text))

            classPrincipal.GravaRastreamento("Alterou o cadastro do usuário `" & Me.txtLogin.Text & "`.")

        End If

        ' After a successful save, the form goes back to new-user mode.
        Call LimparCampos()

    End Sub

    ''' <summary>
    ''' Does nothing unless a user is loaded in `txtId`, and deletes only after the user answers
    ''' Yes. Only the `usuarios` row is deleted here; `usuarios_empresas` is not touched.
    ''' </summary>
    Private Sub ExcluirUsuario()

        Dim sql As String = ""

        If Len(Trim(Me.txtId.Text)) = 0 Then

            Exit Sub

        End If

        If MsgBox("Tem certeza de que deseja excluir o usuário `" & Me.txtLogin.Text & "`?", vbQuestion + vbYesNo) = vbYes Then

            sql = "DELETE FROM `" & Me.bdConfig & "`.`usuarios` "
            sql = sql & "WHERE `id` = " & Me.txtId.Text & " "

            classMySQL.Executar(sql, True, True, 0)

            classPrincipal.GravaRastreamento("Excluiu o usuário `" & Me.txtLogin.Text & "`.")

            Call LimparCampos()

        End If

    End Sub

    ''' <summary>
    ''' Public so it can be reached by name through `PesquisarUsuario`. If no row has this id, the
    ''' fields keep their current contents. On a match, it fills the fields, locks the login and
    ''' rebuilds the company list. It then checks the companies according to the stored permissions
    ''' for the current system.
    ''' </summary>
    Public Sub LocalizarUsuario(ByVal codigo As Integer)

        Dim rs As ADODB.Recordset
        Dim rsEmpresas As ADODB.Recordset
        Dim sql As String
        Dim i As Integer
        Dim intMax As Integer

        rs = New ADODB.Recordset
        rsEmpresas = New ADODB.Recordset

        sql = "SELECT * "
        sql = sql & "FROM `" & Me.bdConfig & "`.`usuarios` "
        sql = sql & "WHERE `id` = " & codigo & " "

        classMySQL.Consultar(sql, rs, True, True)

        If rs.RecordCount > 0 Then

            Me.txtId.Text = rs.Fields("id").Value
            Me.txtNomeCompleto.Text = rs.Fields("nome").Value.ToString
            Me.txtLogin.Text = rs.Fields("login").Value.ToString
            ' The stored `senha` goes through the same `Crypt` call used when saving, then fills
            ' both password boxes. A later save without retyping passes that text through `Crypt`
            ' again.
            Me.txtSenha.Text = classPrincipal.Crypt(rs.Fields("senha").Value)
            Me.txtConfirmacaoSenha.Text = classPrincipal.Crypt(rs.Fields("senha").Value)
            Me.txtUltimoAcesso.Text = rs.Fields("ultimo_acesso").Value.ToString

            If IsDBNull(rs.Fields("perfil_menu").Value) = True Then

                Me.cbPerfilMenu.SelectedIndex = -1

            Else

                ' Finds the combo item by its two-digit prefix. For example, `perfil_menu` 7
                ' becomes "07", which matches "07. ...". `FindString` returns -1 when nothing
                ' matches, which leaves no profile selected.
                Me.cbPerfilMenu.SelectedIndex = Me.cbPerfilMenu.FindString(Format(CInt(rs.Fields("perfil_menu").Value), "00"))

            End If

            Me.txtLogin.Enabled = False

            ' Must run before the loop below so that every company item exists and is unchecked.
            ' Companies with no stored row stay unchecked.
            Call ListarEmpresas()

            sql = "SELECT `empresa`, `id_permissao` "
            sql = sql & "FROM `" & Me.bdConfig & "`.`usuarios_empresas` "
            sql = sql & "WHERE `id_usuario` = " & rs.Fields("id").Value & " "
            ' `id_sistema` is looked up from the prefix plus "_", the same key `GravarPermissoes`
            ' uses when writing these rows.
            sql = sql & "AND `id_sistema` = " & GetIdSistema(classPrincipal.strPrefixoTabelas & "_") & " "
            sql = sql & "ORDER BY `empresa` "

            classMySQL.Consultar(sql, rsEmpresas, True, True)

            If rsEmpresas.RecordCount > 0 Then

                ' For each stored row, scans every list item for an exact text match. This works
                ' because `GravarPermissoes` stores the item text, which `ListarEmpresas` has
                ' already uppercased.
                While rsEmpresas.EOF = False

                    intMax = Me.lvEmpresas.Items.Count - 1

                    For i = 0 To intMax

                        If Me.lvEmpresas.Items.Item(i).Text = rsEmpresas.Fields("empresa").Value.ToString Then

                            ' The stored `id_permissao` is converted to Boolean, so any nonzero
                            ' value checks the item.
                            Me.lvEmpresas.Items.Item(i).Checked = rsEmpresas.Fields("id_permissao").Value

                        End If

                    Next

                    rsEmpresas.MoveNext()

                End While

            End If

        End If

    End Sub

    ''' <summary>
    ''' Lists every schema whose name starts with the prefix and an underscore, and shows the rest
    ''' of the name uppercased. For example, with prefix "abc", `LEFT(SCHEMA_NAME, 4) = 'abc_'`
    ''' matches "abc_loja1", and `Mid` from position 5 gives "LOJA1".
    ''' </summary>
    Private Sub ListarEmpresas()

        Dim rs As ADODB.Recordset
        Dim sql As String = ""

        rs = New ADODB.Recordset

        ' Clearing first keeps repeated calls from duplicating items and resets all checkboxes.
        Me.lvEmpresas.Items.Clear()

        sql = "SELECT `schema_name` "
        sql = sql & "FROM `information_schema`.`SCHEMATA` "
        sql = sql & "WHERE LEFT(`SCHEMA_NAME`, " & Len(classPrincipal.strPrefixoTabelas) + 1 & ") = '" & classPrincipal.strPrefixoTabelas & "_' "
        sql = sql & "ORDER BY `SCHEMA_NAME` "

        classMySQL.Consultar(sql, rs, True, True)

        If rs.RecordCount > 0 Then

            While rs.EOF = False

                Me.lvEmpresas.Items.Add(UCase(Mid(rs.Fields("schema_name").Value, Len(classPrincipal.strPrefixoTabelas) + 2)))

                rs.MoveNext()

            End While

        End If

    End Sub

    ''' <summary>
    ''' Replaces all of a user's permission rows for the current system. It deletes them, then
    ''' inserts one row per listed company, checked or not. If `GetIdSistema` returns 0, it warns
    ''' and leaves the existing rows as they are.
    ''' </summary>
    Private Sub GravarPermissoes(ByVal id_usuario As Integer)

        Dim id_sistema As Integer
        Dim sql As String = ""
        Dim i As Integer
        Dim rs As ADODB.Recordset

        rs = New ADODB.Recordset

        id_sistema = GetIdSistema(classPrincipal.strPrefixoTabelas & "_")

        If id_sistema = 0 Then

            MsgBox("Ocorreu um erro ao gravar as permissões de acesso para este usuário!" & vbCrLf & vbCrLf & _
                   "As permissões não serão alteradas.", MsgBoxStyle.Exclamation)

            Exit Sub

        End If

        sql = "DELETE "
        sql = sql & "FROM `" & Me.bdConfig & "`.`usuarios_empresas` "
        sql = sql & "WHERE `id_usuario` = " & id_usuario & " "
        sql = sql & "AND `id_sistema` = '" & id_sistema & "' "

        classMySQL.Executar(sql, True, True, 0)

        For i = 0 To Me.lvEmpresas.Items.Count - 1

            sql = "INSERT INTO `" & Me.bdConfig & "`.`usuarios_empresas` SET "
            sql = sql & "`id_usuario` = " & id_usuario & ", "
            sql = sql & "`empresa` = '" & Me.lvEmpresas.Items.Item(i).Text & "', "
            sql = sql & "`id_sistema` = '" & id_sistema & "', "
            ' The Boolean `Checked` is joined into the SQL as the text "True" or "False", which
            ' MySQL reads as the keywords TRUE and FALSE.
            sql = sql & "`id_permissao` = " & Me.lvEmpresas.Items.Item(i).Checked & " "

            classMySQL.Executar(sql, True, True, 0)

        Next

    End Sub

#End Region

#Region "Outros eventos"

    ''' <summary>
    ''' Selecting all on focus lets typing replace the whole value. The handlers below do the same
    ''' for their boxes.
    ''' </summary>
    Private Sub txtNomeCompleto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomeCompleto.GotFocus

        Me.txtNomeCompleto.SelectAll()

    End Sub

    Private Sub txtLogin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLogin.GotFocus

        Me.txtLogin.SelectAll()

    End Sub

    Private Sub txtSenha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSenha.GotFocus

        Me.txtSenha.SelectAll()

    End Sub

    Private Sub txtConfirmacaoSenha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfirmacaoSenha.GotFocus

        Me.txtConfirmacaoSenha.SelectAll()

    End Sub

    Private Sub txtUltimoAcesso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUltimoAcesso.GotFocus

        Me.txtUltimoAcesso.SelectAll()

    End Sub

    Private Sub frmCadastroUsuarios_FormClosed(ByVal sender As Object, _
                                               ByVal e As System.Windows.Forms.FormClosedEventArgs) _
                                               Handles Me.FormClosed

        ' Relies on the form being shown with an owner, which is brought back to the front when
        ' this form closes.
        Me.Owner.BringToFront()

    End Sub

    ''' <summary>
    ''' The shortcuts call `PerformClick`, so they run exactly the same handlers as the buttons.
    ''' </summary>
    Private Sub TratamentoTeclasDeAtalho(ByVal sender As Object, _
                                         ByVal e As System.Windows.Forms.KeyEventArgs) _
                                         Handles Me.KeyUp

        If e.KeyCode = Keys.Escape Then

            Me.btFechar.PerformClick()

        ElseIf e.Control And e.KeyCode = Keys.N Then

            Me.btNovo.PerformClick()

        ElseIf e.Control And e.KeyCode = Keys.S Then

            Me.btSalvar.PerformClick()

        ElseIf e.Control And e.KeyCode = Keys.E Then

            Me.btExcluir.PerformClick()

        ElseIf e.Control And e.KeyCode = Keys.L Then

            Me.btPesquisar.PerformClick()

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Profiles are loaded only here. `LimparCampos` reloads companies but not profiles, so the
    ''' combo is filled once per form.
    ''' </summary>
    Private Sub frmCadastroUsuarios_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Call Me.ListarEmpresas()
        Call Me.ListarPerfis()

    End Sub

    ''' <summary>
    ''' Each item is "NN. descricao". `SalvarUsuario` and `LocalizarUsuario` both rely on that
    ''' two-digit prefix. If `Consultar` returns False, the combo stays empty.
    ''' </summary>
    Private Sub ListarPerfis()

        Dim rs As ADODB.Recordset
        Dim sql As String = ""

        rs = New ADODB.Recordset

        sql = "SELECT * "
        sql = sql & "FROM `" & Me.bdConfig & "`.`permissao_menu` "
        sql = sql & "ORDER BY `id_permissao` "

        If classMySQL.Consultar(sql, rs, True, True) = False Then

            Exit Sub

        End If

        If rs.RecordCount > 0 Then

            While rs.EOF = False

                Me.cbPerfilMenu.Items.Add(Format(rs.Fields("id_permissao").Value, "00") & ". " & rs.Fields("descricao").Value.ToString)

                rs.MoveNext()

            End While

        End If

    End Sub

    ''' <summary>
    ''' Enter loads the user whose id was typed, and F3 opens the same search as the search button.
    ''' `SuppressKeyPress` stops the key from also reaching the text box.
    ''' </summary>
    Private Sub txtId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtId.KeyDown

        If e.KeyCode = Keys.Enter Then

            If Me.txtId.Text <> "" Then

                e.SuppressKeyPress = True

                Call Me.LocalizarUsuario(CInt(Me.txtId.Text))

            End If

        End If

        If e.KeyCode = Keys.F3 Then

            e.SuppressKeyPress = True

            Call PesquisarUsuario(Me, "LocalizarUsuario", "")

        End If

    End Sub

    Private Sub txtId_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtId.KeyPress

        ' Each typed character of `txtId` is passed to `classPrincipal.SomenteInteger` together
        ' with the box.
        Call classPrincipal.SomenteInteger(e.KeyChar, Me.txtId, False)

    End Sub

End Class
