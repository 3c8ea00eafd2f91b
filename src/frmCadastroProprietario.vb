' Provides a WinForms screen for creating, editing, deleting and looking up owner records in the
' proprietario table of the database whose name is passed to the constructor. The hidden
' txtCodigoControle field holds the id of the loaded record. Empty means a new record, and it
' decides between INSERT and UPDATE. LocalizarProprietario fills the form from a row. Limpar
' resets it. Keyboard shortcuts on the form route to the same button handlers.
Imports Modulos
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports ADODB


Public Class frmCadastroProprietario

    ''' <summary>
    ''' Database name, prefixed to every table reference in the SQL built here.
    ''' </summary>
    Dim bd_medicao As String

    Sub New(ByVal pStrBD_Medicao As String)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        bd_medicao = pStrBD_Medicao
    End Sub

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Limpar(True)
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite a descrição do proprietário!", MsgBoxStyle.Exclamation)
            txtDescricao.Select()
            Exit Sub
        End If

        Dim strSQL As String = ""
        Dim QTDLinhasAfetadas As Integer = 0

        ' Definição da operação
        If txtCodigoControle.Text = "" Then
            ' MySQL's INSERT ... SET form lets both branches share the column list built below.
            strSQL = "INSERT INTO " & bd_medicao & ".`proprietario` SET "
        Else
            strSQL = "UPDATE " & bd_medicao & ".`proprietario` SET "
        End If

        ' Backslashes are doubled, then single quotes, so a value like O'Neil\ becomes O''Neil\\
        ' inside the quoted literal.
        strSQL = strSQL & "`descricao` = '" & Replace(Replace(txtDescricao.Text, "\", "\\"), "'", "''") & "', "
        strSQL = strSQL & "`sigla` = '" & Replace(Replace(txtSigla.Text, "\", "\\"), "'", "''") & "', "
        ' The Boolean concatenates as True or False, which MySQL reads as boolean literals.
        strSQL = strSQL & "`ativo` = " & chkAtivo.Checked & ", "
        strSQL = strSQL & "`id_usuario` = " & usuario.id & ", "
        ' Timestamp in yyyy-MM-dd HH:mm:ss, the layout MySQL accepts for datetime literals.
        strSQL = strSQL & "`data_hora_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "

        If txtCodigoControle.Text <> "" Then
            strSQL = strSQL & "WHERE `id` = " & txtCodigoControle.Text & " "
        End If

        If classMySQL.Executar(strSQL, True, True, QTDLinhasAfetadas) Then

            ' Only a new record needs its generated id, padded to five digits (42 becomes 00042),
            ' so later saves take the UPDATE path.
            If txtCodigoControle.Text = "" Then txtCodigoControle.Text = Format(GetLastInsertID("proprietario"), "00000")

            txtCodigo.Text = txtCodigoControle.Text

            ' Shows local time rather than the value stored, which is equivalent since both come
            ' from Now.
            lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", às " & Format(Now, "HH:mm") & "hs"

            MsgBox("Proprietário gravado com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Ocorreu um erro ao gravar o proprietário", MsgBoxStyle.Exclamation)
        End If
        txtCodigo.Select()
        txtCodigo.SelectAll()
        Exit Sub
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click

        ' Nothing is loaded, so there is no id to delete.
        If txtCodigoControle.Text = "" Then
            Exit Sub
        End If

        ' Pede certeza ao usuário
        If MsgBox("Tem certeza de que deseja excluir o proprietário selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            Dim strSQL As String = ""

            ' Definição da operação

            strSQL = "DELETE "
            strSQL = strSQL & "FROM " & bd_medicao & ".`proprietario` "
            strSQL = strSQL & "WHERE `id` = " & txtCodigoControle.Text & " "

            ' Executa o comando SQL
            If classMySQL.Executar(strSQL, True, True, 0) Then
                ' Clears the id field afterwards so the next save inserts rather than updating a
                ' row that no longer exists.
                Limpar(False)
                MsgBox("Proprietário excluído com sucesso!", MsgBoxStyle.Information)
            Else
                MsgBox("Ocorreu um erro ao excluir o proprietário!", MsgBoxStyle.Exclamation)
            End If

        End If

    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' Passes this form and the name of the public LocalizarProprietario as text; keep that
        ' string in step with the method's name.
        PesquisarProprietario(Me, "LocalizarProprietario", bd_medicao, "")
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroProprietario_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Assumes the form was shown with an owner set.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmCadastroproprietario_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True Then
            Select Case e.KeyCode
                Case Keys.N ' Novo
                    ' SuppressKeyPress keeps the shortcut letter from also being typed into the
                    ' focused control.
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()
                Case Keys.S ' Salvar
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()
                Case Keys.E ' Excluir
                    e.SuppressKeyPress = True
                    ' PerformClick does nothing on a hidden button, so non-admin users cannot
                    ' delete through Ctrl+E either.
                    btExcluir.PerformClick()
                Case Keys.L ' Pesquisar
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

    Private Sub frmCadastroProprietario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the admin login sees the delete button.
        btExcluir.Visible = (usuario.login = "admin")
    End Sub

    Private Sub Limpar(ByVal pNovoRegistro As Boolean)
        txtCodigoControle.Clear()
        txtCodigo.Clear()
        ' New records default to active.
        chkAtivo.Checked = True
        txtDescricao.Clear()
        txtSigla.Clear()
        lbAlteracao.Text = ""
        ' A new record starts at the description, while other resets return to the code field for
        ' another lookup.
        If pNovoRegistro Then
            txtDescricao.Select()
        Else
            txtCodigo.Select()
        End If

    End Sub

    Public Sub LocalizarProprietario(ByVal pIdproprietario As Integer)
        Dim strSQL As String = ""
        Dim rs As New ADODB.Recordset

        ' Clears first, so an id with no matching row leaves the form blank and in insert mode.
        Limpar(False)

        ' Consulta
        strSQL = "SELECT `descricao`, `sigla`, `ativo`, `data_hora_usuario` "
        strSQL = strSQL & "FROM " & bd_medicao & ".`proprietario` "
        strSQL = strSQL & "WHERE `id` = " & pIdproprietario & " "

        If classMySQL.Consultar(strSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                ' The id is taken from the parameter, not the row, and padded to five digits.
                txtCodigoControle.Text = Format(pIdproprietario, "00000")
                txtCodigo.Text = txtCodigoControle.Text
                txtDescricao.Text = rs.Fields("descricao").Value.ToString
                txtSigla.Text = rs.Fields("sigla").Value.ToString
                ' The ativo column value is converted implicitly to Boolean.
                chkAtivo.Checked = rs.Fields("ativo").Value
                ' Se estiver alterando, exibe a data da última alteração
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
                ' The typed text converts implicitly to Integer, so "42" loads id 42 and
                ' redisplays it as 00042.
                LocalizarProprietario(txtCodigo.Text)
            End If
        End If
        ' F3 opens the same search as the search button.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarProprietario(Me, "LocalizarProprietario", bd_medicao, "")
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        ' Somente números inteiros, com no máximo 5 dígitos
        SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    ''' <summary>
    ''' Selecting all on focus lets typing replace the whole value.
    ''' </summary>
    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        txtDescricao.SelectAll()
    End Sub

    Private Sub txtSigla_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSigla.GotFocus
        txtSigla.SelectAll()
    End Sub
End Class
