Imports Modulos

Public Class frmCadastroFormacao

    ''' <summary>
    ''' Schema name that qualifies the ramal_formacao table in every statement built below; the
    ''' constructor sets it once.
    ''' </summary>
    Private bd_medicao As String

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        Me.Limpar(True)
    End Sub

    Public Sub New(ByVal pStrBD_Medicao As String)

        ' Essa chamada é exigida pelo designer.
        InitializeComponent()

        ' Adicione qualquer inicialização depois da chamada InitializeComponent().
        bd_medicao = pStrBD_Medicao

    End Sub

    ''' <summary>
    ''' An empty txtCodigoControle means no record is loaded, so the save inserts; otherwise it
    ''' updates that id. Both statements use MySQL's SET form, so one column list serves both.
    ''' </summary>
    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite a descrição da formação!", MsgBoxStyle.Exclamation)
            txtDescricao.Select()
            Exit Sub
        End If

        Dim strSQL As String = ""

        If txtCodigoControle.Text = "" Then
            strSQL = "INSERT INTO " & Me.bd_medicao & ".`ramal_formacao` SET "
        Else
            strSQL = "UPDATE " & Me.bd_medicao & ".`ramal_formacao` SET "
        End If

        ' Backslashes and single quotes are doubled so the text stays inside its quoted literal,
        ' e.g. Caixa d'Água becomes Caixa d''Água.
        strSQL &= "`descricao` = '" & Replace(Replace(txtDescricao.Text, "\", "\\"), "'", "''") & "', "
        strSQL &= "`sigla` = '" & Replace(Replace(txtSigla.Text, "\", "\\"), "'", "''") & "', "
        ' Checked concatenates as the text True or False, which MySQL reads as boolean literals.
        strSQL &= "`ativo` = " & chkAtivo.Checked & ", "
        strSQL &= "`id_usuario` = " & usuario.id & ", "
        strSQL &= "`data_hora_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "

        ' Only an update gets a WHERE clause. The id is the padded text from the control box, such
        ' as 00012, which MySQL compares numerically as 12.
        If txtCodigoControle.Text <> "" Then
            strSQL &= "WHERE `id` = " & txtCodigoControle.Text & " "
        End If

        ' On success a new record's id is read back and padded to five digits, e.g. 42 becomes
        ' 00042, and copied to txtCodigo so the visible code matches the row later saves target.
        ' On failure the boxes are left as they were, so an unsaved new record is inserted again
        ' on the next save.
        If classMySQL.Executar(strSQL, True, True, 0) Then

            If txtCodigoControle.Text = "" Then
                txtCodigoControle.Text = Format(GetLastInsertID("ramal_formacao"), "00000")
            End If

            txtCodigo.Text = txtCodigoControle.Text

            ' The label is built from the local clock at save time, not read back from the stored
            ' column.
            lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", às " & Format(Now, "HH:mm") & "hs"

            MsgBox("Formação gravada com sucesso!", MsgBoxStyle.Information)
        Else
            ' algum erro ocorreu
            MsgBox("Ocorreu um erro ao gravar a formação!", MsgBoxStyle.Critical)
        End If

        ' Focus returns to the code box whether or not the save succeeded.
        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    ''' <summary>
    ''' Nothing is deleted unless a record is loaded and the user answers Yes.
    ''' </summary>
    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        If txtCodigoControle.Text = "" Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir a formação selecionada?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            Dim strSQL As String = ""

            strSQL = "DELETE "
            strSQL &= "FROM " & Me.bd_medicao & ".`ramal_formacao` "
            strSQL &= "WHERE `id` = " & txtCodigoControle.Text & " "

            If classMySQL.Executar(strSQL, True, True, 0) Then

                ' Clearing also empties txtCodigoControle, so the deleted id cannot be reused by a
                ' later save.
                Me.Limpar(False)

                MsgBox("Formação excluída com sucesso!", MsgBoxStyle.Information)

            Else
                ' algum erro ocorreu
                MsgBox("Ocorreu um erro ao excluir a formação!", MsgBoxStyle.Critical)
            End If

        End If

    End Sub

    ''' <summary>
    ''' The search is given this form, the name of its public LocalizarFormacao method and the
    ''' schema.
    ''' </summary>
    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        modPesquisa.PesquisarFormacaoRamal(Me, "LocalizarFormacao", bd_medicao, "")
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroFormacao_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' Owner must have been set by whoever opened this form, because it is used here without a
        ' check.
        Me.Owner.BringToFront()

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Shortcuts go through PerformClick so they pass the same checks as the buttons. For a
    ''' non-admin, Ctrl+E does nothing because PerformClick ignores a hidden button.
    ''' </summary>
    Private Sub frmCadastroFormacao_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N ' Ctrl + N
                    ' SuppressKeyPress keeps the key from also reaching the focused control as a
                    ' typed character.
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()
                Case Keys.S ' Ctrl + S
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()
                Case Keys.E ' Ctrl + E
                    e.SuppressKeyPress = True
                    btExcluir.PerformClick()
                Case Keys.L ' Ctrl + L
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

    Private Sub frmCadastroFormacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' somente o "admin" tem permissão de excluir uma formação
        btExcluir.Visible = usuario.login = "admin"
    End Sub

    ''' <summary>
    ''' Resets every field and leaves Ativo checked as the default. The flag only chooses focus: the
    ''' description for a new record, the code box otherwise.
    ''' </summary>
    Private Sub Limpar(ByVal pNovoRegistro As Boolean)

        txtCodigoControle.Clear()
        txtCodigo.Clear()
        chkAtivo.Checked = True
        txtDescricao.Clear()
        txtSigla.Clear()
        lbAlteracao.Text = ""

        If pNovoRegistro Then
            txtDescricao.Select()
        Else
            txtCodigo.Select()
        End If

    End Sub

    ''' <summary>
    ''' The form is cleared first, so an id with no matching row leaves it empty instead of still
    ''' showing the previous record.
    ''' </summary>
    Public Sub LocalizarFormacao(ByVal pIdFormacao As Integer)

        Dim strSQL As String = ""
        Dim rsLocal As New ADODB.Recordset

        Me.Limpar(False)

        strSQL = "SELECT `descricao`, `sigla`, `ativo`, `data_hora_usuario` "
        strSQL &= "FROM " & Me.bd_medicao & ".`ramal_formacao` "
        strSQL &= "WHERE `id` = " & pIdFormacao & " "

        If classMySQL.Consultar(strSQL, rsLocal, True, True) Then
            If rsLocal.RecordCount > 0 Then
                txtCodigoControle.Text = Format(pIdFormacao, "00000")
                txtCodigo.Text = txtCodigoControle.Text
                txtDescricao.Text = rsLocal.Fields("descricao").Value.ToString
                txtSigla.Text = rsLocal.Fields("sigla").Value.ToString
                ' The field value is assigned straight to Checked, so the column must convert to
                ' Boolean.
                chkAtivo.Checked = rsLocal.Fields("ativo").Value
                ' A null timestamp leaves the label blank.
                If Not IsDBNull(rsLocal.Fields("data_hora_usuario").Value) Then
                    lbAlteracao.Text = "Última alteração: " & Format(rsLocal.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(rsLocal.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
                End If
            End If
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    ''' <summary>
    ''' Selecting all on focus lets a newly typed value replace the old one.
    ''' </summary>
    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown

        ' Enter loads the typed code, and the string converts implicitly to the Integer parameter.
        ' An empty box is ignored, so Enter behaves as usual there.
        If e.KeyCode = Keys.Enter Then
            If txtCodigo.Text <> "" Then
                e.SuppressKeyPress = True
                Me.LocalizarFormacao(txtCodigo.Text)
            End If
        End If

        ' F3 opens the same search as the Pesquisar button.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            modPesquisa.PesquisarFormacaoRamal(Me, "LocalizarFormacao", bd_medicao, "")
        End If

    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtDescricao_GotFocus(sender As Object, e As EventArgs) Handles txtDescricao.GotFocus
        txtDescricao.SelectAll()
    End Sub

    Private Sub txtSigla_GotFocus(sender As Object, e As EventArgs) Handles txtSigla.GotFocus
        txtSigla.SelectAll()
    End Sub

End Class
