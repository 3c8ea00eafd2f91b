' Handles the per-field behaviour of the meter registration form. Text boxes select their contents
' on focus. Keystrokes go through the SomenteDouble or SomenteInteger filters, and the constant
' boxes fall back to "0" when left blank. Code boxes run a Localizar lookup on Enter and open a
' search on F3, passing the form and the name of the matching Localizar method. Each lookup clears
' its boxes before querying strBD_Medicao and fills them only on a hit, so an empty description
' marks an unknown code, and the LostFocus handlers then discard that code. Combo boxes reload
' from id/descricao tables, and a small toolbar formats the observations text.
Imports Apoio.Configuracoes
Imports Apoio.UI
Imports Modulos
Imports Modulos.classPrincipal

Partial Public Class frmCadastroMedidor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selecting everything on focus means the first key typed replaces the old constant instead of
    ''' adding to it.
    ''' </summary>
    Private Sub txtConstKwh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConstKwh.GotFocus
        txtConstKwh.SelectAll()
    End Sub

    ''' <summary>
    ''' The character is checked together with the box it is going into; the accept or reject rules
    ''' are those of SomenteDouble.
    ''' </summary>
    Private Sub txtConstKwh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConstKwh.KeyPress
        SomenteDouble(e.KeyChar, txtConstKwh, False)
    End Sub

    Private Sub txtConstKwh_fp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConstKwh_fp.GotFocus
        txtConstKwh_fp.SelectAll()
    End Sub

    Private Sub txtConstKwh_fp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConstKwh_fp.KeyPress
        SomenteDouble(e.KeyChar, txtConstKwh_fp, False)
    End Sub

    Private Sub txtConstKwh_p_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConstKwh_p.GotFocus
        txtConstKwh_p.SelectAll()
    End Sub

    Private Sub txtConstKwh_p_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConstKwh_p.KeyPress
        SomenteDouble(e.KeyChar, txtConstKwh_p, False)
    End Sub

    ''' <summary>
    ''' One handler serves the six kW and kvarh boxes; the sender is cast to TextBox, so attaching
    ''' any other control type here would raise an InvalidCastException.
    ''' </summary>
    Private Sub Constantes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConstKw.GotFocus, txtConstKw_fp.GotFocus, txtConstKw_p.GotFocus, txtConstKvarh.GotFocus, txtConstKvarh_fp.GotFocus, txtConstKvarh_p.GotFocus
        CType(sender, TextBox).SelectAll()
    End Sub

    ''' <summary>
    ''' Same filter as the kWh boxes, applied to whichever of the six boxes raised the event.
    ''' </summary>
    Private Sub Constantes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConstKw.KeyPress, txtConstKw_fp.KeyPress, txtConstKw_p.KeyPress, txtConstKvarh.KeyPress, txtConstKvarh_fp.KeyPress, txtConstKvarh_p.KeyPress
        SomenteDouble(e.KeyChar, CType(sender, TextBox), False)
    End Sub

    Private Sub txtNumero_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero.GotFocus
        txtNumero.SelectAll()
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter with an empty code does nothing; with a code it suppresses the key and runs the
    ''' lookup. F3 is checked separately and opens the search whatever the box holds.
    ''' </summary>
    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCodigo.Text <> "" Then
                e.SuppressKeyPress = True
                LocalizarMedidor(txtCodigo.Text)
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarMedidor(Me, "LocalizarMedidor", strBD_Medicao, "")
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    ''' <summary>
    ''' Items are cleared before the query, so a failed query or an empty table leaves the combo
    ''' with no items and no selection. pTabela is placed between backquotes as a table name, so
    ''' callers pass fixed table names.
    ''' </summary>
    Private Sub FillComboBox(ByRef pComboBox As ComboBox, pTabela As String)
        Dim strQuery As String = ""
        Dim rsQuery As ADODB.Recordset = New ADODB.Recordset

        pComboBox.Items.Clear()

        strQuery = "SELECT `id`, `descricao` " _
                & "FROM `" & strBD_Medicao & "`.`" & pTabela & "` "

        ' AndAlso keeps RecordCount from being read when Consultar reports failure.
        If classMySQL.Consultar(strQuery, rsQuery, True, True) _
        AndAlso rsQuery.RecordCount > 0 Then

            While Not rsQuery.EOF
                ' A numeric id is padded to five digits. For example, id 42 with "Cobre" becomes
                ' "00042 - Cobre", while ids above 99999 keep all their digits; a letter id, as
                ' situacao's "A", stays as it is.
                pComboBox.Items.Add(If(IsNumeric(rsQuery.Fields("id").Value), Format(rsQuery.Fields("id").Value, "00000"), rsQuery.Fields("id").Value.ToString()) + " - " + rsQuery.Fields("descricao").Value.ToString())
                ' Without advancing, EOF never becomes true and the loop would not end.
                rsQuery.MoveNext()
            End While

        End If

    End Sub

    ''' <summary>
    ''' Each refresh button reloads its combo from the table of the same name, dropping the current
    ''' selection.
    ''' </summary>
    Private Sub btAtualizarComboFabricante_Click(sender As Object, e As System.EventArgs) Handles btAtualizarComboFabricante.Click
        FillComboBox(cbFabricante, "fabricante")
    End Sub

    Private Sub btAtualizarComboDisjuntor_Click(sender As Object, e As System.EventArgs) Handles btAtualizarComboDisjuntor.Click
        FillComboBox(cbDisjuntor, "disjuntor")
    End Sub

    Private Sub btAtualizarComboSituacao_Click(sender As Object, e As System.EventArgs) Handles btAtualizarComboSituacao.Click
        FillComboBox(cbSituacao, "situacao")
    End Sub

    Private Sub btPesquisarTransformador_Click(sender As Object, e As EventArgs) Handles btPesquisarTransformador.Click
        PesquisarTransformador(Me, "LocalizarTransformador", "")
    End Sub

    ''' <summary>
    ''' Clearing both boxes together keeps the rule that a code without a description is not kept.
    ''' </summary>
    Private Sub btLimparTransformador_Click(sender As Object, e As System.EventArgs) Handles btLimparTransformador.Click
        txtCodigoTransformador.Clear()
        txtDescricaoTransformador.Clear()
    End Sub

    Private Sub txtCodigoTransformador_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigoTransformador.GotFocus
        txtCodigoTransformador.SelectAll()
    End Sub

    ''' <summary>
    ''' On Enter the text is converted implicitly to Integer for LocalizarTransformador; text that
    ''' does not convert raises an exception there.
    ''' </summary>
    Private Sub txtCodigoTransformador_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoTransformador.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not (txtCodigoTransformador.Text = "") Then
                e.SuppressKeyPress = True
                LocalizarTransformador(txtCodigoTransformador.Text)
            End If
        End If

        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarTransformador(Me, "LocalizarTransformador", "")
        End If
    End Sub

    Private Sub txtCodigoTransformador_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoTransformador.KeyPress
        SomenteInteger(e.KeyChar, txtCodigoTransformador, False)
    End Sub

    ''' <summary>
    ''' A lookup fills the description only when the code exists, so a code that was typed but never
    ''' found is erased on leaving the box.
    ''' </summary>
    Private Sub txtCodigoTransformador_LostFocus(sender As Object, e As System.EventArgs) Handles txtCodigoTransformador.LostFocus
        If txtDescricaoTransformador.Text = "" Then txtCodigoTransformador.Clear()
    End Sub

    ''' <summary>
    ''' This and the eight handlers below it give each constant box a value of "0" rather than
    ''' leaving it blank after focus leaves.
    ''' </summary>
    Private Sub txtConstKvarh_LostFocus(sender As Object, e As System.EventArgs) Handles txtConstKvarh.LostFocus
        If txtConstKvarh.Text = "" Then txtConstKvarh.Text = "0"
    End Sub

    Private Sub txtConstKvarh_fp_LostFocus(sender As Object, e As System.EventArgs) Handles txtConstKvarh_fp.LostFocus
        If txtConstKvarh_fp.Text = "" Then txtConstKvarh_fp.Text = "0"
    End Sub

    Private Sub txtConstKvarh_p_LostFocus(sender As Object, e As System.EventArgs) Handles txtConstKvarh_p.LostFocus
        If txtConstKvarh_p.Text = "" Then txtConstKvarh_p.Text = "0"
    End Sub

    Private Sub txtConstKw_LostFocus(sender As Object, e As System.EventArgs) Handles txtConstKw.LostFocus
        If txtConstKw.Text = "" Then txtConstKw.Text = "0"
    End Sub

    Private Sub txtConstKw_fp_LostFocus(sender As Object, e As System.EventArgs) Handles txtConstKw_fp.LostFocus
        If txtConstKw_fp.Text = "" Then txtConstKw_fp.Text = "0"
    End Sub

    Private Sub txtConstKw_p_LostFocus(sender As Object, e As System.EventArgs) Handles txtConstKw_p.LostFocus
        If txtConstKw_p.Text = "" Then txtConstKw_p.Text = "0"
    End Sub

    Private Sub txtConstKwh_LostFocus(sender As Object, e As System.EventArgs) Handles txtConstKwh.LostFocus
        If txtConstKwh.Text = "" Then txtConstKwh.Text = "0"
    End Sub

    Private Sub txtConstKwh_fp_LostFocus(sender As Object, e As System.EventArgs) Handles txtConstKwh_fp.LostFocus
        If txtConstKwh_fp.Text = "" Then txtConstKwh_fp.Text = "0"
    End Sub

    Private Sub txtConstKwh_p_LostFocus(sender As Object, e As System.EventArgs) Handles txtConstKwh_p.LostFocus
        If txtConstKwh_p.Text = "" Then txtConstKwh_p.Text = "0"
    End Sub

    Private Sub btPesquisarTipoMedidorAlmox_Click(sender As Object, e As EventArgs) Handles btPesquisarTipoMedidorAlmox.Click
        PesquisarTipoMedidorAlmox(Me, "LocalizarTipoMedidorAlmox", strBD_Medicao, "")
    End Sub

    Private Sub btAddTransformador_Click(sender As Object, e As EventArgs) Handles btAddTransformador.Click
        ' A numeric code is handed to the new form, and anything else becomes 0, e.g. "15" gives
        ' 15 and "" gives 0. Show(Me) opens it modeless, owned by this form.
        Dim frmCadastroTransformador As frmCadastroTransformador = New frmCadastroTransformador(IIf(IsNumeric(txtCodigoTransformador.Text), txtCodigoTransformador.Text, 0))
        frmCadastroTransformador.Show(Me)
    End Sub

    ''' <summary>
    ''' Puts the transformer pIdTransformador in the meter's transformer boxes; an unknown code
    ''' leaves them empty.
    ''' </summary>
    Public Sub LocalizarTransformador(ByVal pIdTransformador As Integer)
        ' Clearing first means a miss leaves both boxes empty, which the LostFocus rule relies on.
        txtCodigoTransformador.Clear()
        txtDescricaoTransformador.Clear()

        ' The id is bound to the ? placeholder rather than concatenated. A hit shows the serial
        ' and the almox description joined by " - ", e.g. "12345 - TRAFO 15 KVA".
        Dim rs = ComandoParametrizado("SELECT `numero_serie`, `descricao_almox` FROM `" & strBD_Medicao & "`.`transformador` WHERE `id` = ?", pIdTransformador).Execute()
        If rs.RecordCount > 0 Then
            txtCodigoTransformador.Text = pIdTransformador
            txtDescricaoTransformador.Text = rs("numero_serie").Value & " - " & rs("descricao_almox").Value
        End If

        ' Focus returns to the code box with its text selected, ready for the next code.
        txtCodigoTransformador.Select()
        txtCodigoTransformador.SelectAll()
    End Sub

    ''' <summary>
    ''' Loads a meter type from tipo_medidor_almox and copies its phases, digit count, type, coils,
    ''' phase type, measurement type and measured quantity into the form. Only the two almox boxes
    ''' are cleared beforehand, so on a failed query or a missing id the other fields keep their
    ''' previous values.
    ''' </summary>
    Public Sub LocalizarTipoMedidorAlmox(ByVal pIdTipoMedidorAlmox As Integer)
        Dim strQuery As String = ""

        Dim rsTipoMedidorAlmox As ADODB.Recordset = New ADODB.Recordset

        txtCodigoTipoMedidorAlmox.Clear()
        txtDescricaoTipoMedidorAlmox.Clear()

        strQuery = "SELECT id, descricao_tipo_medidor, fase_ligacao, numero_digitos, id_tipo_medidor, descricao_tipo_medidor, "
        strQuery &= "id_tipo_fase, descricao_tipo_fase, descricao_tipo_grandeza_medida, id_tensao, descricao_tensao, id_almox, "
        strQuery &= "id_corrente, descricao_corrente, tipo_medicao, id_tipo_padrao_medicao, descricao_tipo_padrao_medicao "
        strQuery &= "FROM `" & strBD_Medicao & "`.`tipo_medidor_almox` "
        ' The id is an Integer parameter, so only its digits reach the concatenated query text.
        strQuery &= "WHERE `id` = " & pIdTipoMedidorAlmox & " "

        If classMySQL.Consultar(strQuery, rsTipoMedidorAlmox, True, True) Then

            If rsTipoMedidorAlmox.RecordCount > 0 Then

                txtCodigoTipoMedidorAlmox.Text = pIdTipoMedidorAlmox

                ' The description joins the phase type and the meter type with a space.
                txtDescricaoTipoMedidorAlmox.Text = rsTipoMedidorAlmox.Fields("descricao_tipo_fase").Value.ToString & " " & rsTipoMedidorAlmox.Fields("descricao_tipo_medidor").Value.ToString

                ' Each checkbox is set when fase_ligacao contains its letter, e.g. "ABN" checks A,
                ' B and N and leaves C unchecked. Contains is case-sensitive, so lower-case
                ' letters check nothing.
                chkFaseA.Checked = IIf(rsTipoMedidorAlmox.Fields("fase_ligacao").Value.ToString.Contains("A"), True, False)
                chkFaseB.Checked = IIf(rsTipoMedidorAlmox.Fields("fase_ligacao").Value.ToString.Contains("B"), True, False)
                chkFaseC.Checked = IIf(rsTipoMedidorAlmox.Fields("fase_ligacao").Value.ToString.Contains("C"), True, False)
                chkFaseN.Checked = IIf(rsTipoMedidorAlmox.Fields("fase_ligacao").Value.ToString.Contains("N"), True, False)

                ' A database null converts to an empty string, so it becomes 0 and the box shows
                ' "0"; the same pattern follows for the other ids.
                txtCodigoAlmox.Text = CInt(IIf(String.IsNullOrEmpty(rsTipoMedidorAlmox.Fields("id_almox").Value.ToString), 0, rsTipoMedidorAlmox.Fields("id_almox").Value.ToString))
                ' The text is converted to Decimal for the NumericUpDown; a digit count outside
                ' its Minimum to Maximum range raises ArgumentOutOfRangeException.
                nudDigitos.Value = IIf(String.IsNullOrEmpty(rsTipoMedidorAlmox.Fields("numero_digitos").Value.ToString), 0, rsTipoMedidorAlmox.Fields("numero_digitos").Value.ToString)

                txtCodigoTipoMedidor.Text = CInt(IIf(String.IsNullOrEmpty(rsTipoMedidorAlmox.Fields("id_tipo_medidor").Value.ToString), 0, rsTipoMedidorAlmox.Fields("id_tipo_medidor").Value.ToString))
                txtDescricaoTipoMedidor.Text = IIf(String.IsNullOrEmpty(rsTipoMedidorAlmox.Fields("descricao_tipo_medidor").Value.ToString), "", rsTipoMedidorAlmox.Fields("descricao_tipo_medidor").Value.ToString)

                txtCodigoBobinaCorrente.Text = CInt(IIf(String.IsNullOrEmpty(rsTipoMedidorAlmox.Fields("id_corrente").Value.ToString), 0, rsTipoMedidorAlmox.Fields("id_corrente").Value.ToString))
                txtDescricaoBobinaCorrente.Text = IIf(String.IsNullOrEmpty(rsTipoMedidorAlmox.Fields("descricao_corrente").Value.ToString), "", rsTipoMedidorAlmox.Fields("descricao_corrente").Value.ToString)

                txtCodigoBobinaTensao.Text = CInt(IIf(String.IsNullOrEmpty(rsTipoMedidorAlmox.Fields("id_tensao").Value.ToString), 0, rsTipoMedidorAlmox.Fields("id_tensao").Value.ToString))
                txtDescricaoBobinaTensao.Text = IIf(String.IsNullOrEmpty(rsTipoMedidorAlmox.Fields("descricao_tensao").Value.ToString), "", rsTipoMedidorAlmox.Fields("descricao_tensao").Value.ToString)

                txtCodigoTipoFase.Text = CInt(IIf(String.IsNullOrEmpty(rsTipoMedidorAlmox.Fields("id_tipo_fase").Value.ToString), 0, rsTipoMedidorAlmox.Fields("id_tipo_fase").Value.ToString))
                txtDescricaoTipoFase.Text = IIf(String.IsNullOrEmpty(rsTipoMedidorAlmox.Fields("descricao_tipo_fase").Value.ToString), "", rsTipoMedidorAlmox.Fields("descricao_tipo_fase").Value.ToString)

                txtDescricaoTipoMedicao.Text = IIf(String.IsNullOrEmpty(rsTipoMedidorAlmox.Fields("tipo_medicao").Value.ToString), "", rsTipoMedidorAlmox.Fields("tipo_medicao").Value.ToString)

                ' Whatever was set just above is replaced here: "N" shows NORMAL, "E" shows
                ' ELETRÔNICA, and any other code, including empty, leaves the box blank.
                If rsTipoMedidorAlmox.Fields("tipo_medicao").Value.ToString = "N" Then
                    txtDescricaoTipoMedicao.Text = "NORMAL"
                ElseIf rsTipoMedidorAlmox.Fields("tipo_medicao").Value.ToString = "E" Then
                    txtDescricaoTipoMedicao.Text = "ELETRÔNICA"
                Else
                    txtDescricaoTipoMedicao.Text = ""
                End If

                txtDescricaoGrandezaMedida.Text = IIf(String.IsNullOrEmpty(rsTipoMedidorAlmox.Fields("descricao_tipo_grandeza_medida").Value.ToString), "", rsTipoMedidorAlmox.Fields("descricao_tipo_grandeza_medida").Value.ToString)

            End If
        End If

        ' Focus goes back to the code box with the text selected, as in LocalizarTransformador.
        txtCodigoTipoMedidorAlmox.Select()
        txtCodigoTipoMedidorAlmox.SelectAll()
    End Sub

    Private Sub btLimparTipoMedidorAlmox_Click(sender As Object, e As System.EventArgs) Handles btLimparTipoMedidorAlmox.Click
        txtCodigoTipoMedidorAlmox.Clear()
        txtDescricaoTipoMedidorAlmox.Clear()
    End Sub

    Private Sub txtCodigoTipoMedidorAlmox_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigoTipoMedidorAlmox.GotFocus
        txtCodigoTipoMedidorAlmox.SelectAll()
    End Sub

    ''' <summary>
    ''' Same Enter/F3 pattern as the transformer code box. The Integer parameter takes the text
    ''' through implicit conversion.
    ''' </summary>
    Private Sub txtCodigoTipoMedidorAlmox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoTipoMedidorAlmox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not (txtCodigoTipoMedidorAlmox.Text = "") Then
                e.SuppressKeyPress = True
                LocalizarTipoMedidorAlmox(txtCodigoTipoMedidorAlmox.Text)
            End If
        End If

        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            PesquisarTipoMedidorAlmox(Me, "LocalizarTipoMedidorAlmox", strBD_Medicao, "")
        End If
    End Sub

    Private Sub txtCodigoTipoMedidorAlmox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoTipoMedidorAlmox.KeyPress
        SomenteInteger(e.KeyChar, txtCodigoTipoMedidorAlmox, False)
    End Sub

    ''' <summary>
    ''' Drops a code that has no matching description when focus leaves, so an unfound code is not
    ''' kept.
    ''' </summary>
    Private Sub txtCodigoTipoMedidorAlmox_LostFocus(sender As Object, e As System.EventArgs) Handles txtCodigoTipoMedidorAlmox.LostFocus
        If txtDescricaoTipoMedidorAlmox.Text = "" Then txtCodigoTipoMedidorAlmox.Clear()
    End Sub

    ''' <summary>
    ''' Reloads the measurement standard combo from tipo_padrao_medicao.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        FillComboBox(cbTipoPadraoMedicao, "tipo_padrao_medicao")
    End Sub

    ''' <summary>
    ''' If SelectionFont is Nothing, the member accesses raise errors that On Error Resume Next
    ''' skips, and the selection is left unformatted.
    ''' </summary>
    Private Sub btNegrito_Click(sender As System.Object, e As System.EventArgs) Handles btNegrito.Click
        On Error Resume Next
        Dim fonteAtual As Font = txtObservacoes.SelectionFont
        Dim style As FontStyle = New FontStyle
        With fonteAtual
            ' A VB True is -1, so -(flag condition * style) yields the style bit or 0, and the
            ' distinct bits add up. For example, Bold with Italic gives 0 + 2 + 0 + 0 = Italic:
            ' bold is toggled off and the other styles are kept.
            style = -((Not .Bold) * FontStyle.Bold)
            style += -(.Italic * FontStyle.Italic)
            style += -(.Underline * FontStyle.Underline)
            style += -(.Strikeout * FontStyle.Strikeout)
            Me.txtObservacoes.SelectionFont = New System.Drawing.Font(fonteAtual, style)
        End With
    End Sub

    ''' <summary>
    ''' Mirrors btNegrito, toggling only the Italic bit: a plain font gives 0 + 2 + 0 + 0 = Italic.
    ''' </summary>
    Private Sub btItalico_Click(sender As System.Object, e As System.EventArgs) Handles btItalico.Click
        On Error Resume Next
        Dim fonteAtual As Font = txtObservacoes.SelectionFont
        Dim style As FontStyle = New FontStyle
        With fonteAtual
            style = -(.Bold * FontStyle.Bold)
            style += -((Not .Italic) * FontStyle.Italic)
            style += -(.Underline * FontStyle.Underline)
            style += -(.Strikeout * FontStyle.Strikeout)
            Me.txtObservacoes.SelectionFont = New System.Drawing.Font(fonteAtual, style)
        End With
    End Sub

    ''' <summary>
    ''' The buttons light up only when the style is exactly Bold or exactly Italic. Bold plus italic
    ''' (value 3) checks neither button.
    ''' </summary>
    Private Sub txtObservacoes_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles txtObservacoes.SelectionChanged
        On Error Resume Next
        Me.btNegrito.Checked = IIf(txtObservacoes.SelectionFont.Style = FontStyle.Bold, True, False)
        Me.btItalico.Checked = IIf(txtObservacoes.SelectionFont.Style = FontStyle.Italic, True, False)
        ' The size is matched as text, e.g. 10 against "10". No match gives -1 and clears the
        ' selection. Setting the index raises cbFontSize_SelectedIndexChanged, which reapplies the
        ' same size to the text.
        Me.cbFontSize.SelectedIndex = Me.cbFontSize.FindStringExact(Me.txtObservacoes.SelectionFont.Size)
    End Sub

    Private Sub cbFontSize_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbFontSize.SelectedIndexChanged
        On Error Resume Next
        ' This skips -1 (nothing selected).
        If (Me.cbFontSize.SelectedIndex > -1) Then
            ' The selected item is converted to a size, and the current family and style are kept,
            ' so changing the size does not remove bold or italic.
            Me.txtObservacoes.SelectionFont = New System.Drawing.Font(txtObservacoes.SelectionFont.FontFamily, Me.cbFontSize.SelectedItem, txtObservacoes.SelectionFont.Style)
        End If
    End Sub

End Class
