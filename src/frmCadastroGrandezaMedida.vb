Imports Modulos

Public Class frmCadastroGrandezaMedida

    ''' <summary>
    ''' Name of the database that every query on this form puts in front of the `grandeza_medida`
    ''' table; it is set only by the constructor.
    ''' </summary>
    Dim bd_medicao As String
    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        ' NOVO REGISTRO
        Limpar(True)
    End Sub

    ''' <summary>
    ''' The caller supplies the database name here, and every later query depends on it.
    ''' </summary>
    Public Sub New(ByVal pStrBD_Medicao As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.bd_medicao = pStrBD_Medicao

    End Sub

    ''' <summary>
    ''' An empty description stops the save before any SQL is built. Otherwise txtCodigoControle
    ''' decides the statement: when it is empty the record is new and gets an INSERT, and when it
    ''' holds an id the existing row gets an UPDATE.
    ''' </summary>
    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Dim strSQL As String
        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite a descrição da grandeza de medida!", MsgBoxStyle.Exclamation)
            txtDescricao.Focus()
        Else
            ' Cria a string SQL
            strSQL = ""
            If txtCodigoControle.Text = "" Then
                strSQL = "INSERT INTO " & bd_medicao & ".`grandeza_medida` SET "
            Else
                strSQL = "UPDATE " & bd_medicao & ".`grandeza_medida` SET "
            End If
            ' Each backslash and each single quote in the description is doubled, so the text
            ' stays inside the quoted MySQL literal. For example, O'Neil is sent as 'O''Neil'.
            strSQL = strSQL & "`descricao` = '" & txtDescricao.Text.Replace("\", "\\").Replace("'", "''") & "', "
            ' Concatenating a Boolean gives the text True or False, which MySQL reads as 1 or 0.
            strSQL = strSQL & "`croqui` = " & chk_Croqui.Checked & ", "
            strSQL = strSQL & "`ativo` = " & chkAtivo.Checked & ", "
            strSQL = strSQL & "`id_usuario` = " & classPrincipal.usuario.id & ", "
            ' The local clock is formatted in the layout that MySQL DATETIME accepts, for example
            ' 2024-01-31 14:05:00.
            strSQL = strSQL & "`data_hora_usuario` = '" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "' "
            ' Only an UPDATE gets a WHERE clause. MySQL's INSERT ... SET form needs none.
            If txtCodigoControle.Text <> "" Then
                strSQL = strSQL & "WHERE `id` = " & txtCodigoControle.Text & " "
            End If

            ' Executa a string SQL
            If classMySQL.Executar(strSQL, True, True, 0) Then
                ' After an insert, the new id is fetched and padded to five digits, so 42 becomes
                ' "00042". Later saves then see a non-empty control code and update that same row.
                If txtCodigoControle.Text = "" Then
                    txtCodigoControle.Text = Format(classPrincipal.GetLastInsertID("grandeza_medida"), "00000")
                End If
                ' txtCodigoControle holds the id of the loaded record, and txtCodigo is the field
                ' the user types in. Both are kept equal after a save or load.
                txtCodigo.Text = txtCodigoControle.Text
                lbAlteracao.Text = "Última alteração: " & Format(Now(), "dd/MM/yyyy") & ", às " & Format(Now(), "HH:mm") & "hs"
                MsgBox("Grandeza de medida gravada com sucesso!", MsgBoxStyle.Information)
            Else
                MsgBox("Ocorreu um erro ao gravar a grandeza de medida!", MsgBoxStyle.Critical)
            End If

            txtCodigo.Select()
            txtCodigo.SelectAll()
        End If
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        Dim strSQL As String
        ' Deleting is skipped when no record is loaded, because there would be no id for the WHERE
        ' clause.
        If txtCodigoControle.Text = "" Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir a grandeza de medida selecionada?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' Cria a string SQL
            strSQL = ""
            strSQL = "DELETE "
            strSQL = strSQL & "FROM " & bd_medicao & ".`grandeza_medida` "
            strSQL = strSQL & "WHERE `id` = " & txtCodigoControle.Text & " "

            ' Executa a montagem SQL
            If classMySQL.Executar(strSQL, True, True, 0) Then
                ' The form is cleared with focus on the code field, ready for the next lookup.
                Limpar(False)
                MsgBox("Grandeza de medida excluída com sucesso!", MsgBoxStyle.Information)
            Else
                MsgBox("Ocorreu um erro ao excluir a grandeza de medida selecionada!", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' The form and the name of its public LocalizarGrandezaMedida method are handed to the
        ' search routine.
        PesquisarGrandezaMedida(Me, "LocalizarGrandezaMedida", bd_medicao, "")
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroGrandezaMedida_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' This expects the form to have been shown with an Owner set, because Owner is used
        ' without a check.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmCadastroGrandezaMedida_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+L press the New, Save, Delete and Search buttons, and
        ' Esc closes the form. SuppressKeyPress keeps the key from also reaching the focused
        ' control.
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

    Private Sub frmCadastroGrandezaMedida_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The delete button is shown only when the logged-in user's login is exactly "admin".
        btExcluir.Visible = (classPrincipal.usuario.login = "admin")
    End Sub

    ''' <summary>
    ''' Resets every field to the defaults for a new record, with both check boxes ticked. The
    ''' argument chooses where focus goes: the description field for a new entry, or the code field
    ''' for a lookup.
    ''' </summary>
    Private Sub Limpar(ByVal pNovoRegistro As Boolean)

        ' Identificação
        txtCodigoControle.Clear()
        txtCodigo.Clear()
        chkAtivo.Checked = True
        chk_Croqui.Checked = True

        ' Outras informações
        txtDescricao.Clear()

        ' Alteração
        lbAlteracao.Text = ""

        If pNovoRegistro Then
            ' Define o foco
            txtDescricao.Select()
        Else
            ' Define o foco
            txtCodigo.Select()
        End If

    End Sub

    ''' <summary>
    ''' The form is cleared before the query runs. If the query fails or finds no row, the form
    ''' stays empty with focus on the code field.
    ''' </summary>
    Public Sub LocalizarGrandezaMedida(pIdGrandezaMedida As Integer)
        Dim strSQL As String = ""
        Dim objRs As New ADODB.Recordset

        Limpar(False)
        strSQL = "SELECT `descricao`, `croqui`, `ativo`, `data_hora_usuario` "
        strSQL = strSQL & "FROM " & bd_medicao & ".`grandeza_medida` "
        strSQL = strSQL & "WHERE `id` = " & pIdGrandezaMedida & " "

        If classMySQL.Consultar(strSQL, objRs, True, True) Then
            If objRs.RecordCount > 0 Then
                ' Identificação
                txtCodigoControle.Text = Format(pIdGrandezaMedida, "00000")
                txtCodigo.Text = txtCodigoControle.Text

                ' Outras informações
                txtDescricao.Text = objRs("descricao").Value.ToString
                ' The column values are converted implicitly to Boolean when they are assigned to
                ' the check boxes.
                chk_Croqui.Checked = objRs("croqui").Value
                chkAtivo.Checked = objRs("ativo").Value

                ' Alteração
                If Not IsDBNull(objRs("data_hora_usuario").Value) Then lbAlteracao.Text = "Última alteração: " & Format(objRs("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(objRs("data_hora_usuario").Value, "HH:mm") & "hs"
            End If
        End If

        ' Define o foco
        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCodigo.Text <> "" Then
                e.SuppressKeyPress = True
                ' The text is converted implicitly to the Integer parameter, so "00042" looks up
                ' id 42.
                LocalizarGrandezaMedida(txtCodigo.Text)
            End If
        End If
        ' F3 opens the same search that the Search button opens.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarGrandezaMedida(Me, "LocalizarGrandezaMedida", bd_medicao, "")
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        ' Every character typed in the code box is passed through classPrincipal.SomenteInteger
        ' along with the box itself.
        classPrincipal.SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtDescricao_GotFocus(sender As Object, e As EventArgs) Handles txtDescricao.GotFocus
        txtDescricao.SelectAll()
    End Sub
End Class
