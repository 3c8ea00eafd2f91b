' Edits one record of the ramal table in the bd_medicao database. Localizar loads a record by id
' into the controls, and Salvar writes it back with one INSERT or UPDATE. Side lookups fill in
' related data: material description from bd_almox, material classification from bd_vida, and
' consumer-unit data from bd_fatd. Consumer units are linked to or unlinked from the ramal by
' setting uc.id_ramal. txtCodigoPrincipal holds the id of the loaded or saved record and decides
' between insert and update. The parent form's Name switches the form into a mode that hands the
' saved id back to the parent and closes.
Imports ADODB
Imports Modulos

Public Class frmCadastroRamal
    ''' <summary>
    ''' Parent form whose Name is read in both the Load handler and Salvar, so it must be
    ''' non-Nothing when the form is shown.
    ''' </summary>
    Dim formParent As Form
    ''' <summary>
    ''' Database names are pasted into SQL as schema qualifiers. bd_medicao holds ramal and
    ''' ramal_formacao, bd_almox holds unidade and material, bd_vida holds material classifications,
    ''' and bd_fatd holds uc.
    ''' </summary>
    Dim bd_medicao As String
    Dim bd_almox As String
    Dim bd_vida As String
    Dim bd_fatd As String

    ''' <summary>
    ''' Only stores the database names and the parent; no query runs until the Load event.
    ''' </summary>
    Public Sub New(ByVal pStrBD_Medicao As String, ByVal pStrBD_Almox As String, ByVal pStrBD_Vida As String, ByVal pStrBD_Fatd As String, _
                    ByVal pFormParent As Form)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bd_medicao = pStrBD_Medicao
        bd_almox = pStrBD_Almox
        bd_vida = pStrBD_Vida
        bd_fatd = pStrBD_Fatd
        formParent = pFormParent
    End Sub

    Private Sub frmCadastroRamal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When the form is opened from any of these three order-service completion forms,
        ' creating, deleting and searching are turned off. Salvar tests the same three names to
        ' return the saved id to that parent.
        Select Case formParent.Name
            Case "frmOrdemServicoConclusaoNovaLigacao", "frmOrdemServicoConclusaoAltCarga", "frmOrdemServicoConclusaoReligProgramada"
                btNovo.Enabled = False
                btExcluir.Enabled = False
                btPesquisar.Enabled = False
        End Select

        ' Each database is checked before the list that depends on it is filled; a missing
        ' database shows a message and closes the form.
        If classPrincipal.VerificaSeExisteDabaBase(bd_almox) = True Then
            CarregarUnidadeAlmox()
        Else
            MessageBox.Show("Não existe o banco de dados " & bd_almox & "!" & vbCrLf & "Favor entrar em contato com DraroRix.", classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If

        If classPrincipal.VerificaSeExisteDabaBase(bd_medicao) = True Then
            CarregarFormacao()
        Else
            MessageBox.Show("Não existe o banco de dados " & bd_medicao & "!" & vbCrLf & "Favor entrar em contato com DraroRix.", classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills cmbUnidade with unit ids from bd_almox.unidade in id order. Localizar matches the
    ''' stored unidade against these items, so this must run first. A failed query or an empty table
    ''' leaves the list empty.
    ''' </summary>
    Private Sub CarregarUnidadeAlmox()
        Dim strSQL As String = ""
        Dim rs As New Recordset
        cmbUnidade.Items.Clear()
        strSQL = "SELECT `id` "
        strSQL = strSQL & "FROM `" & bd_almox & "`.`unidade` "
        strSQL = strSQL & "ORDER BY `id` "
        If classMySQL.Consultar(strSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                Do While rs.EOF = False
                    cmbUnidade.Items.Add(rs.Fields("id").Value)
                    rs.MoveNext()
                Loop
            End If
        End If
        ' Starts with no unit selected; cmbUnidade is one of the fields Salvar requires.
        cmbUnidade.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Defaults a new record to active and aerial; Salvar inserts rather than updates whenever
    ''' txtCodigoPrincipal is empty.
    ''' </summary>
    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        classPrincipal.LimparForm(Me)
        chkAtivo.Checked = True
        rbAerea.Checked = True
    End Sub

    ''' <summary>
    ''' Lists the uc rows whose id_ramal equals this ramal. The table is not schema-qualified here,
    ''' unlike LocalizarUC which reads bd_fatd.uc. Ids are padded to five digits, so 42 shows as
    ''' "00042"; btDelUC later reuses that text as the id.
    ''' </summary>
    Private Sub LocalizarUCVinculada(ByVal id_ramal As Double)
        Dim strSQL As String = "select id,zlc,nome from uc where id_ramal=" & id_ramal
        Dim rs As New Recordset
        Dim itemUC As New ListViewItem
        lvUC.Items.Clear()
        If classMySQL.Consultar(strSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                Do While rs.EOF = False
                    itemUC = lvUC.Items.Add(Format(rs.Fields("id").Value, "00000"))
                    ' Appending "" turns a null zlc into an empty string before it is added.
                    itemUC.SubItems.Add(rs.Fields("zlc").Value & "")
                    itemUC.SubItems.Add(rs.Fields("nome").Value)
                    rs.MoveNext()
                Loop
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the form, then loads one ramal by id. It is reached by Enter in txtCodigo and by the
    ''' ramal search dialog, which calls it by the name "Localizar"; renaming it breaks that dialog.
    ''' </summary>
    Public Sub Localizar(ByVal id As Double)
        Dim strSQL As String
        strSQL = "select * from " & bd_medicao & ".ramal where id=" & id
        Dim rs As New Recordset
        classPrincipal.LimparForm(Me)
        If classMySQL.Consultar(strSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                ' For example, id 7 shows as "00007". Copying it to txtCodigoPrincipal marks the
                ' record as loaded, so the next save becomes an UPDATE of this id.
                txtCodigo.Text = Format(id, "00000")
                txtCodigoPrincipal.Text = txtCodigo.Text
                ' A true value checks the phase box; otherwise the box stays as the clear left it.
                If rs.Fields("fase_a").Value Then chkFaseA.Checked = True
                If rs.Fields("fase_b").Value Then chkFaseB.Checked = True
                If rs.Fields("fase_c").Value Then chkFaseC.Checked = True
                If rs.Fields("fase_n").Value Then chkFaseN.Checked = True
                If rs.Fields("particular").Value = 1 Then chkParticular.Checked = True
                ' Any value other than "A" selects subterranean, which matches the "S" that Salvar
                ' writes.
                If rs.Fields("tipo_ligacao").Value = "A" Then
                    rbAerea.Checked = True
                Else
                    rbSubterranea.Checked = True
                End If
                txtCodigoAlmox.Text = Format(rs.Fields("id_almox").Value, "00000")
                txtDescricaoAlmox.Text = rs.Fields("descricao_almox").Value & ""
                txtComprimento.Text = rs.Fields("comprimento").Value
                txtQuantidade.Text = rs.Fields("quantidade").Value
                chkAtivo.Checked = rs.Fields("ativo").Value

                ' FindString selects the first item that begins with the stored text, or gives -1
                ' if none does, so an unknown unit leaves the box empty.
                If IsDBNull(rs.Fields("unidade").Value) Then
                    cmbUnidade.SelectedIndex = -1
                Else
                    cmbUnidade.SelectedIndex = cmbUnidade.FindString(rs.Fields("unidade").Value.ToString())
                End If

                ' Formation items read "NNN - description", so the search key is the three-digit
                ' id plus " - ". For example, id 5 searches "005 - ". Changing the selection fires
                ' cmbFormacao_SelectedIndexChanged, which refills txtQuantidadeFormacao from
                ' ramal_formacao.
                cmbFormacao.SelectedIndex = cmbFormacao.FindString(Format(rs.Fields("id_formacao").Value, "000") & " - ")
                ' Situacao is only displayed here; Salvar never writes it.
                Select Case rs.Fields("situacao").Value
                    Case "N"
                        txtSituacao.Text = "N - Não vinculado"
                    Case "I"
                        txtSituacao.Text = "I - Imobilizado"
                    Case "D"
                        txtSituacao.Text = "D - Desativado"
                    Case Else
                        txtSituacao.Text = "<Não definido>"
                End Select

                ' Any conversion error in the date block is swallowed, so the remaining date
                ' fields keep whatever they held. An unchecked picker stands for NULL, and Now is
                ' only a display value.
                Try
                    If IsDBNull(rs.Fields("data_servico").Value) = False Then
                        dtpDataServico.Value = CDate(rs.Fields("data_servico").Value)
                        dtpDataServico.Checked = True
                    Else
                        dtpDataServico.Value = Now()
                        dtpDataServico.Checked = False
                    End If

                    If IsDBNull(rs.Fields("data_desativacao").Value) = False Then
                        dtpDataDesativacao.Value = CDate(rs.Fields("data_desativacao").Value)
                        dtpDataDesativacao.Checked = True
                    Else
                        dtpDataDesativacao.Value = Now()
                        dtpDataDesativacao.Checked = False
                    End If

                    If IsDBNull(rs.Fields("data_hora_usuario").Value) = False Then
                        ' Shows the last-change stamp as day/month/year followed by hours:minutes
                        ' and "hs".
                        lbAlteracao.Text = "Última alteração: " & Format(rs.Fields("data_hora_usuario").Value, "dd/MM/yyyy") & ", às " & Format(rs.Fields("data_hora_usuario").Value, "HH:mm") & "hs"
                    End If
                Catch ex As Exception

                End Try


                ' Reloads the classification rows for the stored material; the UC list is then
                ' rebuilt from the record code.
                If txtCodigoAlmox.Text.Length > 0 Then LocalizarClassificacaoVida(CDbl(txtCodigoAlmox.Text))

                LocalizarUCVinculada(CDbl(txtCodigo.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Doubles backslashes and then single quotes, so a\b'c becomes a\\b''c inside the quoted SQL
    ''' literal.
    ''' </summary>
    Private Function EscaparSQL(ByVal texto As String) As String
        Return Replace(Replace(texto, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Requires the almox code, length and unit before saving. It then builds one column list in
    ''' MySQL's "SET col=value" form, which works for both INSERT and UPDATE. Returns True only when
    ''' Executar reports success.
    ''' </summary>
    Private Function Salvar() As Boolean
        Dim strMsgTestarCampos As String
        Dim blReturn As Boolean
        Dim ctrls As Control() = New Control() {txtCodigoAlmox, txtComprimento, cmbUnidade}
        strMsgTestarCampos = classPrincipal.TestarCampos(ctrls)
        If strMsgTestarCampos.Length > 0 Then
            MsgBox(strMsgTestarCampos, MsgBoxStyle.Exclamation, "Informação requerida")
            blReturn = False
        Else
            Dim strSQL As String
            ' txtCodigoPrincipal decides the statement type: non-empty gives an UPDATE, empty
            ' gives an INSERT.
            strSQL = IIf(txtCodigoPrincipal.Text.Length > 0, "update " & bd_medicao & ".ramal set ", "insert into `" & bd_medicao & "`.`ramal` set ")
            ' Check boxes are stored as 1 or 0.
            strSQL = strSQL & "fase_a=" & IIf(chkFaseA.Checked = True, 1, 0) & ","
            strSQL = strSQL & "fase_b=" & IIf(chkFaseB.Checked = True, 1, 0) & ","
            strSQL = strSQL & "fase_c=" & IIf(chkFaseC.Checked = True, 1, 0) & ","
            strSQL = strSQL & "fase_n=" & IIf(chkFaseN.Checked = True, 1, 0) & ","
            strSQL = strSQL & "particular=" & IIf(chkParticular.Checked = True, 1, 0) & ","
            strSQL = strSQL & "tipo_ligacao='" & IIf(rbAerea.Checked = True, "A", "S") & "',"
            ' Val yields 0 for text that is not numeric.
            strSQL = strSQL & "id_almox=" & Val(txtCodigoAlmox.Text) & ","
            strSQL = strSQL & "descricao_almox='" & EscaparSQL(txtDescricaoAlmox.Text) & "',"
            ' Non-numeric text becomes 0 before SetDoubleMySql formats it for the statement;
            ' quantity gets the same handling.
            strSQL = strSQL & "comprimento=" & classPrincipal.SetDoubleMySql(IIf(IsNumeric(txtComprimento.Text), txtComprimento.Text, 0)) & ","
            strSQL = strSQL & "quantidade=" & classPrincipal.SetDoubleMySql(IIf(IsNumeric(txtQuantidade.Text), txtQuantidade.Text, 0)) & ","
            strSQL = strSQL & "unidade='" & EscaparSQL(cmbUnidade.Text) & "',"

            ' An unchecked date picker stores NULL, mirroring how Localizar reads it back.
            If dtpDataServico.Checked Then
                strSQL = strSQL & "data_servico='" & Format(dtpDataServico.Value, "yyyy-MM-dd") & "',"
            Else
                strSQL = strSQL & "data_servico=NULL,"
            End If

            If dtpDataDesativacao.Checked Then
                strSQL = strSQL & "data_desativacao='" & Format(dtpDataDesativacao.Value, "yyyy-MM-dd") & "',"
            Else
                strSQL = strSQL & "data_desativacao=NULL,"
            End If

            ' The formation columns are written only when an item is selected. For example, "005 -
            ' Cabo" gives id_formacao=005 from characters 1 to 3 and descricao_formacao "Cabo"
            ' from character 7, because characters 4 to 6 are " - ".
            If cmbFormacao.SelectedIndex >= 0 Then
                strSQL = strSQL & "id_formacao=" & Mid(cmbFormacao.Text, 1, 3) & ","
                strSQL = strSQL & "descricao_formacao='" & EscaparSQL(Mid(cmbFormacao.Text, 7)) & "',"
                strSQL = strSQL & "quantidade_formacao=" & classPrincipal.SetDoubleMySql(IIf(IsNumeric(txtQuantidadeFormacao.Text), txtQuantidadeFormacao.Text, 0)) & ","
            End If

            strSQL = strSQL & "ativo=" & IIf(chkAtivo.Checked = True, 1, 0) & ","
            strSQL = strSQL & "id_usuario=" & classPrincipal.usuario.id & ","
            ' The timestamp is the last column and has no trailing comma, so any column added
            ' later must go before it.
            strSQL = strSQL & "data_hora_usuario='" & Format(classPrincipal.GetDataHoraMySQL(), "yyyy-MM-dd HH:mm:ss") & "'"
            ' The UPDATE targets txtCodigoPrincipal rather than txtCodigo, so typing a different
            ' code without loading it does not change which row is written.
            If txtCodigoPrincipal.Text.Length > 0 Then strSQL = strSQL & " where id=" & txtCodigoPrincipal.Text
            If classMySQL.Executar(strSQL, True, True, 0) Then
                blReturn = True
                If txtCodigoPrincipal.Text.Length <= 0 Then
                    ' After an insert, the new id goes into both code boxes, so a second save
                    ' updates the same row instead of inserting again.
                    txtCodigoPrincipal.Text = Format(classPrincipal.GetLastInsertID(bd_medicao & ".ramal"), "00000")
                    txtCodigo.Text = txtCodigoPrincipal.Text
                End If
                MsgBox("Salvo com sucesso.", MsgBoxStyle.Information, "Salvar")

                ' In the completion-form mode, the parent's LocalizarRamal is called late-bound
                ' with the id text, then the owner is brought forward and this form disposed.
                ' Me.Owner must have been set by whoever showed the form.
                Select Case formParent.Name
                    Case "frmOrdemServicoConclusaoNovaLigacao", "frmOrdemServicoConclusaoAltCarga", "frmOrdemServicoConclusaoReligProgramada"
                        CallByName(formParent, "LocalizarRamal", CallType.Method, txtCodigoPrincipal.Text)
                        Me.Owner.BringToFront()
                        Me.Dispose()
                End Select

            Else
                blReturn = False
            End If
        End If
        Salvar = blReturn
    End Function

    Private Sub txtCodigoUC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoUC.GotFocus
        txtCodigoUC.SelectAll()
    End Sub


    ''' <summary>
    ''' Loads only active formations as "NNN - description". Salvar and the selection handler parse
    ''' the id back with Mid(...,1,3), so ids must fit in three digits for that parse to hold.
    ''' </summary>
    Private Sub CarregarFormacao()
        Dim strSQL As String = "select id,descricao from " & bd_medicao & ".ramal_formacao where ativo=1"
        Dim rs As New Recordset
        cmbFormacao.Items.Clear()
        If classMySQL.Consultar(strSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                Do While rs.EOF = False
                    cmbFormacao.Items.Add(Format(rs.Fields("id").Value, "000") & " - " & rs.Fields("descricao").Value)
                    rs.MoveNext()
                Loop
            End If
        End If
    End Sub


    ''' <summary>
    ''' Enter looks up the typed UC code, which is converted implicitly to the Double parameter; F3
    ''' opens the UC search instead.
    ''' </summary>
    Private Sub txtCodigoUC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoUC.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigoUC.Text.Length > 0 Then
            LocalizarUC(txtCodigoUC.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesqUC.PerformClick()
        End If
    End Sub


    Private Sub txtCodigoUC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoUC.KeyPress
        ' SomenteInteger filters each key press, so the code boxes hold integer text for the
        ' implicit conversions.
        classPrincipal.SomenteInteger(e.KeyChar, txtCodigoUC, False)
    End Sub

    ''' <summary>
    ''' Clears the material fields and classification list first, so an unknown id leaves them all
    ''' empty. The material search dialog calls this method by the name "LocalizarMaterialAlmox".
    ''' </summary>
    Public Sub LocalizarMaterialAlmox(ByVal id As Double)
        Dim strSQL As String = "select descricao from " & bd_almox & ".material where id=" & id
        Dim rs As New Recordset
        txtCodigoAlmox.Text = ""
        txtDescricaoAlmox.Text = ""
        Me.lvClassificacao.Items.Clear()
        If classMySQL.Consultar(strSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                txtCodigoAlmox.Text = Format(id, "00000")
                txtDescricaoAlmox.Text = rs.Fields("descricao").Value & ""
                LocalizarClassificacaoVida(id)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds ten label/code/description rows from the bd_vida material record; a null column shows
    ''' as empty. It does not clear lvClassificacao itself, while LocalizarMaterialAlmox clears it
    ''' beforehand.
    ''' </summary>
    Public Sub LocalizarClassificacaoVida(ByVal id As Double)
        Dim strSQL As String = "select * from " & bd_vida & ".material where id=" & id
        Dim rs As New Recordset
        Dim itemClass As New ListViewItem
        If classMySQL.Consultar(strSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                itemClass = lvClassificacao.Items.Add("Tipo UC")
                itemClass.SubItems.Add(rs.Fields("tipo_uc").Value & "")
                itemClass.SubItems.Add(rs.Fields("tipo_uc_descricao").Value & "")
                itemClass = lvClassificacao.Items.Add("Tipo Bem")
                itemClass.SubItems.Add(rs.Fields("tipo_bem").Value & "")
                itemClass.SubItems.Add(rs.Fields("tipo_bem_descricao").Value & "")
                itemClass = lvClassificacao.Items.Add("A2")
                itemClass.SubItems.Add(rs.Fields("a2").Value & "")
                itemClass.SubItems.Add(rs.Fields("a2_descricao").Value & "")
                itemClass = lvClassificacao.Items.Add("A3")
                itemClass.SubItems.Add(rs.Fields("a3").Value & "")
                itemClass.SubItems.Add(rs.Fields("a3_descricao").Value & "")
                itemClass = lvClassificacao.Items.Add("A4")
                itemClass.SubItems.Add(rs.Fields("a4").Value & "")
                itemClass.SubItems.Add(rs.Fields("a4_descricao").Value & "")
                itemClass = lvClassificacao.Items.Add("A5")
                itemClass.SubItems.Add(rs.Fields("a5").Value & "")
                itemClass.SubItems.Add(rs.Fields("a5_descricao").Value & "")
                itemClass = lvClassificacao.Items.Add("A6")
                itemClass.SubItems.Add(rs.Fields("a6").Value & "")
                itemClass.SubItems.Add(rs.Fields("a6_descricao").Value & "")
                itemClass = lvClassificacao.Items.Add("UAR")
                itemClass.SubItems.Add(rs.Fields("uar").Value & "")
                itemClass.SubItems.Add(rs.Fields("uar_descricao").Value & "")
                itemClass = lvClassificacao.Items.Add("Tipo UC2")
                itemClass.SubItems.Add(rs.Fields("tipo_uc2").Value & "")
                itemClass.SubItems.Add(rs.Fields("tipo_uc2_descricao").Value & "")
                itemClass = lvClassificacao.Items.Add("Tipo UC3")
                itemClass.SubItems.Add(rs.Fields("tipo_uc3").Value & "")
                itemClass.SubItems.Add(rs.Fields("tipo_uc3_descricao").Value & "")
            End If
        End If
    End Sub

    Private Sub txtCodigoAlmox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoAlmox.GotFocus
        txtCodigoAlmox.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter looks up the material; the text is converted to Double implicitly.
    ''' </summary>
    Private Sub txtCodigoAlmox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoAlmox.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigoAlmox.Text.Length > 0 Then
            LocalizarMaterialAlmox(txtCodigoAlmox.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesqAlmox.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoAlmox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoAlmox.KeyPress
        classPrincipal.SomenteInteger(e.KeyChar, txtCodigoAlmox, False)
    End Sub

    ''' <summary>
    ''' Clears the same three things LocalizarMaterialAlmox clears before its lookup.
    ''' </summary>
    Private Sub btLimparAlmox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparAlmox.Click
        txtCodigoAlmox.Text = ""
        txtDescricaoAlmox.Text = ""
        Me.lvClassificacao.Items.Clear()
    End Sub

    Private Sub txtComprimento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComprimento.GotFocus
        txtComprimento.SelectAll()
    End Sub

    ''' <summary>
    ''' SomenteDouble filters key presses for the decimal fields before Salvar's IsNumeric test.
    ''' </summary>
    Private Sub txtComprimento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtComprimento.KeyPress
        classPrincipal.SomenteDouble(e.KeyChar, txtComprimento, False)
    End Sub

    Private Sub txtQuantidade_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuantidade.GotFocus
        txtQuantidade.SelectAll()
    End Sub

    Private Sub txtQuantidade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantidade.KeyPress
        classPrincipal.SomenteDouble(e.KeyChar, txtQuantidade, False)
    End Sub

    ''' <summary>
    ''' Clears the UC fields, then fills them from bd_fatd.uc. An unknown id leaves txtCodigoUC
    ''' empty, which keeps btAddUC from linking anything.
    ''' </summary>
    Public Sub LocalizarUC(ByVal id As Double)
        Dim strSQL As String = "select nome, zlc, endereco from " & bd_fatd & ".uc where id=" & id
        Dim rs As New Recordset
        txtCodigoUC.Text = ""
        txtNomeUC.Text = ""
        txtZLC.Text = ""
        txtEndereco.Text = ""
        If classMySQL.Consultar(strSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                txtCodigoUC.Text = Format(id, "00000")
                txtNomeUC.Text = rs.Fields("nome").Value.ToString
                txtZLC.Text = rs.Fields("zlc").Value.ToString
                txtEndereco.Text = rs.Fields("endereco").Value.ToString
            End If
        End If
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter loads the typed ramal; F3 clicks the search button.
    ''' </summary>
    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigo.Text.Length > 0 Then
            Localizar(txtCodigo.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisar.PerformClick()
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        classPrincipal.SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    Private Sub btLimparUC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparUC.Click
        txtCodigoUC.Text = ""
        txtNomeUC.Text = ""
        txtZLC.Text = ""
        txtEndereco.Text = ""
    End Sub

    ''' <summary>
    ''' Each search helper gets this form and a method name; the chosen result comes back through
    ''' that method, so those names must match the public methods here.
    ''' </summary>
    Private Sub btPesqAlmox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesqAlmox.Click
        modPesquisa.PesquisarMaterialAlmox(Me, "LocalizarMaterialAlmox", bd_almox, "")
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        modPesquisa.PesquisarRamal(Me, "Localizar", bd_medicao, "")
    End Sub

    Private Sub btPesqUC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesqUC.Click
        modPesquisa.PesquisarUC(Me, "LocalizarUC", bd_fatd, "")
    End Sub

    ''' <summary>
    ''' Each selected UC is unlinked by setting its id_ramal to 0, using the padded code from the
    ''' list (for example "00042"). The row is then taken off the list whether or not the update
    ''' reports success.
    ''' </summary>
    Private Sub btDelUC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDelUC.Click
        For Each itemSelected As ListViewItem In lvUC.SelectedItems
            Dim strSQL As String = "update uc set id_ramal=0 where id=" & itemSelected.SubItems(0).Text
            classMySQL.Executar(strSQL, True, True, 0)
            itemSelected.Remove()
        Next
    End Sub

    ''' <summary>
    ''' Linking needs both a looked-up UC and a ramal code in txtCodigo.
    ''' </summary>
    Private Sub btAddUC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddUC.Click
        If txtCodigoUC.Text.Length > 0 And txtCodigo.Text.Length > 0 Then
            AddUC()
        End If
    End Sub

    ''' <summary>
    ''' Points the UC at the ramal in txtCodigo and adds a matching list row with the padded code,
    ''' ZLC and name. It then clears the UC fields ready for the next entry.
    ''' </summary>
    Private Sub AddUC()
        Dim strSQL As String = "update uc set id_ramal=" & Val(txtCodigo.Text) & " where id=" & Val(txtCodigoUC.Text)
        classMySQL.Executar(strSQL, True, True, 0)
        Dim item As New ListViewItem
        item = lvUC.Items.Add(Format(Convert.ToDouble(txtCodigoUC.Text), "00000"))
        item.SubItems.Add(txtZLC.Text)
        item.SubItems.Add(txtNomeUC.Text)
        txtCodigoUC.Text = ""
        txtZLC.Text = ""
        txtNomeUC.Text = ""
        txtEndereco.Text = ""
    End Sub

    ''' <summary>
    ''' A selection loads the default quantity for that formation from ramal_formacao, keyed by the
    ''' first three characters of the item. With no selection the quantity box is cleared.
    ''' </summary>
    Private Sub cmbFormacao_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormacao.SelectedIndexChanged
        If cmbFormacao.SelectedIndex >= 0 Then
            txtQuantidadeFormacao.Text = classPrincipal.GetValorCampoTabela("quantidade", bd_medicao & ".ramal_formacao", "id=" & Mid(Me.cmbFormacao.Text, 1, 3), "", True)
        Else
            txtQuantidadeFormacao.Text = ""
            cmbFormacao.SelectedIndex = -1
        End If
    End Sub

End Class
