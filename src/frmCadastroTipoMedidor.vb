' Maintains meter-type records in the tipo_medidor table of the measurement database, letting the
' user create, edit, delete and look them up. The hidden txtCodigoControle box is the shared
' state: while it is empty a save inserts a new row, and once it holds an id a save updates that
' row and delete can target it. Records are loaded by LocalizarTipoMedidor, which is called from
' the code box on Enter and whose name is also handed as a string to PesquisarTipoMedidor. Limpar
' resets every field between records, and the keyboard shortcuts go through the toolbar buttons'
' PerformClick, so keys and mouse share one path.
Imports Modulos

Public Class frmCadastroTipoMedidor

#Region "Botões da Barra de Ferramentas"

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        ' Clearing the control id makes the next save an INSERT, and focus goes to the
        ' description.
        Call Limpar(True)
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        ' Only a completely empty description blocks the save; text made of spaces passes this
        ' check.
        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite o tipo de medidor!", vbExclamation)
            txtDescricao.Select()
            Exit Sub
        End If
        Dim strSQL As String = ""
        ' Both branches share one SET clause below, since MySQL accepts the INSERT ... SET form as
        ' well as UPDATE ... SET.
        If txtCodigoControle.Text = "" Then
            strSQL = "INSERT INTO " & classPrincipal.strBD_Medicao & ".`tipo_medidor` SET "
        Else
            strSQL = "UPDATE " & classPrincipal.strBD_Medicao & ".`tipo_medidor` SET "
        End If
        ' Backslashes are doubled before quotes are doubled, so a description such as O'Neil\x is
        ' sent as O''Neil\\x and MySQL stores it exactly as typed.
        strSQL = strSQL & "`descricao` = '" & Replace(Replace(txtDescricao.Text, "\", "\\"), "'", "''") & "', "
        ' Concatenating a Boolean yields True or False, which MySQL reads as the keywords TRUE and
        ' FALSE, that is 1 and 0.
        strSQL = strSQL & "`croqui` = " & chk_Croqui.Checked & ", "
        strSQL = strSQL & "`ativo` = " & chkAtivo.Checked & ", "
        strSQL = strSQL & "`id_usuario` = " & classPrincipal.usuario.id & ", "
        ' The timestamp comes from the client clock, in the text layout MySQL accepts for DATETIME
        ' values.
        strSQL = strSQL & "`data_hora_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "
        If txtCodigoControle.Text <> "" Then
            ' The control box holds a zero-padded id such as 00012, which MySQL compares as the
            ' number 12.
            strSQL = strSQL & "WHERE `id` = " & txtCodigoControle.Text & " "
        End If
        If classMySQL.Executar(strSQL, True, True, 0) Then
            ' After an insert, the new id is read back and padded, so 7 becomes 00007; filling the
            ' control box here makes a second save update this row instead of inserting a
            ' duplicate.
            If txtCodigoControle.Text = "" Then txtCodigoControle.Text = Format(classPrincipal.GetLastInsertID("tipo_medidor"), "00000")
            txtCodigo.Text = txtCodigoControle.Text
            ' The label shows the client time of the save rather than rereading the stored value.
            lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", às " & Format(Now, "HH:mm") & "hs"
            MsgBox("Tipo de medidor gravado com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Ocorreu um erro ao gravar o tipo de Medidor", vbExclamation)
        End If
        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        If txtCodigoControle.Text = "" Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir o tipo de medidor selecionado?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = _
        MsgBoxResult.Yes Then
            Dim strSQL As String = ""
            strSQL = "DELETE "
            strSQL = strSQL & "FROM " & classPrincipal.strBD_Medicao & ".`tipo_medidor` "
            strSQL = strSQL & "WHERE `id` = " & txtCodigoControle.Text & " "
            If classMySQL.Executar(strSQL, True, True, 0) Then
                ' Limpar(False) empties the control id so that a later save cannot target the
                ' deleted row, and it returns focus to the code box.
                Call Limpar(False)
                MsgBox("Tipo de medidor excluído com sucesso!", vbInformation)
            Else
                MsgBox("Ocorreu um erro ao excluir o tipo de Medidor!", vbExclamation)
            End If
        End If
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        PesquisarTipoMedidor(Me, "LocalizarTipoMedidor", "")
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

#End Region

    Private Sub frmCadastroTipoMedidor_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Owner is dereferenced here, so the form has to be shown with an owner set.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmCadastroTipoMedidor_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' PerformClick raises Click only when the button can be selected, so Ctrl+E does nothing
        ' for users whose delete button is hidden.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    ' Suppressing the key press keeps the letter from also being typed into the
                    ' focused text box.
                    e.SuppressKeyPress = True
                    Me.btNovo.PerformClick()
                Case Keys.S
                    e.SuppressKeyPress = True
                    Me.btSalvar.PerformClick()
                Case Keys.E
                    e.SuppressKeyPress = True
                    Me.btExcluir.PerformClick()
                Case Keys.P
                    e.SuppressKeyPress = True
                    Me.btPesquisar.PerformClick()
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    Me.btFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub frmCadastroTipoMedidor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.btExcluir.Visible = (classPrincipal.usuario.login = "admin")
    End Sub

    Private Sub Limpar(ByVal pNovoRegistro As Boolean)
        Me.txtCodigoControle.Clear()
        Me.txtCodigo.Clear()
        ' A new record starts with both Ativo and Croqui checked; the parameter only decides where
        ' focus lands.
        Me.chkAtivo.Checked = True
        Me.chk_Croqui.Checked = True
        Me.txtDescricao.Clear()
        Me.lbAlteracao.Text = ""

        If pNovoRegistro Then
            Me.txtDescricao.Select()
        Else
            Me.txtCodigo.Select()
        End If
    End Sub

    Public Sub LocalizarTipoMedidor(ByVal pIdTipoMedidor As Integer)
        Dim strSQL As String = ""
        Dim oRs As ADODB.Recordset = New ADODB.Recordset
        ' Clearing first means an id with no matching row leaves a blank form with an empty
        ' control id, so a save would then insert.
        Call Limpar(False)
        strSQL = "SELECT `descricao`, `croqui`, `ativo`, `data_hora_usuario` "
        strSQL = strSQL & "FROM " & classPrincipal.strBD_Medicao & ".`tipo_medidor` "
        strSQL = strSQL & "WHERE `id` = " & pIdTipoMedidor & " "
        If classMySQL.Consultar(strSQL, oRs, True, True) Then
            If oRs.RecordCount > 0 Then
                ' The id shown is formatted from the parameter, not read from the row.
                Me.txtCodigoControle.Text = Format(pIdTipoMedidor, "00000")
                Me.txtCodigo.Text = txtCodigoControle.Text
                Me.txtDescricao.Text = oRs.Fields("descricao").Value.ToString
                ' The stored column values are converted implicitly to Boolean.
                Me.chk_Croqui.Checked = oRs.Fields("croqui").Value
                Me.chkAtivo.Checked = oRs.Fields("ativo").Value
                ' When data_hora_usuario is NULL, the label stays empty.
                If Not IsDBNull(oRs.Fields("data_hora_usuario").Value) Then Me.lbAlteracao.Text = "Última alteração: " & Format(oRs.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(oRs.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
            End If
        End If
        Me.txtCodigo.Select()
        Me.txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCodigo.Text <> "" Then
                e.SuppressKeyPress = True
                ' The text is converted implicitly to the Integer parameter.
                Call LocalizarTipoMedidor(txtCodigo.Text)
            End If
        End If
        ' F3 opens the same search as the toolbar button.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarTipoMedidor(Me, "LocalizarTipoMedidor", "")
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        classPrincipal.SomenteInteger(e.KeyChar, Me.txtCodigo, False)
    End Sub

    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        ' Selecting all on focus lets typing replace the whole description.
        txtDescricao.SelectAll()
    End Sub

End Class
