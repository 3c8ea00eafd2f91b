' Maintains rows of the `disjuntor` table in the database whose name is passed to the constructor,
' with create, edit, lookup and delete actions. txtCodigoControle holds the id of the loaded row
' and drives everything: empty means no row is loaded, so Save inserts, otherwise Save updates and
' Delete removes that id. LocalizarDisjuntor fills the form from a SELECT, and its name is passed
' as a string to PesquisarDisjuntor so a search can load its result back into this form. Limpar
' resets the fields before every load, on New and after a delete.
Option Strict On
Option Explicit On

Imports ADODB
Imports Modulos
Imports Modulos.classPrincipal

Public Class frmCadastroDisjuntor

    ''' <summary>
    ''' Database name prefixed to every table reference in the SQL; only the constructor sets it.
    ''' </summary>
    Private bd_medicao As String

    Private Sub btNovo_Click(sender As System.Object, e As System.EventArgs) Handles btNovo.Click
        Limpar(True)
    End Sub

    Public Sub New(ByVal pStrBD_Medicao As String)

        ' Esta chamada é requerida pelo Windows Form Designer.
        InitializeComponent()

        ' Adicione qualquer inicialização após a chamada a InitializeComponent().
        ' Definir o nome do banco de dados do aplicativo que será utilizado
        bd_medicao = pStrBD_Medicao

    End Sub

    Private Sub btSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btSalvar.Click
        ' The description is the only required field; an empty one stops the save before any SQL
        ' is built.
        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite a descrição do disjuntor!", MsgBoxStyle.Exclamation)
            txtDescricao.Select()
            Exit Sub
        End If

        Dim strSQL As String = ""
        ' One SET list serves both statements, because MySQL also accepts INSERT ... SET; only the
        ' WHERE clause below differs.
        If txtCodigoControle.Text = "" Then
            strSQL = "INSERT INTO " & bd_medicao & ".`disjuntor` SET "
        Else
            strSQL = "UPDATE " & bd_medicao & ".`disjuntor` SET "
        End If
        ' Backslashes and single quotes are doubled so the text stays inside the string literal,
        ' e.g. O'Neil\x becomes O''Neil\\x.
        strSQL = strSQL & "`descricao` = '" & Replace(Replace(txtDescricao.Text, "\", "\\"), "'", "''") & "', "
        ' CStr of a Boolean yields True or False, which MySQL reads as 1 or 0.
        strSQL = strSQL & "`ativo` = " & CStr(chkAtivo.Checked) & ", "
        strSQL = strSQL & "`id_usuario` = " & CStr(usuario.id) & ", "
        strSQL = strSQL & "`data_hora_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "
        If txtCodigoControle.Text <> "" Then
            ' Only an update gets a WHERE; the padded id such as 00012 is still read by MySQL as
            ' the number 12.
            strSQL = strSQL & "WHERE `id` = " & txtCodigoControle.Text & " "
        End If
        If classMySQL.Executar(strSQL, True, True, 0) Then
            If txtCodigoControle.Text = "" Then
                ' After an insert the new id is fetched and padded to five digits, e.g. 7 becomes
                ' 00007. Setting it here makes the next Save update this row instead of inserting
                ' it again.
                txtCodigoControle.Text = Format(GetLastInsertID(bd_medicao & ".`disjuntor`"), "00000")
            End If
            txtCodigo.Text = txtCodigoControle.Text
            ' Same label format that LocalizarDisjuntor builds from the stored timestamp.
            lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", às " & Format(Now, "HH:mm") & "hs"
            MsgBox("Disjuntor gravado com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Ocorreu um erro ao gravar o disjuntor!", MsgBoxStyle.Critical)
        End If
        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    Private Sub btExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btExcluir.Click
        ' With no row loaded there is nothing to delete.
        If txtCodigoControle.Text = "" Then
            Exit Sub
        End If

        ' Any answer other than Yes cancels the delete.
        If Not MsgBox("Tem certeza de que deseja excluir o disjuntor selecionado?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Exit Sub

        Dim strSQL As String = ""
        strSQL = "DELETE "
        strSQL = strSQL & "FROM " & bd_medicao & ".`disjuntor` "
        strSQL = strSQL & "WHERE `id` = " & txtCodigoControle.Text & " "
        If classMySQL.Executar(strSQL, True, True, 0) Then
            ' Clearing the control code means a later Save inserts a new row rather than updating
            ' the deleted id.
            Limpar(False)
            MsgBox("Disjuntor excluído com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Ocorreu um erro ao excluir o disjuntor!", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub btPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btPesquisar.Click
        PesquisarDisjuntor(Me, "LocalizarDisjuntor", bd_medicao, "")
    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroDisjuntor_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Brings the owning form forward, then releases this form's resources.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmCadastroDisjuntor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+N, S, E and L trigger the matching buttons. SuppressKeyPress keeps the letter from
        ' also being typed into the focused box.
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

    Private Sub frmCadastroDisjuntor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----------------------------------------------------------------
        'Carregar as configurações
        '-----------------------------------------------------------------
        Me.btExcluir.Visible = (usuario.login = "admin")

    End Sub

    ''' <summary>
    ''' The parameter only chooses where focus lands: the description for a new entry, the code box
    ''' for a lookup. New rows default to active.
    ''' </summary>
    Private Sub Limpar(ByVal pNovoRegistro As Boolean)
        txtCodigoControle.Clear()
        txtCodigo.Clear()
        chkAtivo.Checked = True
        txtDescricao.Clear()

        lbAlteracao.Text = ""

        If pNovoRegistro Then
            txtDescricao.Select()
        Else
            txtCodigo.Select()
        End If
    End Sub

    Public Sub LocalizarDisjuntor(ByVal pIdDisjuntor As Integer)
        Dim strSQL As String = ""
        Dim rsdados As New ADODB.Recordset
        '------------------------------------------------------------------
        'Limpar a tela
        '------------------------------------------------------------------
        Limpar(False)

        strSQL = "SELECT `descricao`, `ativo`, `data_hora_usuario` "
        strSQL = strSQL & "FROM " & bd_medicao & ".`disjuntor` "
        strSQL = strSQL & "WHERE `id` = " & CStr(pIdDisjuntor) & " "
        If classMySQL.Consultar(strSQL, rsdados, True, True) Then
            If rsdados.RecordCount > 0 Then
                ' The code shown comes from the requested id, padded to five digits, not from the
                ' recordset.
                txtCodigoControle.Text = Format(pIdDisjuntor, "00000")
                txtCodigo.Text = txtCodigoControle.Text
                txtDescricao.Text = rsdados("descricao").Value.ToString()
                chkAtivo.Checked = CBool(rsdados("ativo").Value)
                ' A null timestamp leaves the label empty.
                If Not IsDBNull(rsdados("data_hora_usuario").Value) Then
                    lbAlteracao.Text = "Última alteração: " & Format(rsdados("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(rsdados("data_hora_usuario").Value, "HH:mm") & "hs"
                End If
            End If
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        ' Enter with a non-empty code loads that id; an empty box does nothing.
        If e.KeyCode = Keys.Return Then
            If txtCodigo.Text <> "" Then
                e.SuppressKeyPress = True
                LocalizarDisjuntor(CInt(txtCodigo.Text))
            End If
        End If
        ' F3 opens the same search as the search button.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarDisjuntor(Me, "LocalizarDisjuntor", bd_medicao, "")
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtDescricao_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtDescricao.GotFocus
        txtDescricao.SelectAll()
    End Sub

End Class
