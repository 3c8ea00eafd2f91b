' Maintains rows of the `fabricante` table in the database schema whose name is passed to the
' constructor and prefixed to every query. txtCodigoControle holds the id of the loaded row: when
' it is empty, Save runs an INSERT, and otherwise Save runs an UPDATE and Delete runs a DELETE for
' that id. Rows are loaded by LocalizarFabricante, which is reached by pressing Enter in the code
' box or through modPesquisa, which receives this form and that method's name. Limpar resets all
' fields, and the KeyDown handler maps Ctrl shortcuts and Escape onto the buttons.
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports Apoio
Imports Medicao.UI.modPesquisa
Imports ADODB


Public Class frmCadastroFabricante
    ''' <summary>
    ''' Schema name set once in the constructor and concatenated into each SQL statement as
    ''' schema.`fabricante`.
    ''' </summary>
    Dim bd_medicao As String

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        Limpar(True)
    End Sub

    Public Sub New(ByVal pStrBD_Medicao As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bd_medicao = pStrBD_Medicao
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        ' Only the description is required; an empty sigla is saved as an empty string.
        If txtDescricao.Text = "" Then
            MsgBox("Por favor, digite a descrição do fabricante!", MsgBoxStyle.Exclamation)
            txtDescricao.Select()
        Else
            Dim SQL As String
            Dim mConsulta As Boolean
            Dim mLinhasAfetadas As Integer

            SQL = ""
            ' An empty control code means no row is loaded, so the same SET clause serves both
            ' INSERT and UPDATE.
            If txtCodigoControle.Text = "" Then
                SQL = "INSERT INTO " & bd_medicao & ".`fabricante` SET "
            Else
                SQL = "UPDATE " & bd_medicao & ".`fabricante` SET "
            End If
            ' Backslashes are doubled before quotes are doubled, so O'Neil becomes O''Neil and a
            ' single \ becomes \\ inside the literal.
            SQL &= "`sigla` = '" & txtSigla.Text.Replace("\", "\\").Replace("'", "''") & "', "
            SQL &= "`descricao` = '" & txtDescricao.Text.Replace("\", "\\").Replace("'", "''") & "', "
            ' The Boolean is concatenated as its VB string form, True or False, which MySQL reads
            ' as a boolean literal.
            SQL &= "`croqui` = " & chk_Croqui.Checked & ", "
            SQL &= "`ativo` = " & chkAtivo.Checked & ", "
            SQL &= "`id_usuario` = " & usuario.id & ", "
            SQL &= "`data_hora_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "
            If txtCodigoControle.Text <> "" Then
                ' The id comes from the zero-padded control text, so "00042" yields WHERE `id` =
                ' 00042, which MySQL compares numerically as 42.
                SQL &= "WHERE `id` = " & txtCodigoControle.Text & " "
            End If

            mConsulta = classMySQL.Executar(SQL, True, True, mLinhasAfetadas)

            If mConsulta Then
                If txtCodigoControle.Text = "" Then
                    ' On insert, the new id is obtained from GetLastInsertID and padded to five
                    ' digits, so 7 becomes "00007". Later saves on this form then become UPDATEs
                    ' of that row.
                    txtCodigoControle.Text = Format(GetLastInsertID(bd_medicao & ".fabricante"), "00000")
                End If
                txtCodigo.Text = txtCodigoControle.Text
                ' The label shows local time here, while LocalizarFabricante reads the stored
                ' data_hora_usuario.
                lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", às " & Format(Now, "HH:mm") & "hs"
                MsgBox("Fabricante gravado com sucesso!", MsgBoxStyle.Information)
            Else
                MsgBox("Ocorreu um erro ao gravar o fabricante", MsgBoxStyle.Exclamation)
            End If
            txtCodigo.Select()
            txtCodigo.SelectAll()

        End If
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        ' Without a loaded row there is nothing to delete, so no prompt is shown.
        If txtCodigoControle.Text = "" Then
            'não faz nada
        Else
            If MsgBox("Tem certeza de que deseja excluir o fabricante selecionado?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Dim SQL As String
                Dim mConsulta As Boolean
                Dim mLinhasAfetadas As Integer

                SQL = ""
                SQL = "DELETE "
                SQL &= "FROM " & bd_medicao & ".`fabricante` "
                SQL &= "WHERE `id` = " & txtCodigoControle.Text & " "

                mConsulta = classMySQL.Executar(SQL, True, True, mLinhasAfetadas)

                If mConsulta Then
                    ' After deleting, the form is cleared and focus returns to the code box, ready
                    ' for another lookup.
                    Limpar(False)

                    MsgBox("Fabricante excluído com sucesso!", MsgBoxStyle.Information)
                Else
                    MsgBox("Ocorreu um erro ao excluir o fabricante!", MsgBoxStyle.Exclamation)
                End If
            End If
        End If
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' Passes this form and the name of its public lookup method, so the chosen row can be
        ' loaded through LocalizarFabricante.
        modPesquisa.PesquisarFabricante(Me, "LocalizarFabricante", bd_medicao, "")
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroFabricante_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Brings the owner form back to the front, then disposes this instance after it closes.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmCadastroFabricante_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+L trigger New, Save, Delete and Search. Suppressing the
        ' key press keeps the letter out of the focused text box.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    e.SuppressKeyPress = True
                    Call btNovo.PerformClick()
                Case Keys.S
                    e.SuppressKeyPress = True
                    Call btSalvar.PerformClick()
                Case Keys.E
                    e.SuppressKeyPress = True
                    Call btExcluir.PerformClick()
                Case Keys.L
                    e.SuppressKeyPress = True
                    Call btPesquisar.PerformClick()
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    Call btFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub frmCadastroFabricante_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Delete is shown only when usuario.login is exactly "admin", although Ctrl+E still calls
        ' PerformClick.
        Me.btExcluir.Visible = (usuario.login = "admin")
    End Sub

    ''' <summary>
    ''' pNovoRegistro only decides focus: description for a new entry, code box after a delete or
    ''' before a lookup.
    ''' </summary>
    Private Sub Limpar(ByVal pNovoRegistro As Boolean)
        txtCodigoControle.Clear()
        txtCodigo.Clear()
        txtSigla.Clear()
        ' New entries default to croqui and ativo both checked.
        chk_Croqui.Checked = True
        chkAtivo.Checked = True
        txtDescricao.Clear()

        lbAlteracao.Text = ""
        If pNovoRegistro Then
            txtDescricao.Select()
        Else
            txtCodigo.Select()
        End If
    End Sub

    Public Sub LocalizarFabricante(ByVal pIdFabricante As Integer)
        Dim SQL As String = ""
        Dim rs As New Recordset

        ' Clearing first means an id with no matching row leaves a blank form rather than the
        ' previous record's data.
        Limpar(False)

        SQL = "SELECT `sigla`, `descricao`, `croqui`, `ativo`, `data_hora_usuario` "
        SQL &= "FROM " & bd_medicao & ".`fabricante` "
        SQL &= "WHERE `id` = " & pIdFabricante & " "

        If classMySQL.Consultar(SQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                ' The code boxes are filled only when a row exists, so a failed lookup keeps the
                ' form in new-record state.
                txtCodigoControle.Text = Format(pIdFabricante, "00000")
                txtCodigo.Text = txtCodigoControle.Text
                txtSigla.Text = rs.Fields("sigla").Value.ToString
                txtDescricao.Text = rs.Fields("descricao").Value.ToString
                chk_Croqui.Checked = rs.Fields("croqui").Value
                chkAtivo.Checked = rs.Fields("ativo").Value
                ' A NULL timestamp leaves the label empty, because Limpar has already cleared it.
                If IsDBNull(rs.Fields("data_hora_usuario").Value) = False Then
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
                ' The text is implicitly converted to Integer for the call; an empty box is
                ' skipped so that no conversion of "" is attempted.
                LocalizarFabricante(txtCodigo.Text)
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            ' F3 opens the same search as the Search button.
            modPesquisa.PesquisarFabricante(Me, "LocalizarFabricante", bd_medicao, "")
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        txtDescricao.SelectAll()
    End Sub
End Class
