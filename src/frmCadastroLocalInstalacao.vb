' Maintains records of the `local_instalacao` table in the database schema given to the
' constructor. Users create, load, update and delete one record at a time. The hidden
' txtCodigoControle box holds the id of the loaded record and decides whether saving inserts or
' updates, while txtCodigo is the visible box for typing an id to look up.
' LocalizarLocalInstalacao fills the form from a row, Limpar resets it, and the buttons and
' keyboard shortcuts route through the same click handlers.
Imports ADODB
Imports Modulos.classPrincipal
Imports Modulos

Public Class frmCadastroLocalInstalacao

    ''' <summary>
    ''' Schema name prefixed to every table reference as schema.`local_instalacao`.
    ''' </summary>
    Private bd_medicao As String

    Public Sub New(ByVal pStrBD_Medicao As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        bd_medicao = pStrBD_Medicao

    End Sub

    ''' <summary>
    ''' Clears the form and puts the cursor in the description box, ready to type a new record.
    ''' </summary>
    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click

        Limpar(True)

    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click

        ' A blank description stops the save before any SQL is built.
        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite a descrição do Local de Instalação!", MsgBoxStyle.Exclamation)
            txtDescricao.Select()
        Else
            Dim Sql As String = ""

            ' An empty control id means no record is loaded, so the same SET list serves both a
            ' MySQL INSERT ... SET and an UPDATE.
            If txtCodigoControle.Text = "" Then
                Sql = "INSERT INTO " & bd_medicao & ".`local_instalacao` SET "
            Else
                Sql = "UPDATE " & bd_medicao & ".`local_instalacao` SET "
            End If

            ' Backslashes and single quotes are doubled so the text stays inside the quoted string
            ' literal.
            Sql = Sql & "`descricao` = '" & txtDescricao.Text.Replace("\", "\\").Replace("'", "''") & "', "
            ' CStr of a Boolean yields True or False, which MySQL accepts as boolean literals.
            Sql = Sql & "`ativo` = " & CStr(chkAtivo.Checked) & ", "
            Sql = Sql & "`id_usuario` = " & CStr(usuario.id) & ", "
            Sql = Sql & "`data_hora_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "

            ' The WHERE clause is added only for an update, keyed on the control id rather than
            ' whatever is currently typed in txtCodigo.
            If txtCodigoControle.Text <> "" Then
                Sql = Sql & "WHERE `id` = " & txtCodigoControle.Text & " "
            End If

            If classMySQL.Executar(Sql, True, True, 0) Then

                ' After an insert, the new id is read back and padded to five digits, so 42
                ' becomes 00042. Later saves then become updates.
                If txtCodigoControle.Text = "" Then
                    txtCodigoControle.Text = Format(GetLastInsertID("local_instalacao"), "00000")
                End If

                ' The visible code is synced to the saved id, and the timestamp label uses the
                ' same clock value format that was written.
                txtCodigo.Text = txtCodigoControle.Text
                lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", às " & Format(Now, "HH:mm") & "hs"

                MsgBox("Local de Instalação gravado com sucesso!", MsgBoxStyle.Information)
            Else
                MsgBox("Ocorreu um erro ao gravar o Local de Instalação", MsgBoxStyle.Exclamation)
            End If

            txtCodigo.Select()
            txtCodigo.SelectAll()
        End If

    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click

        ' Nothing is deleted unless a record is loaded.
        If txtCodigoControle.Text = "" Then Exit Sub

        If MsgBox("Tem certeza de que deseja excluir o Local de Instalação selecionado?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then

            Dim Sql As String = ""

            Sql = "DELETE "
            Sql = Sql & "FROM " & bd_medicao & ".`local_instalacao` "
            Sql = Sql & "WHERE `id` = " & txtCodigoControle.Text & " "

            If classMySQL.Executar(Sql, True, True, 0) Then
                ' Limpar(False) empties the form and returns focus to the code box.
                Limpar(False)
                MsgBox("Local de Instalação excluído com sucesso!", MsgBoxStyle.Information)
            Else
                MsgBox("Ocorreu um erro ao excluir o Local de Instalação!", MsgBoxStyle.Exclamation)
            End If

        End If

    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click

        ' The name string passed here matches the public LocalizarLocalInstalacao method below.
        modPesquisa.PesquisarLocalInstalacao(Me, "LocalizarLocalInstalacao", bd_medicao, "")

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click

        Me.Close()

    End Sub

    Private Sub frmCadastroLocalInstalacao_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Brings the owner back to the front before the form releases its resources.
        Me.Owner.BringToFront()
        Me.Dispose()

    End Sub

    Private Sub frmCadastroLocalInstalacao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' With Ctrl held, N, S, E and P trigger the matching buttons. SuppressKeyPress keeps the
        ' key from also reaching the focused control.
        If e.Control = True Then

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

                Case Keys.P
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

    Private Sub frmCadastroLocalInstalacao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The delete button is shown only when the logged-in user's login is exactly admin.
        btExcluir.Visible = usuario.login = "admin"

    End Sub

    Private Sub Limpar(ByVal pNovoRegistro As Boolean)

        txtCodigoControle.Clear()
        txtCodigo.Clear()
        chkAtivo.Checked = True
        txtDescricao.Clear()
        Me.lbAlteracao.Text = ""

        ' True focuses the description for typing a new record, and False focuses the code box for
        ' a lookup.
        If (pNovoRegistro = True) Then
            txtDescricao.Select()
        Else
            txtCodigo.Select()
        End If

    End Sub

    Public Sub LocalizarLocalInstalacao(ByVal pIdlocal_instalacao As Integer)

        Dim Sql As String = ""
        Dim Rst As New Recordset

        ' The form is cleared first, so an id with no matching row leaves it empty and in
        ' new-record state.
        Limpar(False)

        Sql = "SELECT `descricao`, `ativo`, `data_hora_usuario` "
        Sql = Sql & "FROM " & bd_medicao & ".`local_instalacao` "
        Sql = Sql & "WHERE `id` = " & CStr(pIdlocal_instalacao) & " "

        If classMySQL.Consultar(Sql, Rst, True, True) Then

            If Rst.RecordCount > 0 Then

                txtCodigoControle.Text = Format(pIdlocal_instalacao, "00000")
                txtCodigo.Text = txtCodigoControle.Text
                txtDescricao.Text = Rst.Fields("descricao").Value.ToString()
                ' The ativo column value is converted to the checkbox state.
                chkAtivo.Checked = CBool(Rst.Fields("ativo").Value)

                ' A null timestamp leaves the label blank, as set by Limpar.
                If Not IsDBNull(Rst.Fields("data_hora_usuario").Value) Then
                    lbAlteracao.Text = "Última alteração: " & Format(Rst.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(Rst.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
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
            If Not txtCodigo.Text = "" Then
                e.SuppressKeyPress = True
                ' The typed text is passed to the Integer parameter through implicit conversion.
                LocalizarLocalInstalacao(txtCodigo.Text)
            End If
        End If

        ' F3 opens the same search that the Pesquisar button opens.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            modPesquisa.PesquisarLocalInstalacao(Me, "LocalizarLocalInstalacao", bd_medicao, "")
        End If

    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        txtDescricao.SelectAll()
    End Sub

End Class
