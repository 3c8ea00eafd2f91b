Imports ADODB
Imports Modulos
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports System.Windows.Forms

Partial Public Class frmCadastroMedidor
    Inherits System.Windows.Forms.Form

#Region "Variáveis"

#End Region

#Region "Controles"

#End Region

#Region "Settings"

#End Region

#Region "Procedimentos"

    ''' <summary>
    ''' Builds a single INSERT or UPDATE statement for the medidor table from the form controls and
    ''' runs it. The meter number comes from pNumeroMedidor rather than from txtNumero, so the
    ''' caller picks the number for each row written. Returns True only when Executar succeeds;
    ''' otherwise the function keeps its default False and shows an error box.
    ''' </summary>
    Private Function Salvar(pNumeroMedidor As String) As Boolean
        ' The statement is built in two parts: first the INSERT or UPDATE prefix, then a shared
        ' list of `col` = value pairs after SET, which suits both forms in MySQL.
        Dim strSQL As String = ""

        'VERIFICA SE O CADASTRO É INDIVIDUAL OU EM LOTE
        If Me.cadastroIndividual Then
            'VERIFICA SE HÁ ID PARA INSERT OU UPDATE
            If txtCodigoControle.Text = "" Then
                '==> INSERT
                strSQL = "INSERT INTO `" & Me.strBD_Medicao & "`.`medidor` SET "
            Else
                '==> UPDATE
                strSQL = "UPDATE `" & Me.strBD_Medicao & "`.`medidor` SET "
            End If
        Else
            '==> INSERT
            strSQL = "INSERT INTO `" & Me.strBD_Medicao & "`.`medidor` SET "
        End If
        ' The only placeholder in the statement; its value is the txtCodigoAlmox text, passed to
        ' Executar as its last argument further down.
        strSQL = strSQL & "`id_almox` = ?, "
        ' Text values are wrapped in quotes here, after going through SetStringMySql.
        strSQL = strSQL & "`numero` = '" & SetStringMySql(pNumeroMedidor, False) & "', "
        strSQL = strSQL & "`modelo` = '" & SetStringMySql(txtModelo.Text, False) & "', "
        ' An unchecked DateTimePicker writes NULL, not its displayed date; a checked one writes a
        ' quoted yyyy-MM-dd literal. LocalizarMedidor reverses this by checking the picker only
        ' when the column isn't NULL.
        strSQL = strSQL & "`data_aquisicao` = " & IIf(dtpDataAquisicao.Checked = True, "'" & Format(dtpDataAquisicao.Value, "yyyy-MM-dd") & "'", "NULL") & ", "
        strSQL = strSQL & "`data_instalacao` = " & IIf(dtpDataInstalacao.Checked = True, "'" & Format(dtpDataInstalacao.Value, "yyyy-MM-dd") & "'", "NULL") & ", "
        strSQL = strSQL & "`data_fabricacao` = " & IIf(dtpDataFabricacao.Checked = True, "'" & Format(dtpDataFabricacao.Value, "yyyy-MM-dd") & "'", "NULL") & ", "
        strSQL = strSQL & "`data_desativacao` = " & IIf(dtpDataDesativacao.Checked = True, "'" & Format(dtpDataDesativacao.Value, "yyyy-MM-dd") & "'", "NULL") & ", "
        ' Builds the connected phases as a string of letters in fixed A, B, C, N order. For
        ' example, with A and C ticked it stores 'AC', and with none ticked it stores an empty
        ' string. LocalizarMedidor reads the checkboxes back with Contains on each letter.
        strSQL = strSQL & "`fase_ligacao` = '" & IIf(chkFaseA.Checked = True, "A", "") & IIf(chkFaseB.Checked = True, "B", "") & IIf(chkFaseC.Checked = True, "C", "") & IIf(chkFaseN.Checked = True, "N", "") & "', "
        strSQL = strSQL & "`numero_digitos` = " & nudDigitos.Value & ", "
        ' The Boolean concatenates as True or False, which MySQL accepts as the keywords TRUE and
        ' FALSE.
        strSQL = strSQL & "`ativo` = " & chkAtivo.Checked & ", "
        ' Each lookup is stored as an id plus a copy of its description. An empty code box sets
        ' both to NULL; otherwise the code text goes into the SQL unquoted, as a number.
        If txtCodigoTipoMedidorAlmox.Text = "" Then
            strSQL = strSQL & "`id_tipo_medidor_almox` = NULL, "
            strSQL = strSQL & "`descricao_tipo_medidor_almox` = NULL, "
        Else
            strSQL = strSQL & "`id_tipo_medidor_almox` = " & txtCodigoTipoMedidorAlmox.Text & ", "
            strSQL = strSQL & "`descricao_tipo_medidor_almox` = '" & SetStringMySql(txtDescricaoTipoMedidorAlmox.Text, False) & "', "
        End If
        If txtCodigoTipoMedidor.Text = "" Then
            strSQL = strSQL & "`id_tipo_medidor` = NULL, "
            strSQL = strSQL & "`descricao_tipo_medidor` = NULL, "
        Else
            strSQL = strSQL & "`id_tipo_medidor` = " & txtCodigoTipoMedidor.Text & ", "
            strSQL = strSQL & "`descricao_tipo_medidor` = '" & SetStringMySql(txtDescricaoTipoMedidor.Text, False) & "', "
        End If
        If txtCodigoTransformador.Text = "" Then
            strSQL = strSQL & "`id_transformador` = NULL, "
            strSQL = strSQL & "`descricao_transformador` = NULL, "
        Else
            strSQL = strSQL & "`id_transformador` = " & txtCodigoTransformador.Text & ", "
            strSQL = strSQL & "`descricao_transformador` = '" & SetStringMySql(txtDescricaoTransformador.Text, False) & "', "
        End If
        If txtCodigoTipoFase.Text = "" Then
            strSQL = strSQL & "`id_tipo_fase` = NULL, "
            strSQL = strSQL & "`descricao_tipo_fase` = NULL, "
        Else
            strSQL = strSQL & "`id_tipo_fase` = " & txtCodigoTipoFase.Text & ", "
            strSQL = strSQL & "`descricao_tipo_fase` = '" & SetStringMySql(txtDescricaoTipoFase.Text, False) & "', "
        End If
        If txtDescricaoGrandezaMedida.Text = "" Then
            strSQL = strSQL & "`descricao_tipo_grandeza_medida` = NULL, "
        Else
            strSQL = strSQL & "`descricao_tipo_grandeza_medida` = '" & SetStringMySql(txtDescricaoGrandezaMedida.Text, False) & "', "
        End If
        ' Combo items are read by position. The first five characters are the id, and the
        ' description starts at character 9, so the first eight characters are skipped. For
        ' example, an item of the form "00012" plus a three-character separator plus "ABC" stores
        ' id 00012 (MySQL reads this as 12) and description ABC. LocalizarMedidor finds the item
        ' again by formatting the id as "00000".
        If Me.cbTipoPadraoMedicao.SelectedIndex > -1 Then
            strSQL = strSQL & "`id_tipo_padrao_medicao` = " & Microsoft.VisualBasic.Left(Me.cbTipoPadraoMedicao.SelectedItem.ToString, 5) & ", "
            strSQL = strSQL & "`descricao_tipo_padrao_medicao` = '" & SetStringMySql(Mid(Me.cbTipoPadraoMedicao.SelectedItem.ToString, 9), False) & "', "
        Else
            strSQL = strSQL & "`id_tipo_padrao_medicao` = NULL, "
            strSQL = strSQL & "`descricao_tipo_padrao_medicao` = NULL, "
        End If
        If Me.cbFabricante.SelectedIndex > -1 Then
            strSQL = strSQL & "`id_fabricante` = " & Microsoft.VisualBasic.Left(Me.cbFabricante.SelectedItem.ToString, 5) & ", "
            strSQL = strSQL & "`descricao_fabricante` = '" & SetStringMySql(Mid(Me.cbFabricante.SelectedItem.ToString, 9), False) & "', "
        Else
            strSQL = strSQL & "`id_fabricante` = NULL, "
            strSQL = strSQL & "`descricao_fabricante` = NULL, "
        End If
        If Me.cbDisjuntor.SelectedIndex > -1 Then
            strSQL = strSQL & "`id_disjuntor` = " & Microsoft.VisualBasic.Left(Me.cbDisjuntor.SelectedItem.ToString, 5) & ", "
            strSQL = strSQL & "`descricao_disjuntor` = '" & SetStringMySql(Mid(Me.cbDisjuntor.SelectedItem.ToString, 9), False) & "', "
        Else
            strSQL = strSQL & "`id_disjuntor` = NULL, "
            strSQL = strSQL & "`descricao_disjuntor` = NULL, "
        End If
        If txtCodigoBobinaTensao.Text = "" Then
            strSQL = strSQL & "`id_tensao` = NULL, "
            strSQL = strSQL & "`descricao_tensao` = NULL, "
        Else
            strSQL = strSQL & "`id_tensao` = " & txtCodigoBobinaTensao.Text & ", "
            strSQL = strSQL & "`descricao_tensao` = '" & SetStringMySql(txtDescricaoBobinaTensao.Text, False) & "', "
        End If
        If txtCodigoBobinaCorrente.Text = "" Then
            strSQL = strSQL & "`id_corrente` = NULL, "
            strSQL = strSQL & "`descricao_corrente` = NULL, "
        Else
            strSQL = strSQL & "`id_corrente` = " & txtCodigoBobinaCorrente.Text & ", "
            strSQL = strSQL & "`descricao_corrente` = '" & SetStringMySql(txtDescricaoBobinaCorrente.Text, False) & "', "
        End If
        ' Only the first character of the selected status item is stored. On load, FindString
        ' selects the first item that starts with that letter.
        If Me.cbSituacao.SelectedIndex > -1 Then
            strSQL = strSQL & "`situacao` = '" & SetStringMySql(Microsoft.VisualBasic.Left(Me.cbSituacao.SelectedItem.ToString, 1), False) & "', "
        Else
            strSQL = strSQL & "`situacao` = NULL, "
        End If
        ' Only the first letter of the description is stored, so NORMAL becomes N and ELETRÔNICA
        ' becomes E, the two codes LocalizarMedidor maps back. An empty box stores ''.
        strSQL = strSQL & "`tipo_medicao` = '" & SetStringMySql(Microsoft.VisualBasic.Left(Me.txtDescricaoTipoMedicao.Text, 1), False) & "', "
        ' The nine constant fields go through SetDoubleMySql and are written unquoted.
        strSQL = strSQL & "`const_kvarh` = " & SetDoubleMySql(Me.txtConstKvarh.Text) & ", "
        strSQL = strSQL & "`const_kvarh_fp` = " & SetDoubleMySql(Me.txtConstKvarh_fp.Text) & ", "
        strSQL = strSQL & "`const_kvarh_p` = " & SetDoubleMySql(Me.txtConstKvarh_p.Text) & ", "
        strSQL = strSQL & "`const_kw` = " & SetDoubleMySql(Me.txtConstKw.Text) & ", "
        strSQL = strSQL & "`const_kw_fp` = " & SetDoubleMySql(Me.txtConstKw_fp.Text) & ", "
        strSQL = strSQL & "`const_kw_p` = " & SetDoubleMySql(Me.txtConstKw_p.Text) & ", "
        strSQL = strSQL & "`const_kwh` = " & SetDoubleMySql(Me.txtConstKwh.Text) & ", "
        strSQL = strSQL & "`const_kwh_fp` = " & SetDoubleMySql(Me.txtConstKwh_fp.Text) & ", "
        strSQL = strSQL & "`const_kwh_p` = " & SetDoubleMySql(Me.txtConstKwh_p.Text) & ", "
        ' Notes are stored twice, as plain text and as RTF. Only the RTF column is read back when
        ' a meter is loaded.
        strSQL = strSQL & "`observacoes` = '" & SetStringMySql(Me.txtObservacoes.Text, False) & "', "
        strSQL = strSQL & "`observacoes_rtf` = '" & SetStringMySql(Me.txtObservacoes.Rtf, False) & "', "
        ' The last pair has no trailing comma, so it must stay last in the list, or the statement
        ' must close with a pair that has no comma.
        strSQL = strSQL & "`id_usuario` = " & usuario.id & ", "
        strSQL = strSQL & "`data_hora_usuario` = '" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "' "
        ' A filled txtCodigoControle means the form holds a stored meter. The WHERE clause limits
        ' the statement to that id. The "O" audit entry is written here, before Executar runs the
        ' statement.
        If txtCodigoControle.Text <> "" Then
            strSQL = strSQL & "WHERE `id` = " & txtCodigoControle.Text & " "
            SalvarAuditoria("`" & classPrincipal.strBD_Medicao & "`.medidor", txtCodigoControle.Text, "O", 0, 0, "")
        End If

        ' txtCodigoAlmox.Text is the value for the `id_almox` = ? placeholder.
        If Executar(strSQL, True, True, 0, txtCodigoAlmox.Text) Then
            ' After an INSERT, the new id is stored in txtCodigoControle. A later save from the
            ' same form in individual mode then takes the UPDATE path instead of inserting a
            ' duplicate.
            If txtCodigoControle.Text = "" Then
                txtCodigoControle.Text = GetLastInsertID("`" & Me.strBD_Medicao & "`.medidor")
                SalvarAuditoria("`" & classPrincipal.strBD_Medicao & "`.medidor", txtCodigoControle.Text, "I", 0, 0, "")
            Else
                SalvarAuditoria("`" & classPrincipal.strBD_Medicao & "`.medidor", txtCodigoControle.Text, "U", 0, 0, "")
            End If
            ' The visible code box is updated only in individual mode. In batch mode it is left as
            ' it was.
            If Me.cadastroIndividual Then
                txtCodigo.Text = txtCodigoControle.Text
            End If
            ' Shows the local time of this save, in the same format LocalizarMedidor uses for
            ' data_hora_usuario.
            lbAlteracao.Text = "Última alteração: " & Format(Now(), "dd/MM/yyyy") & ", às " & Format(Now(), "HH:mm") & "hs"
            Salvar = True
        Else
            MsgBox("Ocorreu um erro ao gravar o medidor!", MsgBoxStyle.Critical)
        End If

    End Function

    ''' <summary>
    ''' Fills the form with the meter pIdMedidor, every field that Salvar writes, and the group of the
    ''' consumer unit linked to it (uc.id_medidor), if there is one.
    ''' </summary>
    Public Sub LocalizarMedidor(ByVal pIdMedidor As Integer)
        ' rs is declared before the lambdas, and the data lambda captures the variable itself, not
        ' its value. It therefore reads whichever recordset rs holds when it is called, after the
        ' SELECT below.
        Dim rs As ADODB.Recordset = Nothing
        ' Empty text clears the selection. Otherwise FindString selects the first item whose text
        ' starts with the given text, or -1 (no selection) when none matches.
        Dim combo = Sub(cb As ComboBox, texto As String) cb.SelectedIndex = If(texto = "", -1, cb.FindString(texto))
        Dim data = Sub(dtp As DateTimePicker, campo As String)
                       ' A NULL date leaves the picker as Limpar set it, showing today's date and
                       ' unchecked, so a later Salvar writes NULL again.
                       If IsDBNull(rs(campo).Value) Then Exit Sub
                       dtp.Value = rs(campo).Value
                       dtp.Checked = True
                   End Sub

        ' Clears first so that nothing from a previously shown meter survives, including the unit
        ' fields when this meter has no unit. This also resets cadastroIndividual to True.
        Limpar(False)

        rs = ComandoParametrizado("SELECT * FROM `" & strBD_Medicao & "`.`medidor` WHERE `id` = ?", pIdMedidor).Execute()
        ' When no row matches, the method returns with the form left cleared and shows no message.
        If rs.RecordCount = 0 Then Exit Sub

        ' Setting the control id means the next Salvar runs an UPDATE with WHERE `id` =
        ' pIdMedidor.
        txtCodigoControle.Text = pIdMedidor
        txtCodigo.Text = txtCodigoControle.Text
        txtCodigoAlmox.Text = ValidarCampo(rs("id_almox"), "")
        txtNumero.Text = ValidarCampo(rs("numero"), "")
        txtModelo.Text = ValidarCampo(rs("modelo"), "")
        data(dtpDataAquisicao, "data_aquisicao")
        data(dtpDataInstalacao, "data_instalacao")
        data(dtpDataFabricacao, "data_fabricacao")
        data(dtpDataDesativacao, "data_desativacao")
        chkFaseA.Checked = ValidarCampo(rs("fase_ligacao"), "").Contains("A")
        chkFaseB.Checked = ValidarCampo(rs("fase_ligacao"), "").Contains("B")
        chkFaseC.Checked = ValidarCampo(rs("fase_ligacao"), "").Contains("C")
        chkFaseN.Checked = ValidarCampo(rs("fase_ligacao"), "").Contains("N")
        ' A NULL digit count becomes 0, the same value Limpar uses.
        nudDigitos.Value = ValidarCampo(rs("numero_digitos"), "0")
        chkAtivo.Checked = rs("ativo").Value
        txtCodigoTipoMedidorAlmox.Text = ValidarCampo(rs("id_tipo_medidor_almox"), "")
        txtDescricaoTipoMedidorAlmox.Text = ValidarCampo(rs("descricao_tipo_medidor_almox"), "")
        txtCodigoTipoMedidor.Text = ValidarCampo(rs("id_tipo_medidor"), "")
        txtDescricaoTipoMedidor.Text = ValidarCampo(rs("descricao_tipo_medidor"), "")
        txtCodigoTransformador.Text = ValidarCampo(rs("id_transformador"), "")
        txtDescricaoTransformador.Text = ValidarCampo(rs("descricao_transformador"), "")
        txtCodigoTipoFase.Text = ValidarCampo(rs("id_tipo_fase"), "")
        txtDescricaoTipoFase.Text = ValidarCampo(rs("descricao_tipo_fase"), "")
        txtDescricaoGrandezaMedida.Text = ValidarCampo(rs("descricao_tipo_grandeza_medida"), "")
        ' The id is padded to five digits to match how combo items begin, e.g. 12 becomes "00012".
        ' A NULL id gives "", which clears the combo.
        combo(cbTipoPadraoMedicao, If(IsDBNull(rs("id_tipo_padrao_medicao").Value), "", Format(rs("id_tipo_padrao_medicao").Value, "00000")))
        combo(cbFabricante, If(IsDBNull(rs("id_fabricante").Value), "", Format(rs("id_fabricante").Value, "00000")))
        combo(cbDisjuntor, If(IsDBNull(rs("id_disjuntor").Value), "", Format(rs("id_disjuntor").Value, "00000")))
        txtCodigoBobinaTensao.Text = ValidarCampo(rs("id_tensao"), "")
        txtDescricaoBobinaTensao.Text = ValidarCampo(rs("descricao_tensao"), "")
        txtCodigoBobinaCorrente.Text = ValidarCampo(rs("id_corrente"), "")
        txtDescricaoBobinaCorrente.Text = ValidarCampo(rs("descricao_corrente"), "")
        combo(cbSituacao, ValidarCampo(rs("situacao"), ""))
        ' Only the codes N and E are mapped. Any other value leaves the box empty, as Limpar left
        ' it.
        If ValidarCampo(rs("tipo_medicao"), "") = "N" Then
            txtDescricaoTipoMedicao.Text = "NORMAL"
        ElseIf ValidarCampo(rs("tipo_medicao"), "") = "E" Then
            txtDescricaoTipoMedicao.Text = "ELETRÔNICA"
        End If
        txtConstKvarh.Text = ValidarCampo(rs("const_kvarh"), "0")
        txtConstKvarh_fp.Text = ValidarCampo(rs("const_kvarh_fp"), "0")
        txtConstKvarh_p.Text = ValidarCampo(rs("const_kvarh_p"), "0")
        txtConstKw.Text = ValidarCampo(rs("const_kw"), "0")
        txtConstKw_fp.Text = ValidarCampo(rs("const_kw_fp"), "0")
        txtConstKw_p.Text = ValidarCampo(rs("const_kw_p"), "0")
        txtConstKwh.Text = ValidarCampo(rs("const_kwh"), "0")
        txtConstKwh_fp.Text = ValidarCampo(rs("const_kwh_fp"), "0")
        txtConstKwh_p.Text = ValidarCampo(rs("const_kwh_p"), "0")
        ' Notes are loaded only from the RTF column. When it is NULL or empty, the box stays
        ' cleared even if the plain observacoes column has text.
        If ValidarCampo(rs("observacoes_rtf"), "") <> "" Then txtObservacoes.Rtf = rs("observacoes_rtf").Value
        If Not IsDBNull(rs("data_hora_usuario").Value) Then
            lbAlteracao.Text = "Última alteração: " & Format(rs("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(rs("data_hora_usuario").Value, "HH:mm") & "hs"
        End If

        ' zlc is formatted as its first three characters, a dot, characters 4 and 5, a dot, then
        ' its last six characters. For example, 12345678901 becomes 123.45.678901. The fields are
        ' filled from the first linked unit only.
        rs = ComandoParametrizado("SELECT *, CONVERT(CONCAT(LEFT(`zlc`, 3), '.', MID(`zlc`, 4, 2), '.', RIGHT(`zlc`, 6)) USING utf8) AS `zlc_uc` FROM `uc` WHERE `id_medidor` = ?", pIdMedidor).Execute()
        If rs.RecordCount > 0 Then
            txtCodigoUnidadeConsumidora.Text = ValidarCampo(rs("id"), "")
            txtZonaLivroConta.Text = ValidarCampo(rs("zlc_uc"), "")
            txtRota.Text = ValidarCampo(rs("rota"), "")
            txtSequencia.Text = ValidarCampo(rs("sequencia"), "")
            txtGrupo.Text = ValidarCampo(rs("grupo"), "")
            txtClasse.Text = ValidarCampo(rs("classe"), "")
            txtSubClasse.Text = ValidarCampo(rs("subclasse"), "")
            txtNome.Text = ValidarCampo(rs("nome"), "")
            txtEndereco.Text = ValidarCampo(rs("endereco"), "")
            txtNumeroEndereco.Text = ValidarCampo(rs("numero"), "")
            txtCep.Text = ValidarCampo(rs("cep"), "")
            txtComplemento.Text = ValidarCampo(rs("complemento"), "")
            txtBairro.Text = ValidarCampo(rs("bairro"), "")
            txtDistrito.Text = ValidarCampo(rs("distrito"), "")
            txtMunicipio.Text = ValidarCampo(rs("municipio"), "")
            txtUf.Text = ValidarCampo(rs("uf"), "")
            txtFaseUc.Text = ValidarCampo(rs("tipo_fase"), "")
            txtSituacao.Text = ValidarCampo(rs("situacao"), "")
        End If

        ' Puts focus on the code box with its text selected, so the user can type another code at
        ' once.
        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

#End Region

#Region "Botões e Menus"

    ''' <summary>
    ''' Deletes the loaded meter after a Yes/No confirmation. When nothing is loaded (no control
    ''' id), it does nothing.
    ''' </summary>
    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        Dim strSQL As String

        If txtCodigoControle.Text = "" Then
            Exit Sub
        End If

        If MsgBox("Tem certeza de que deseja excluir o medidor selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            strSQL = ""
            strSQL = "DELETE "
            strSQL = strSQL & "FROM `" & strBD_Medicao & "`.`medidor` "
            ' The row is chosen by txtCodigoControle, the id set by LocalizarMedidor or by the
            ' insert in Salvar, not by the editable txtCodigo.
            strSQL = strSQL & "WHERE `id` = " & txtCodigoControle.Text & " "

            If Executar(strSQL, True, True, 0) = True Then
                ' After a successful delete, the form is cleared, so the deleted id can't be saved
                ' or deleted again.
                Limpar(False)
                MsgBox("Medidor excluído com sucesso!", MsgBoxStyle.Information)
            Else
                MsgBox("Ocorreu um erro ao excluir o medidor!", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        ' Passes this form and the method name as a string. The compiler therefore won't flag this
        ' call if LocalizarMedidor is renamed.
        Call PesquisarMedidor(Me, "LocalizarMedidor", strBD_Medicao, "")
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

#End Region

#Region "Form"

    ''' <summary>
    ''' Brings the owner form back to the front and disposes this form. The form must be shown with
    ''' an Owner, because Me.Owner is used without a Nothing check.
    ''' </summary>
    Private Sub frmCadastroMedidor_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Shortcuts: Ctrl+N new, Ctrl+S save, Ctrl+E delete, Ctrl+L search, Esc close. Each one
    ''' suppresses the key and calls PerformClick on the matching button. PerformClick has no effect
    ''' on a button that can't be selected, so Ctrl+E does nothing while btExcluir is hidden.
    ''' </summary>
    Private Sub frmCadastroMedidor_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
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

    ''' <summary>
    ''' Delete is offered only to the login admin. The three combos are filled here, and Salvar and
    ''' LocalizarMedidor depend on their items starting with a five-digit id and having the
    ''' description at character 9.
    ''' </summary>
    Private Sub frmCadastroMedidor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'somente usuários avançados (administradores) podem excluir registros
        Me.btExcluir.Visible = (usuario.login = "admin")

        FillComboBox(Me.cbFabricante, "fabricante")
        FillComboBox(Me.cbTipoPadraoMedicao, "tipo_padrao_medicao")
        FillComboBox(Me.cbDisjuntor, "disjuntor")
    End Sub

    ''' <summary>
    ''' Resets every field to the state of an empty record. Dates are set to today but unchecked, so
    ''' they save as NULL. Constants are set to "0", and Ativo is checked. The control id is
    ''' cleared, so the next Salvar inserts.
    ''' </summary>
    Private Sub Limpar(pNovoRegistro As Boolean)
        Me.txtCodigoControle.Clear()
        Me.txtCodigo.Clear()
        Me.txtCodigoAlmox.Clear()
        Me.chkAtivo.Checked = True
        Me.txtNumero.Clear()
        Me.txtModelo.Clear()
        Me.chkFaseA.Checked = False
        Me.chkFaseB.Checked = False
        Me.chkFaseC.Checked = False
        Me.chkFaseN.Checked = False
        Me.nudDigitos.Value = 0
        Me.txtCodigoTipoMedidorAlmox.Clear()
        Me.txtDescricaoTipoMedidorAlmox.Clear()
        Me.txtCodigoTipoMedidor.Clear()
        Me.txtDescricaoTipoMedidor.Clear()
        Me.cbFabricante.SelectedIndex = -1
        Me.txtCodigoBobinaCorrente.Clear()
        Me.txtDescricaoBobinaCorrente.Clear()
        Me.txtCodigoBobinaTensao.Clear()
        Me.txtDescricaoBobinaTensao.Clear()
        Me.txtCodigoTipoFase.Clear()
        Me.txtDescricaoTipoFase.Clear()
        Me.cbTipoPadraoMedicao.SelectedIndex = -1
        Me.cbDisjuntor.SelectedIndex = -1
        Me.cbSituacao.SelectedIndex = -1
        Me.txtCodigoTransformador.Clear()
        Me.txtDescricaoTransformador.Clear()
        Me.txtDescricaoGrandezaMedida.Clear()
        Me.txtDescricaoTipoMedicao.Clear()
        Me.txtConstKw.Text = "0"
        Me.txtConstKw_fp.Text = "0"
        Me.txtConstKw_p.Text = "0"
        Me.txtConstKvarh.Text = "0"
        Me.txtConstKvarh_fp.Text = "0"
        Me.txtConstKvarh_p.Text = "0"
        Me.txtConstKwh.Text = "0"
        Me.txtConstKwh_fp.Text = "0"
        Me.txtConstKwh_p.Text = "0"
        Me.dtpDataAquisicao.Value = Now()
        Me.dtpDataAquisicao.Checked = False
        Me.dtpDataInstalacao.Value = Now()
        Me.dtpDataInstalacao.Checked = False
        Me.dtpDataFabricacao.Value = Now()
        Me.dtpDataFabricacao.Checked = False
        Me.dtpDataDesativacao.Value = Now()
        Me.dtpDataDesativacao.Checked = False
        Me.txtCodigoUnidadeConsumidora.Clear()
        Me.txtZonaLivroConta.Clear()
        Me.txtRota.Clear()
        Me.txtSequencia.Clear()
        Me.txtGrupo.Clear()
        Me.txtClasse.Clear()
        Me.txtSubClasse.Clear()
        Me.txtNome.Clear()
        Me.txtEndereco.Clear()
        Me.txtNumeroEndereco.Clear()
        Me.txtCep.Clear()
        Me.txtComplemento.Clear()
        Me.txtBairro.Clear()
        Me.txtDistrito.Clear()
        Me.txtMunicipio.Clear()
        Me.txtUf.Clear()
        Me.txtFaseUc.Clear()
        Me.txtUltimaLeitura.Clear()
        Me.txtUltimaLeituraForaPonta.Clear()
        Me.txtUltimaLeituraIntermediaria.Clear()
        Me.txtUltimaLeituraPonta.Clear()
        Me.cbFontSize.SelectedIndex = -1
        Me.txtObservacoes.Clear()
        Me.lbAlteracao.Text = ""

        ' Returns the form to individual mode and clears the batch numbering settings, so a clear
        ' never leaves a batch range active.
        Me.cadastroIndividual = True
        Me.numeroMedidorPrefixo = ""
        Me.numeroMedidorInicial = 0
        Me.numeroMedidorFinal = 0
        Me.numeroDigitosFormat = 0

        ' pNovoRegistro only decides where focus goes: the number box for a new entry, or the code
        ' box for a lookup.
        If pNovoRegistro = True Then
            Me.txtNumero.Select()
        Else
            Me.txtCodigo.Select()
        End If

    End Sub


#End Region

End Class
