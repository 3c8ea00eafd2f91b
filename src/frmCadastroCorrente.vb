' Maintains rows of the `corrente` table inside the schema whose name is passed to the
' constructor, each row holding a minimum and maximum current, a unit, a description and an active
' flag. A record is loaded by typing its code and pressing Enter or through the search dialog,
' both ending in LocalizarCorrente, which stores the row id in txtCodigoControle. Save and delete
' read that same control, so an empty value means "new record" and a filled one targets that id.
' MontaDescricao rebuilds the description whenever either current or the unit changes, and Limpar
' resets the fields between records.
Imports Modulos

Public Class frmCadastroCorrente

#Region " Variáveis "

    ''' <summary>
    ''' Schema name prefixed to the table in every query here, set once by the constructor.
    ''' </summary>
    Private bd_medicao As String

#End Region

#Region " Botões da ToolStrip "

    ''' <summary>
    ''' Botão de novo registro
    ''' </summary>
    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click

        ' Clears everything including the stored id, so the next save becomes an INSERT, and puts
        ' the cursor on the minimum current.
        Limpar(True)

    End Sub

    ''' <summary>
    ''' Botão de salvar
    ''' </summary>
    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click

        Dim strSql As String
        Dim intAffectedRows As Integer

        If (txtCorrenteMinima.Text = "") Then
            MsgBox("Por favor, digite a corrente mínima!", MsgBoxStyle.Exclamation, Nothing)
            txtCorrenteMinima.Select()
            Exit Sub
        End If
        If (txtCorrenteMaxima.Text = "") Then
            MsgBox("Por favor, digite a corrente máxima!", MsgBoxStyle.Exclamation, Nothing)
            txtCorrenteMaxima.Select()
            Exit Sub
        End If
        ' Compares the values as numbers, not as text, so "9" and "10" are ordered correctly (9 <
        ' 10).
        If (Convert.ToDouble(txtCorrenteMinima.Text) > Convert.ToDouble(txtCorrenteMaxima.Text)) Then
            MsgBox("A corrente mínima não pode ser maior do que a corrente máxima!", MsgBoxStyle.Exclamation, Nothing)
            txtCorrenteMinima.Select()
            Exit Sub
        End If
        If (cbUnidade.SelectedIndex = -1) Then
            MsgBox("Por favor, selecione a unidade de medida!", MsgBoxStyle.Exclamation, Nothing)
            cbUnidade.Select()
            Exit Sub
        End If


        'se for novo registro
        strSql = ""
        ' txtCodigoControle is filled only by a successful load or save, so an empty value selects
        ' INSERT and a filled one selects UPDATE of that id; both use the same SET list below.
        If (txtCodigoControle.Text = "") Then
            strSql = "INSERT INTO " & bd_medicao & ".`corrente` SET "
        Else
            strSql = "UPDATE " & bd_medicao & ".`corrente` SET "
        End If

        'campos
        strSql &= "`descricao` = '" & txtDescricao.Text.Replace("\", "\\").Replace("'", "''") & "', "
        strSql &= "`corrente_minima` = " & classPrincipal.SetDoubleMySql(txtCorrenteMinima.Text) & ", "
        strSql &= "`corrente_maxima` = " & classPrincipal.SetDoubleMySql(txtCorrenteMaxima.Text) & ", "
        strSql &= "`unidade` = '" & cbUnidade.SelectedItem.ToString.Replace("\", "\\").Replace("'", "''") & "', "
        ' The Boolean is concatenated as its text form, True or False.
        strSql &= "`ativo` = " & chkAtivo.Checked & ", "
        ' Both statements record the logged-in user and the current time as the last change.
        strSql &= "`id_usuario` = " & classPrincipal.usuario.id & ", "
        strSql &= "`data_hora_usuario` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "

        'where
        If (txtCodigoControle.Text <> "") Then strSql &= "WHERE `id` = " & CInt(txtCodigoControle.Text) & " "

        If (classMySQL.Executar(strSql, True, True, intAffectedRows)) Then
            ' After an INSERT the new id is shown zero-padded to five digits, e.g. 42 becomes
            ' "00042", which also switches later saves to UPDATE.
            If (txtCodigoControle.Text = "") Then txtCodigoControle.Text = Format(classPrincipal.GetLastInsertID("corrente"), "00000")
            txtCodigo.Text = txtCodigoControle.Text

            lbAlteracao.Text = "Última alteração: " & Format(Now, "dd/MM/yyyy") & ", às " & Format(Now, "HH:mm") & "hs"
            MsgBox("Corrente gravada com sucesso!", MsgBoxStyle.Information, Nothing)
        Else
            MsgBox("Ocorreu um erro ao gravar a corrente", MsgBoxStyle.Exclamation, Nothing)
        End If

        ' Focus returns to the code field whether the save succeeded or not.
        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    ''' <summary>
    ''' Botão de excluir
    ''' </summary>
    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click

        Dim strSql As String
        Dim intAffectedRows As Integer

        ' Nothing to delete until a record has been loaded or saved.
        If (txtCodigoControle.Text = "") Then
            Exit Sub
        End If

        If (MsgBox("Tem certeza de que deseja excluir a corrente selecionada?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Nothing) = MsgBoxResult.Yes) Then

            strSql = ""
            strSql = "DELETE "
            strSql &= "FROM " & bd_medicao & ".`corrente` "
            strSql &= "WHERE `id` = " & CInt(txtCodigoControle.Text) & " "

            If (classMySQL.Executar(strSql, True, True, intAffectedRows)) Then
                ' Limpar(False) drops the deleted id and puts the cursor back in the code field
                ' for the next lookup.
                Limpar(False)
                MsgBox("Corrente excluída com sucesso!", MsgBoxStyle.Information, Nothing)
            Else
                MsgBox("Ocorreu um erro ao excluir a corrente!", MsgBoxStyle.Critical, Nothing)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Botão de pesquisar
    ''' </summary>
    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click

        ' The form and the name "LocalizarCorrente" are handed to the search, which is why that
        ' method is Public.
        modPesquisa.PesquisarCorrente(Me, "LocalizarCorrente", bd_medicao, "")

    End Sub

    ''' <summary>
    ''' Botão de fechar
    ''' </summary>
    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

#End Region

#Region " ComboBox da Unidade "

    Private Sub cbUnidade_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUnidade.SelectedIndexChanged

        ' Changing the unit rebuilds the description like editing either current does.
        MontaDescricao()

    End Sub

#End Region

#Region " Métodos do Formulário "

    Private Sub frmCadastroCorrente_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Brings the owner window forward and releases this form, so a closed instance cannot be
        ' shown again.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+L run new, save, delete and search, and Escape closes;
    ''' SuppressKeyPress keeps the key from also reaching the focused control.
    ''' </summary>
    Private Sub frmCadastroCorrente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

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

    Private Sub frmCadastroCorrente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only the login "admin" sees the delete button.
        btExcluir.Visible = (classPrincipal.usuario.login = "admin")

        ' With a single unit available it is preselected, so the unit check in save never stops
        ' the user.
        If (cbUnidade.Items.Count = 1) Then cbUnidade.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' pNovoRegistro only decides where the cursor lands: minimum current for a new entry, code
    ''' field otherwise. The active checkbox and the last-change label are left untouched.
    ''' </summary>
    Private Sub Limpar(ByVal pNovoRegistro As Boolean)

        txtCodigoControle.Clear()
        txtCodigo.Clear()
        txtDescricao.Clear()
        txtCorrenteMinima.Clear()
        txtCorrenteMaxima.Clear()
        If (cbUnidade.Items.Count = 1) Then
            cbUnidade.SelectedIndex = 0
        Else
            cbUnidade.SelectedIndex = -1
        End If

        If pNovoRegistro Then
            txtCorrenteMinima.Select()
        Else
            txtCodigo.Select()
        End If

    End Sub

    Public Sub LocalizarCorrente(ByVal pIdCorrente As Integer)

        Dim strSql As String = ""
        Dim rsConsulta As New ADODB.Recordset

        ' Fields are cleared first, so an id with no matching row leaves an empty form with no
        ' stored id.
        Limpar(False)

        strSql = "SELECT `descricao`, `corrente_minima`, `corrente_maxima`, `unidade`, `ativo`, `id_usuario`, `data_hora_usuario` "
        strSql &= "FROM " & bd_medicao & ".`corrente` "
        strSql &= "WHERE `id` = " & pIdCorrente & " "

        If (classMySQL.Consultar(strSql, rsConsulta, True, True)) Then
            If (rsConsulta.RecordCount > 0) Then

                ' The id is formatted to five digits the same way as after an insert.
                txtCodigoControle.Text = Format(pIdCorrente, "00000")
                txtCodigo.Text = txtCodigoControle.Text

                txtDescricao.Text = rsConsulta.Fields("descricao").Value.ToString
                txtCorrenteMinima.Text = rsConsulta.Fields("corrente_minima").Value & ""
                txtCorrenteMaxima.Text = rsConsulta.Fields("corrente_maxima").Value & ""
                ' FindStringExact returns -1 when the stored unit is not in the list, leaving the
                ' combo empty so the next save asks for a unit.
                cbUnidade.SelectedIndex = cbUnidade.FindStringExact(rsConsulta.Fields("unidade").Value.ToString())

                chkAtivo.Checked = CBool(rsConsulta.Fields("ativo").Value)

                ' The label is updated only when the timestamp is not null.
                If Not IsDBNull(rsConsulta.Fields("data_hora_usuario").Value) Then lbAlteracao.Text = "Última alteração: " & Format(rsConsulta.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(rsConsulta.Fields("data_hora_usuario").Value, "HH:mm") & "hs"

            End If
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()

    End Sub

    ''' <summary>
    ''' Runs only when both currents and a unit are present; otherwise the description keeps
    ''' whatever it had. Example: min 10, max 20, unit "A" gives "10/20A", while min and max both 10
    ''' give "10A". The texts are compared as typed, so "10" and "10.0" produce the slash form.
    ''' </summary>
    Private Sub MontaDescricao()

        If (txtCorrenteMinima.Text <> "") And (txtCorrenteMaxima.Text <> "") And (cbUnidade.SelectedIndex >= 0) Then
            If (txtCorrenteMinima.Text = txtCorrenteMaxima.Text) Then
                txtDescricao.Text = txtCorrenteMinima.Text & cbUnidade.Text
            Else
                txtDescricao.Text = txtCorrenteMinima.Text & "/" & txtCorrenteMaxima.Text & cbUnidade.Text
            End If
        End If

    End Sub

    ''' <summary>
    ''' The form has to be created with the schema name because every query depends on it.
    ''' </summary>
    Public Sub New(ByVal pStrBD_Medicao As String)
        InitializeComponent()

        bd_medicao = pStrBD_Medicao
    End Sub

#End Region

#Region " Códigos "

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown

        ' Enter with an empty code does nothing and lets the key through.
        If (e.KeyCode = Keys.Enter) Then
            If (txtCodigo.Text <> "") Then
                e.SuppressKeyPress = True
                LocalizarCorrente(CInt(txtCodigo.Text))
            End If
        End If

        If (e.KeyCode = Keys.F3) Then
            e.SuppressKeyPress = True
            modPesquisa.PesquisarCorrente(Me, "LocalizarCorrente", bd_medicao, "")
        End If

    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        ' Each keystroke is passed to classPrincipal.SomenteInteger along with the box, just as
        ' the current boxes use SomenteDouble.
        classPrincipal.SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

#End Region

#Region " Corrente Mínima "

    Private Sub txtCorrenteMinima_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCorrenteMinima.GotFocus
        txtCorrenteMinima.SelectAll()
    End Sub

    Private Sub txtCorrenteMinima_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCorrenteMinima.KeyPress
        classPrincipal.SomenteDouble(e.KeyChar, txtCorrenteMinima, False)
    End Sub

    Private Sub txtCorrenteMinima_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCorrenteMinima.LostFocus
        ' Reformats to at most two decimals with no trailing zeros, e.g. "12.500" becomes "12.5"
        ' and "3.14159" becomes "3.14", before the description is rebuilt.
        If (txtCorrenteMinima.Text <> "") Then txtCorrenteMinima.Text = Format(Convert.ToDouble(txtCorrenteMinima.Text), "####0.##")
        MontaDescricao()
    End Sub

    Private Sub txtCorrenteMinima_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCorrenteMinima.TextChanged
        ' Fires on every keystroke and on programmatic changes from Limpar and LocalizarCorrente,
        ' so the description follows the typed value immediately.
        MontaDescricao()
    End Sub

#End Region

#Region " Corrente Máxima "

    Private Sub txtCorrenteMaxima_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCorrenteMaxima.GotFocus
        txtCorrenteMaxima.SelectAll()
    End Sub

    Private Sub txtCorrenteMaxima_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCorrenteMaxima.KeyPress
        classPrincipal.SomenteDouble(e.KeyChar, txtCorrenteMaxima, False)
    End Sub

    Private Sub txtCorrenteMaxima_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCorrenteMaxima.LostFocus
        ' Same two-decimal reformatting as the minimum, e.g. "20.00" becomes "20".
        If (txtCorrenteMaxima.Text <> "") Then txtCorrenteMaxima.Text = Format(Convert.ToDouble(txtCorrenteMaxima.Text), "####0.##")
        MontaDescricao()
    End Sub

    Private Sub txtCorrenteMaxima_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCorrenteMaxima.TextChanged
        ' Also fires while LocalizarCorrente fills the box, which may overwrite the description
        ' just loaded once both currents and the unit are set.
        MontaDescricao()
    End Sub

#End Region

#Region " Descrição " 

    Private Sub txtDescricao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        ' Selecting everything on focus lets a typed description replace the generated one in one
        ' go.
        txtDescricao.SelectAll()
    End Sub

#End Region


End Class
