Imports System.Windows.Forms
Imports Modulos

''' <summary>
''' Edits one row of the ramal_material table in the schema named by bd_medicao. Two text boxes hold
''' the record's id: txtCodigoControle holds the id of the loaded record, and txtCodigo holds the id
''' the user types. Only txtCodigoControle decides whether Save inserts or updates and which row
''' Delete removes, so typing a code without pressing Enter changes neither.
''' </summary>
Public Class frmCadastroMaterial

#Region "DECLARAÇÕES"
    ''' <summary>
    ''' Schema name put in front of every table reference in the SQL below, as
    ''' schema.`ramal_material`; it is set once by the constructor.
    ''' </summary>
    Private bd_medicao As String
#End Region

    Public Sub New(ByVal pStrBD_Medicao As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bd_medicao = pStrBD_Medicao

    End Sub

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Call Limpar(True)
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        ' The description is the only required field; the sigla may be saved empty.
        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite a descrição do material!", vbExclamation)
            txtDescricao.Select()
        Else
            Dim sSQL As String = ""
            ' An empty control id means no record is loaded, so a new row is created with MySQL's
            ' INSERT ... SET form, which reuses the same column list as the UPDATE.
            If txtCodigoControle.Text = "" Then
                sSQL = "INSERT INTO " & bd_medicao & ".`ramal_material` SET "
            Else
                sSQL = "UPDATE " & bd_medicao & ".`ramal_material` SET "
            End If
            ' Backslashes are doubled before quotes are doubled, so that the backslashes added for
            ' escaping are not themselves doubled again; for example a\'b becomes a\\''b inside
            ' the quoted literal.
            sSQL = sSQL & "`descricao` = '" & Replace(Replace(txtDescricao.Text, "\", "\\"), "'", "''") & "', "
            sSQL = sSQL & "`sigla` = '" & Replace(Replace(txtSigla.Text, "\", "\\"), "'", "''") & "', "
            ' Concatenating the Boolean writes the words True or False, which MySQL reads as its
            ' boolean literals 1 and 0.
            sSQL = sSQL & "`ativo` = " & chkAtivo.Checked & ", "
            sSQL = sSQL & "`id_usuario` = " & classPrincipal.usuario.id & ", "
            sSQL = sSQL & "`data_hora_usuario` = '" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "' "
            If txtCodigoControle.Text <> "" Then
                sSQL = sSQL & "WHERE `id` = " & txtCodigoControle.Text & " "
            End If
            ' The returned Boolean is taken as success; on failure the form keeps its values and
            ' its control id, so the user can retry.
            If classMySQL.Executar(sSQL, True, True, 0) Then
                If txtCodigoControle.Text = "" Then
                    ' After an insert the new row's id, as returned by GetLastInsertID, becomes
                    ' the control id, so the next Save on this form updates that row instead of
                    ' inserting again.
                    txtCodigoControle.Text = classPrincipal.GetLastInsertID("ramal_material")
                End If
                txtCodigo.Text = txtCodigoControle.Text
                lbAlteracao.Text = "Última alteração: " & Format(Now(), "dd/MM/yyyy") & ", às " & Format(Now(), "HH:mm") & "hs"
                MsgBox("Material gravado com sucesso!", vbInformation)
            Else
                MsgBox("Ocorreu um erro ao gravar o material!", vbCritical)
            End If
            ' Focus goes back to the code field with its text selected, ready for the next lookup.
            Call txtCodigo.Select()
            txtCodigo.SelectAll()
        End If
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        ' Without a loaded record there is nothing to delete, so the click is ignored without a
        ' prompt.
        If txtCodigoControle.Text = "" Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir o material selecionado?", vbQuestion + vbYesNo) = vbYes Then
            Dim sSQL As String = ""
            sSQL = "DELETE "
            sSQL = sSQL & "FROM " & bd_medicao & ".`ramal_material` "
            sSQL = sSQL & "WHERE `id` = " & txtCodigoControle.Text & " "
            If classMySQL.Executar(sSQL, True, True, 0) Then
                Call Limpar(False)
                MsgBox("Material excluído com sucesso!", vbInformation)
            Else
                MsgBox("Ocorreu um erro ao excluir o material!", vbCritical)
            End If
        End If
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' The callback method is passed by its name as text, so renaming LocalizarMaterial would
        ' not be caught at compile time.
        Call PesquisarMaterialRamal(Me, "LocalizarMaterial", bd_medicao, "")
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroMaterial_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form must be opened with an owner, because Owner is used here without a check.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+L run the matching buttons, and Escape closes the form.
    ''' PerformClick does nothing while a button is hidden, so Ctrl+E has no effect for users who
    ''' cannot see Delete.
    ''' </summary>
    Private Sub frmCadastroMaterial_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.N
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()

                Case System.Windows.Forms.Keys.S
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()

                Case System.Windows.Forms.Keys.E
                    e.SuppressKeyPress = True
                    btExcluir.PerformClick()

                Case System.Windows.Forms.Keys.L
                    e.SuppressKeyPress = True
                    btPesquisar.PerformClick()
            End Select
        Else
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub frmCadastroMaterial_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Only the login "admin" sees the Delete button.
        btExcluir.Visible = (classPrincipal.usuario.login = "admin")
    End Sub

    ''' <summary>
    ''' Resets every field, with Ativo checked as the default for a new record. The flag chooses the
    ''' focus: the description field when starting a new entry, and the code field after a delete or
    ''' before a lookup.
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

    Sub LocalizarMaterial(ByVal pIdMaterial As Integer)
        Dim sSQL As String = ""
        Dim RS As New ADODB.Recordset
        ' Clearing first means that an id with no matching row leaves an empty form with no record
        ' loaded.
        Call Limpar(False)
        sSQL = "SELECT `descricao`, `sigla`, `ativo`, `data_hora_usuario` "
        sSQL = sSQL & "FROM " & bd_medicao & ".`ramal_material` "
        sSQL = sSQL & "WHERE `id` = " & pIdMaterial & " "
        If classMySQL.Consultar(sSQL, RS, True, True) Then
            If RS.RecordCount > 0 Then
                txtCodigoControle.Text = pIdMaterial
                txtCodigo.Text = txtCodigoControle.Text
                txtDescricao.Text = RS.Fields("descricao").Value.ToString
                txtSigla.Text = RS.Fields("sigla").Value.ToString
                ' The column value is converted implicitly to Boolean, so 0 unchecks the box and
                ' any other number checks it.
                chkAtivo.Checked = RS.Fields("ativo").Value
                ' The last-change label is filled only when the timestamp column is not NULL.
                If Not IsDBNull(RS.Fields("data_hora_usuario").Value) Then lbAlteracao.Text = "Última alteração: " & Format(RS.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(RS.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
            End If
        End If
        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        ' Enter with an empty code does nothing; otherwise the typed code is converted with CInt
        ' and loaded.
        If e.KeyCode = Keys.Enter Then
            If txtCodigo.Text <> "" Then
                e.SuppressKeyPress = True
                LocalizarMaterial(CInt(txtCodigo.Text))
            End If
        End If
        ' F3 opens the same search as the Pesquisar button.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarMaterialRamal(Me, "LocalizarMaterial", bd_medicao, "")
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        classPrincipal.SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    ''' <summary>
    ''' Selecting all on focus lets typed text replace the current value.
    ''' </summary>
    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        txtDescricao.SelectAll()
    End Sub

    Private Sub txtSigla_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtSigla.GotFocus
        txtSigla.SelectAll()
    End Sub

End Class
