' Maintains the rows of the `ramal_isolacao` table for a database whose name is given to the
' constructor, with new, save, delete, look-up and search actions. The hidden txtCodigoControle
' holds the id of the loaded row, and its state decides everything: when empty, saving inserts and
' delete does nothing; when filled, saving and deleting target that id. LocalizarIsolacao loads a
' row into the fields. It is reached by pressing Enter in the code field, and its name is passed
' to modPesquisa.PesquisarIsolacaoRamal along with this form. Keyboard shortcuts route through the
' buttons with PerformClick, so each shortcut follows the same path as a click.
Imports Modulos

Public Class frmCadastroIsolacao
    ''' <summary>
    ''' Database name placed in front of every table reference in the SQL built here. It is set once
    ''' by the constructor.
    ''' </summary>
    Private bd_medicao As String

    Public Sub New(ByVal pStrBD_Medicao As String)

        Me.InitializeComponent()
        bd_medicao = pStrBD_Medicao

    End Sub
    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click

        Call Limpar(True)

    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click

        Dim sSQL As String
        Dim lLinhasAfetadas As Integer

        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite a descrição da isolação!", MsgBoxStyle.Exclamation)
            txtDescricao.Select()
            Exit Sub
        End If

        'Prepara a SQL para gravar o registro no banco de dados

        sSQL = ""
        ' MySQL's INSERT ... SET form lets one column list serve both the insert and the update.
        If txtCodigoControle.Text = "" Then
            sSQL = "INSERT INTO " & bd_medicao & ".`ramal_isolacao` SET "
        Else
            sSQL = "UPDATE " & bd_medicao & ".`ramal_isolacao` SET "
        End If

        ' Backslashes are doubled first and single quotes second, so typed text such as it's ends
        ' up as it''s inside the quoted literal.
        sSQL = sSQL & "`descricao` = '" & Replace(Replace(txtDescricao.Text, "\", "\\"), "'", "''") & "', "
        sSQL = sSQL & "`sigla` = '" & Replace(Replace(txtSigla.Text, "\", "\\"), "'", "''") & "', "
        ' The Boolean becomes the text True or False, which MySQL reads as a boolean literal.
        sSQL = sSQL & "`ativo` = " & chkAtivo.Checked & ", "
        sSQL = sSQL & "`id_usuario` = " & classPrincipal.usuario.id & ", "
        ' The timestamp comes from the client clock, and the label set after saving uses the same
        ' clock.
        sSQL = sSQL & "`data_hora_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "
        If txtCodigoControle.Text <> "" Then
            ' The control text is zero-padded, such as 00012. MySQL compares it as the number 12.
            sSQL = sSQL & "WHERE `id` = " & txtCodigoControle.Text & " "
        End If

        If classMySQL.Executar(sSQL, True, True, lLinhasAfetadas) Then

            If txtCodigoControle.Text = "" Then
                ' After an insert, the new id is fetched and padded to five digits, so 12 becomes
                ' 00012. This fills the control field, and the next save therefore updates this
                ' row instead of inserting another one.
                txtCodigoControle.Text = Format(classPrincipal.GetLastInsertID("ramal_isolacao"), "00000")
            End If

            txtCodigo.Text = txtCodigoControle.Text
            lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", às " & Format(Now, "HH:mm") & "hs"
            MsgBox("Isolação gravada com sucesso!", vbInformation)

        Else
            MsgBox("Ocorreu um erro ao gravar a isolação!", vbCritical)
        End If

        'Seta o foco no campo "Código"
        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click

        Dim sSQL As String
        Dim lLinhasAfetadas As Integer

        ' With no row loaded, there is no id to delete.
        If txtCodigoControle.Text = "" Then
            Exit Sub
        End If

        'Confirma a exclusão
        If MsgBox("Tem certeza de que deseja excluir a isolação selecionada?", MsgBoxStyle.Question + vbYesNo) = MsgBoxResult.Yes Then

            sSQL = ""
            sSQL = "DELETE "
            sSQL = sSQL & "FROM " & bd_medicao & ".`ramal_isolacao` "
            sSQL = sSQL & "WHERE `id` = " & txtCodigoControle.Text & " "

            If classMySQL.Executar(sSQL, True, True, lLinhasAfetadas) Then

                ' Clearing with False leaves focus on the code field, ready for the next look-up.
                Call Limpar(False)
                MsgBox("Isolação excluída com sucesso!", vbInformation)
            Else
                MsgBox("Ocorreu um erro ao excluir a isolação!", vbCritical)
            End If

        End If

    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click

        Call modPesquisa.PesquisarIsolacaoRamal(Me, "LocalizarIsolacao", bd_medicao, "")

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click

        Me.Close()

    End Sub

    Private Sub frmCadastroIsolacao_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The owner is brought forward and the form is disposed once it has closed.
        Me.Owner.BringToFront()
        Me.Dispose()

    End Sub

    Private Sub frmCadastroIsolacao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.Control = True Then

            Select Case e.KeyCode
                Case Keys.N 'Ctrl + N -> Novo
                    ' SuppressKeyPress stops the letter from also being typed into the focused
                    ' control.
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()
                Case Keys.S 'Ctrl + S -> Salvar
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()
                Case Keys.E 'Ctrl + E -> Excluir
                    e.SuppressKeyPress = True
                    btExcluir.PerformClick()
                Case Keys.L 'Ctrl + L -> Localizar
                    e.SuppressKeyPress = True
                    btPesquisar.PerformClick()
            End Select

        Else

            Select Case e.KeyCode
                Case Keys.Escape 'ESC -> Fechar
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select

        End If

    End Sub

    Private Sub frmCadastroIsolacao_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The delete button appears only when the logged-in user's login is exactly admin.
        btExcluir.Visible = (classPrincipal.usuario.login = "admin")

    End Sub

    ''' <summary>
    ''' Resets every field to an empty new-record state, with Ativo checked by default. The flag
    ''' only chooses the focus: description for a new entry, code for a look-up.
    ''' </summary>
    Private Sub Limpar(ByVal pNovoRegistro As Boolean)

        txtCodigoControle.Clear()
        txtCodigo.Clear()
        chkAtivo.Checked = True
        txtDescricao.Clear()
        txtSigla.Clear()
        lbAlteracao.Text = ""

        If pNovoRegistro = True Then
            txtDescricao.Select()
        Else
            txtCodigo.Select()
        End If

    End Sub

    ''' <summary>
    ''' The form is cleared first, so an id with no matching row leaves a blank form instead of the
    ''' previous record's data.
    ''' </summary>
    Public Sub LocalizarIsolacao(ByVal pIdIsolacao As Integer)

        Dim sSQL As String = ""
        Dim rs As New ADODB.Recordset

        'Limpa todos os campos do formulário
        Call Limpar(False)

        sSQL = "SELECT `descricao`, `sigla`, `ativo`, `data_hora_usuario` "
        sSQL = sSQL & "FROM " & bd_medicao & ".`ramal_isolacao` "
        sSQL = sSQL & "WHERE `id` = " & pIdIsolacao & " "

        If classMySQL.Consultar(sSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then

                txtCodigoControle.Text = Format(pIdIsolacao, "00000")
                txtCodigo.Text = txtCodigoControle.Text
                txtDescricao.Text = rs.Fields("descricao").Value.ToString
                txtSigla.Text = rs.Fields("sigla").Value.ToString
                ' The stored ativo value is assigned directly and relies on VB converting it to
                ' Boolean.
                chkAtivo.Checked = rs.Fields("ativo").Value
                ' A null timestamp leaves the alteration label empty, as Limpar set it.
                If IsDBNull(rs.Fields("data_hora_usuario").Value) = False Then
                    lbAlteracao.Text = "Última alteração: " & Format(rs.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(rs.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
                End If
            End If
        End If

        'Seta o foco no campo "Código"
        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    ''' <summary>
    ''' Selecting everything on focus means a newly typed code replaces the old one.
    ''' </summary>
    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus

        txtCodigo.SelectAll()

    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown

        If e.KeyCode = Keys.Enter Then
            If txtCodigo.Text <> "" Then
                e.SuppressKeyPress = True
                ' The text is converted implicitly to the Integer parameter, so 00012 looks up id
                ' 12.
                Call LocalizarIsolacao(txtCodigo.Text)
            End If
        End If

        If e.KeyCode = Keys.F3 Then 'F3 -> Pesquisar
            e.SuppressKeyPress = True
            ' F3 opens the same search as the Pesquisar button.
            Call modPesquisa.PesquisarIsolacaoRamal(Me, "LocalizarIsolacao", bd_medicao, "")
        End If

    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress

        classPrincipal.SomenteInteger(e.KeyChar, txtCodigo, False)

    End Sub

    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus

        txtDescricao.SelectAll()

    End Sub

    Private Sub txtSigla_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSigla.GotFocus

        txtSigla.SelectAll()

    End Sub

End Class
