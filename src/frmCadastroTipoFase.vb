' Provides a window for creating, editing, looking up and deleting records in the `tipo_fase`
' table of the database named by classPrincipal.strBD_Medicao. The hidden txtCodigoControle field
' holds the loaded record's zero-padded id; it is empty for a new record, and saving and deleting
' both branch on it. LocalizarTipoFase fills the form from a given id and is called both from the
' code field and, by name, through modPesquisa. Limpar resets the form to a blank new-record state
' and is called before every lookup and after a delete.
Imports Modulos

Public Class frmCadastroTipoFase

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Limpar(True)
    End Sub

    ''' <summary>
    ''' Builds one INSERT ... SET or UPDATE ... SET statement with the same column list, adding a
    ''' WHERE on the hidden id only for updates.
    ''' </summary>
    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Dim SQL As String
        Dim QTDLinhasAfetadas As Integer

        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite a descrição do tipo de fase!", MsgBoxStyle.Exclamation)
            txtDescricao.Select()
            Exit Sub
        End If

        SQL = ""
        If txtCodigoControle.Text = "" Then
            SQL = "INSERT INTO " & classPrincipal.strBD_Medicao & ".`tipo_fase` SET "
        Else
            SQL = "UPDATE " & classPrincipal.strBD_Medicao & ".`tipo_fase` SET "
        End If
        ' Backslashes are doubled first, then single quotes, so a description of a\b'c is sent as
        ' 'a\\b''c'.
        SQL = SQL & "`descricao` = '" & Replace(Replace(txtDescricao.Text, "\", "\\"), "'", "''") & "', "
        ' The Boolean concatenates as True or False, which MySQL reads as 1 or 0.
        SQL = SQL & "`croqui` = " & chk_Croqui.Checked & ", "
        SQL = SQL & "`ativo` = " & chkAtivo.Checked & ", "
        SQL = SQL & "`id_usuario` = " & classPrincipal.usuario.id & ", "
        SQL = SQL & "`data_hora_usuario` = '" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "' "

        If txtCodigoControle.Text <> "" Then
            SQL = SQL & "WHERE `id` = " & txtCodigoControle.Text & " "
        End If

        If classMySQL.Executar(SQL, True, True, QTDLinhasAfetadas) Then

            If txtCodigoControle.Text = "" Then
                ' After an insert, the new id from GetLastInsertID is padded to five digits (42
                ' becomes "00042"), so later saves on this form run as updates.
                txtCodigoControle.Text = Format(classPrincipal.GetLastInsertID("tipo_fase"), "00000")
            End If
            txtCodigo.Text = txtCodigoControle.Text

            ' The label shows the client's current time instead of reading the stored timestamp
            ' back.
            lbAlteracao.Text = "Última alteração: " & Format(Now(), "dd/MM/yyyy") & ", às " & Format(Now(), "HH:mm") & "hs"

            MsgBox("Tipo de fase gravado com sucesso!", MsgBoxStyle.Information)

        Else
            MsgBox("Ocorreu um erro ao gravar o tipo de fase!", MsgBoxStyle.Critical)
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        Dim SQL As String
        Dim QTDLinhasAfetadas As Integer

        ' An empty hidden id means no saved record is loaded, so there is nothing to delete.
        If txtCodigoControle.Text = "" Then
            Exit Sub
        End If

        If MsgBox("Tem certeza de que deseja excluir o tipo de fase selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            SQL = ""
            SQL = "DELETE "
            SQL = SQL & "FROM " & classPrincipal.strBD_Medicao & ".`tipo_fase` "
            SQL = SQL & "WHERE `id` = " & txtCodigoControle.Text & " "

            If classMySQL.Executar(SQL, True, True, QTDLinhasAfetadas) Then
                ' Limpar(False) clears the deleted record and moves focus to the code field for
                ' the next lookup.
                Limpar(False)
                MsgBox("Tipo de fase excluído com sucesso!", MsgBoxStyle.Information)
            Else
                MsgBox("Ocorreu um erro ao excluir o tipo de fase!", MsgBoxStyle.Critical)
            End If

        End If
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' Passes this form and the name of its public LocalizarTipoFase method to the search.
        modPesquisa.PesquisarTipoFase(Me, "LocalizarTipoFase", "")
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroTipoFase_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Expects the form to have been shown with an Owner, which is brought back to the front.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmCadastroTipoFase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+L trigger the matching buttons. Escape without Ctrl
        ' closes the form. Each handled key is suppressed so it isn't typed into the focused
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

    Private Sub frmCadastroTipoFase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The delete button is shown only when the login is exactly "admin".
        btExcluir.Visible = (classPrincipal.usuario.login = "admin")
    End Sub

    ''' <summary>
    ''' Both checkboxes default to checked. pNovoRegistro chooses the focus: the description field
    ''' for a new entry, otherwise the code field.
    ''' </summary>
    Private Sub Limpar(ByVal pNovoRegistro As Boolean)
        txtCodigoControle.Clear()
        txtCodigo.Clear()

        chkAtivo.Checked = True
        chk_Croqui.Checked = True
        txtDescricao.Clear()

        lbAlteracao.Text = ""

        If pNovoRegistro Then
            txtDescricao.Select()
        Else
            txtCodigo.Select()
        End If
    End Sub

    Public Sub LocalizarTipoFase(ByVal pIdTipoFase As Integer)
        Dim SQL As String = ""
        Dim rs As New ADODB.Recordset

        ' Clearing first leaves the form empty, not showing the previous record, when the id isn't
        ' found or the query fails.
        Limpar(False)

        SQL = "SELECT `descricao`, `croqui`, `ativo`, `data_hora_usuario` "
        SQL = SQL & "FROM " & classPrincipal.strBD_Medicao & ".`tipo_fase` "
        SQL = SQL & "WHERE `id` = " & pIdTipoFase & " "

        If classMySQL.Consultar(SQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                ' The id is stored only when a row is found, so a failed lookup still counts as a
                ' new record on save.
                txtCodigoControle.Text = Format(pIdTipoFase, "00000")
                txtCodigo.Text = txtCodigoControle.Text

                txtDescricao.Text = rs.Fields("descricao").Value.ToString
                chk_Croqui.Checked = rs.Fields("croqui").Value
                chkAtivo.Checked = rs.Fields("ativo").Value

                ' A null timestamp leaves the label blank, as Limpar set it.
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
                ' The text is converted implicitly to the Integer parameter. An empty field is
                ' skipped.
                LocalizarTipoFase(txtCodigo.Text)
            End If
        End If

        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            ' F3 opens the same search as the search button.
            modPesquisa.PesquisarTipoFase(Me, "LocalizarTipoFase", "")
        End If
    End Sub


    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        classPrincipal.SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        ' Selecting all on focus lets typing replace the whole description.
        txtDescricao.SelectAll()
    End Sub

End Class
