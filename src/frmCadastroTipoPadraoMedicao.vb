' Maintains one record of the tipo_padrao_medicao table in the medição database, chosen by its
' numeric id. txtCodigoControle holds the id of the loaded record and decides whether saving
' inserts a row or updates one, while txtCodigo is the box the user types in. Limpar resets the
' screen to its blank state, and LocalizarTipoPadraoMedicao fills it from a SELECT. Save, delete,
' search and close each run from their button or from a keyboard shortcut.
Imports ADODB
Imports Apoio
Imports Medicao
Imports Modulos

Public Class frmCadastroTipoPadraoMedicao

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Limpar(True)
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Dim strSQL As String
        ' An empty description stops the save before any SQL is built, and focus goes back to the
        ' description box.
        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite o tipo de padrão de medição!", MsgBoxStyle.Exclamation)
            txtDescricao.Select()
        Else
            strSQL = ""
            ' An empty txtCodigoControle means no record is loaded, so the same SET list serves
            ' either INSERT or UPDATE.
            If txtCodigoControle.Text = "" Then
                strSQL = "INSERT INTO " & classPrincipal.strBD_Medicao & ".`tipo_padrao_medicao` SET "
            Else
                strSQL = "UPDATE " & classPrincipal.strBD_Medicao & ".`tipo_padrao_medicao` SET "
            End If
            ' Backslashes and single quotes are doubled so the text stays inside the quoted MySQL
            ' literal, e.g. O'Brien becomes O''Brien.
            strSQL = strSQL & "`descricao` = '" & txtDescricao.Text.Replace("\", "\\").Replace("'", "''") & "', "
            ' Concatenating a Boolean writes True or False into the SQL, which MySQL reads as 1 or
            ' 0.
            strSQL = strSQL & "`croqui` = " & chk_Croqui.Checked & ", "
            strSQL = strSQL & "`ativo` = " & chkAtivo.Checked & ", "
            strSQL = strSQL & "`id_usuario` = " & classPrincipal.usuario.id & ", "
            strSQL = strSQL & "`data_hora_usuario` = '" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "' "
            ' Only an UPDATE gets a WHERE clause, and it is limited to the loaded id.
            If txtCodigoControle.Text <> "" Then
                strSQL = strSQL & "WHERE `id` = " & txtCodigoControle.Text & " "
            End If

            If classMySQL.Executar(strSQL, True, True, 0) Then
                ' After an INSERT, the new id is formatted to five digits, so 42 shows as 00042,
                ' and stored as the control id. A second save then updates that row instead of
                ' inserting another.
                If txtCodigoControle.Text = "" Then
                    txtCodigoControle.Text = Format(classPrincipal.GetLastInsertID("tipo_padrao_medicao"), "00000")
                End If
                txtCodigo.Text = txtCodigoControle.Text
                lbAlteracao.Text = "Última alteração: " & Format(Now(), "dd/MM/yyyy") & ", às " & Format(Now(), "HH:mm") & "hs"
                MsgBox("Tipo de padrão de medição gravado com sucesso!", MsgBoxStyle.Information)
            Else
                MsgBox("Ocorreu um erro ao gravar o tipo de padrão de medição!", MsgBoxStyle.Critical)
            End If

            txtCodigo.Select()
            txtCodigo.SelectAll()
        End If
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        Dim strSQL As String
        If txtCodigoControle.Text = "" Then
        Else
            If MsgBox("Tem certeza de que deseja excluir o tipo de padrão de medição selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                strSQL = ""
                strSQL = "DELETE "
                strSQL = strSQL & "FROM " & classPrincipal.strBD_Medicao & ".`tipo_padrao_medicao` "
                strSQL = strSQL & "WHERE `id` = " & txtCodigoControle.Text & " "

                If classMySQL.Executar(strSQL, True, True, 0) Then
                    ' Clearing with False moves focus to the code box, ready to look up another
                    ' record.
                    Limpar(False)
                    MsgBox("Tipo de padrão de medição excluído com sucesso!", MsgBoxStyle.Information)
                Else
                    MsgBox("Ocorreu um erro ao excluir o tipo de padrão de medição!", MsgBoxStyle.Critical)
                End If
            End If
        End If
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        PesquisarTipoPadraoMedicao(Me, "LocalizarTipoPadraoMedicao", "")
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroTipoPadraoMedicao_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form expects to have been shown with an owner, which is brought forward when this
        ' form closes.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmCadastroTipoPadraoMedicao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The Ctrl shortcuts route through PerformClick. For a button hidden at load, as Excluir
        ' is for non-admin users, PerformClick does nothing.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N : e.SuppressKeyPress = True : btNovo.PerformClick()
                Case Keys.S : e.SuppressKeyPress = True : btSalvar.PerformClick()
                Case Keys.E : e.SuppressKeyPress = True : btExcluir.PerformClick()
                Case Keys.L : e.SuppressKeyPress = True : btPesquisar.PerformClick()
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape : e.SuppressKeyPress = True : btFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub Limpar(ByVal pNovoRegistro As Boolean)
        txtCodigoControle.Clear()
        txtCodigo.Clear()
        chkAtivo.Checked = True
        chk_Croqui.Checked = True
        txtDescricao.Clear()
        lbAlteracao.Text = ""

        ' True sends focus to the description for typing a new record. False sends it to the code
        ' box for a lookup.
        If pNovoRegistro = True Then
            txtDescricao.Select()
        Else
            txtCodigo.Select()
        End If
    End Sub

    Public Sub LocalizarTipoPadraoMedicao(ByVal pIdTipoPadraoMedicao As Integer)
        Dim strSQL As String = ""
        Dim rs As New ADODB.Recordset

        ' The form is cleared first, so an id with no matching row leaves it blank, with both
        ' checkboxes back at True.
        Limpar(False)

        strSQL = "SELECT `descricao`, `croqui`, `ativo`, `data_hora_usuario` "
        strSQL = strSQL & "FROM " & classPrincipal.strBD_Medicao & ".`tipo_padrao_medicao` "
        strSQL = strSQL & "WHERE `id` = " & pIdTipoPadraoMedicao & " "

        If classMySQL.Consultar(strSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                ' The requested id is stored only when a row exists, so a later save updates it
                ' rather than inserting.
                txtCodigoControle.Text = Format(pIdTipoPadraoMedicao, "00000")
                txtCodigo.Text = txtCodigoControle.Text

                txtDescricao.Text = rs.Fields("descricao").Value.ToString
                chk_Croqui.Checked = rs.Fields("croqui").Value
                chkAtivo.Checked = rs.Fields("ativo").Value

                ' The last-change label stays empty when the stored timestamp is NULL.
                If Not IsDBNull(rs.Fields("data_hora_usuario").Value) Then lbAlteracao.Text = "Última alteração: " & Format(rs.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(rs.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
            End If
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter on an empty box is not suppressed and triggers no lookup. CInt turns typed
                ' text such as 00042 into 42 for the query.
                If txtCodigo.Text <> "" Then
                    e.SuppressKeyPress = True
                    LocalizarTipoPadraoMedicao(CInt(txtCodigo.Text))
                End If
            Case Keys.F3
                e.SuppressKeyPress = True
                PesquisarTipoPadraoMedicao(Me, "LocalizarTipoPadraoMedicao", "")
        End Select
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        classPrincipal.SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub frmCadastroTipoPadraoMedicao_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the user whose login is exactly admin sees the delete button.
        btExcluir.Visible = classPrincipal.usuario.login = "admin"
    End Sub

    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        txtDescricao.SelectAll()
    End Sub

End Class
