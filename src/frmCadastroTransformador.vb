Imports System.Windows.Forms.Control
Imports ADODB
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports System.Text.RegularExpressions
''' <summary>
''' Windows form for registering and editing one transformer. Lookup combos are filled from the
''' measurement database on load. Numeric and description fields are copied to and from one
''' `transformador` row. Saving builds a single INSERT or UPDATE statement from the controls.
''' </summary>
Public Class frmCadastroTransformador
    ''' <summary>
    ''' Record id passed in by the caller; any value above zero makes the Load handler open that
    ''' transformer, while zero opens an empty form for a new record.
    ''' </summary>
    Private idblIdTransformador As Double = 0

    Public Sub New(ByVal pdblIdTransformador As Double)
        MyBase.New()
        InitializeComponent()
        idblIdTransformador = pdblIdTransformador
    End Sub

    ''' <summary>
    ''' Fills a combo with the active power ratings as "NNN - descricao", clearing it first so
    ''' repeated calls do not duplicate items.
    ''' </summary>
    Private Sub CarregaCmbPotencia(ByRef cmb As ComboBox)
        Dim rst As ADODB.Recordset
        Dim strSql As String = ""
        ' The schema name comes from strBD_Medicao, so the same query runs against whichever
        ' measurement database that variable names.
        strSql += "SELECT `id`, `descricao` FROM " & strBD_Medicao & ".`potencia` WHERE `ativo` = 1"

        rst = New ADODB.Recordset

        cmb.Items.Clear()

        If Consultar(strSql, rst) Then
            With rst
                ' State 1 is ADO's open state; the recordset is read and closed only when
                ' Consultar left it open, so a failed or empty query just leaves the combo empty.
                If .State = 1 Then
                    If .RecordCount > 0 Then
                        Do While Not rst.EOF
                            ' The id is padded to three digits, so for id 7 the item reads "007 -
                            ' descricao". Localizar finds items by that prefix and Salvar reads
                            ' the id back as characters 1 to 3 and the description from character
                            ' 7, so this layout must stay in step with both.
                            cmb.Items.Add(Format(rst.Fields("id").Value, "000") & " - " & rst.Fields("descricao").Value)
                            rst.MoveNext()
                        Loop
                    End If
                    .Close()
                End If
            End With
        End If

        rst = Nothing
    End Sub

    ''' <summary>
    ''' Loads every active voltage into a combo in the same "NNN - descricao" layout. The Load
    ''' handler calls it twice, once for the primary tap and once for the secondary.
    ''' </summary>
    Private Sub CarregaCmbTensao(ByRef cmb As ComboBox)
        Dim rst As ADODB.Recordset
        Dim strSql As String = ""
        strSql += "SELECT `id`, `descricao` FROM " & strBD_Medicao & ".`tensao` WHERE `ativo` = 1"

        rst = New ADODB.Recordset

        cmb.Items.Clear()

        If Consultar(strSql, rst) Then
            With rst
                If .State = 1 Then
                    If .RecordCount > 0 Then
                        Do While Not rst.EOF
                            cmb.Items.Add(Format(rst.Fields("id").Value, "000") & " - " & rst.Fields("descricao").Value)
                            rst.MoveNext()
                        Loop
                    End If
                    .Close()
                End If
            End With
        End If

        rst = Nothing
    End Sub

    Private Sub CarregaCmbClasseTensao(ByRef cmb As ComboBox)
        Dim rst As ADODB.Recordset
        Dim strSql As String = ""
        ' Same as the voltage list, but only rows whose unit is kV in any letter case, since UPPER
        ' folds the stored value before comparing.
        strSql += "SELECT `id`, `descricao` FROM " & strBD_Medicao & ".`tensao` WHERE `ativo` = 1 AND UPPER(`unidade`)='KV'"
        rst = New ADODB.Recordset

        cmb.Items.Clear()

        If Consultar(strSql, rst) Then
            With rst
                If .State = 1 Then
                    If .RecordCount > 0 Then
                        Do While Not rst.EOF
                            cmb.Items.Add(Format(rst.Fields("id").Value, "000") & " - " & rst.Fields("descricao").Value)
                            rst.MoveNext()
                        Loop
                    End If
                    .Close()
                End If
            End With
        End If

        rst = Nothing
    End Sub

    Private Sub btLimparDescrAlmox_Click(sender As System.Object, e As System.EventArgs) Handles btLimparDescrAlmox.Click
        txtCodigoAlmox.Text = ""
        txtDescrAlmox.Text = ""
    End Sub

    Private Sub btPesqAlmox_Click(sender As System.Object, e As System.EventArgs) Handles btPesqAlmox.Click
        ' Opens the shared material search with this form and the name of the public
        ' LocalizarMatAlmox method; the string must keep matching that method's name.
        PesquisarMaterialAlmox(Me, "LocalizarMatAlmox", strBD_Almox, "")
    End Sub

    ''' <summary>
    ''' Looks up an inventory material by id and shows its padded code and description. Both boxes
    ''' are cleared first, so an unknown id leaves them blank rather than keeping the previous
    ''' material.
    ''' </summary>
    Public Sub LocalizarMatAlmox(ByVal id As Double)
        txtCodigoAlmox.Text = ""
        txtDescrAlmox.Text = ""

        Dim rst As ADODB.Recordset
        Dim strSql As String = ""
        strSql += "SELECT `descricao` FROM " & strBD_Almox & ".`material` WHERE `id` = " & id

        rst = New ADODB.Recordset

        If Consultar(strSql, rst) Then
            With rst
                If .State = 1 Then
                    If .RecordCount > 0 Then
                        ' Five-digit padding, e.g. id 42 becomes "00042"; `& ""` turns a null
                        ' description into an empty string.
                        txtCodigoAlmox.Text = Format(id, "00000")
                        txtDescrAlmox.Text = rst.Fields("descricao").Value & ""
                    End If
                    .Close()
                End If
            End With
        End If

        rst = Nothing
    End Sub

    ''' <summary>
    ''' Selecting all on focus lets a typed code replace the old one instead of being appended to
    ''' it.
    ''' </summary>
    Private Sub txtCodigoAlmox_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigoAlmox.GotFocus
        txtCodigoAlmox.SelectAll()
    End Sub

    Private Sub txtCodigoAlmox_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoAlmox.KeyDown
        ' Enter with a non-empty code looks the material up, with the text converted to Double
        ' implicitly; F3 opens the search dialog the same way the button does.
        If ((e.KeyCode = Keys.Return) And txtCodigoAlmox.Text.Length > 0) Then
            LocalizarMatAlmox(txtCodigoAlmox.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesqAlmox.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoAlmox_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoAlmox.KeyPress
        SomenteInteger(e.KeyChar, txtCodigoAlmox, False)
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' Loads a transformer by id into every control. It is called from Load, from Enter in the code
    ''' box and by the search form by name. The combos must already be filled, because selections
    ''' are made by matching the stored id against item prefixes.
    ''' </summary>
    Public Sub Localizar(ByVal id As Double)
        ' Clearing first means fields of a previously shown record never survive into this one,
        ' including when the id is not found.
        LimparForm(Me)

        Dim rst As ADODB.Recordset
        Dim strSql As String = ""
        strSql += "SELECT * FROM " & strBD_Medicao & ".`transformador` WHERE id=" & id

        rst = New ADODB.Recordset

        If Consultar(strSql, rst) Then
            If rst.RecordCount > 0 Then
                ' txtCodigoControle marks the form as holding an existing record; Salvar switches
                ' to UPDATE when it is non-empty.
                txtCodigo.Text = Format(id, "00000")
                txtCodigoControle.Text = txtCodigo.Text
                chkAtivo.Checked = rst.Fields("ativo").Value
                txtCodigoAlmox.Text = Format(rst.Fields("id_almox").Value, "00000")
                txtDescrAlmox.Text = rst.Fields("descricao_almox").Value & ""
                txtNumSerie.Text = rst.Fields("numero_serie").Value & ""
                txtModelo.Text = rst.Fields("modelo").Value & ""
                ' FindString returns the first item starting with the padded id, or -1 when none
                ' matches. Assigning -1 leaves the combo with no selection, which TestarCampos
                ' will then report on save.
                cmbDistrito.SelectedIndex = cmbDistrito.FindString(Format(rst.Fields("id_distrito").Value, "00000"))
                cmbLocal.SelectedIndex = cmbLocal.FindString(Format(rst.Fields("id_local").Value, "00000"))
                txtCodigoFabric.Text = Format(rst.Fields("id_fabricante").Value, "00000")
                txtDescrFabric.Text = rst.Fields("descricao_fabricante").Value & ""
                txtCodigoProprietario.Text = Format(rst.Fields("id_proprietario").Value, "00000")
                txtDescrProprietario.Text = rst.Fields("descricao_proprietario").Value & ""
                ' The connection type is matched by its stored description rather than an id,
                ' because Salvar saves only the text for this combo.
                cmbTipoLigacao.SelectedIndex = cmbTipoLigacao.FindString(ValidarCampo(rst.Fields("descricao_tipo_ligacao"), ""))
                chkTransfFaseA.Checked = rst.Fields("fase_a").Value
                chkTransfFaseB.Checked = rst.Fields("fase_b").Value
                chkTransfFaseC.Checked = rst.Fields("fase_c").Value
                chkTransfFaseN.Checked = rst.Fields("fase_n").Value
                cmbPotencia.SelectedIndex = cmbPotencia.FindString(Format(rst.Fields("id_potencia").Value, "000"))
                ' "Standard" gives two decimals with group separators, e.g. 1234.5 shows as
                ' 1.234,50 under a comma-decimal culture; Salvar reverses this by removing dots
                ' and turning the comma into a dot.
                txtReatancia.Text = Format(rst.Fields("reatancia").Value, "Standard")
                txtImpendancia.Text = Format(rst.Fields("impendancia").Value, "Standard")
                txtPerdaFerro.Text = Format(rst.Fields("perda_ferro").Value, "Standard")
                txtPerdaCobre.Text = Format(rst.Fields("perda_cobre").Value, "Standard")
                cmbTapPrimario.SelectedIndex = cmbTapPrimario.FindString(Format(rst.Fields("id_tap_primario").Value, "000"))
                cmbTapSecundario.SelectedIndex = cmbTapSecundario.FindString(Format(rst.Fields("id_tap_secundario").Value, "000"))
                cmbClasseTensao.SelectedIndex = cmbClasseTensao.FindString(Format(rst.Fields("id_classe_tensao").Value, "000"))
                txtFaixaTensaoInicial.Text = Format(rst.Fields("classe_inicial").Value, "Standard")
                txtFaixaTensaoFinal.Text = Format(rst.Fields("classe_final").Value, "Standard")
                ' The dates are assigned only when present, so a null date keeps whatever value
                ' the picker already had.
                If Not IsDBNull(rst.Fields("data_fabricacao").Value) Then dtpDataFabricacao.Value = rst.Fields("data_fabricacao").Value
                If Not IsDBNull(rst.Fields("data_compra").Value) Then dtpDataCompra.Value = rst.Fields("data_compra").Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same key handling as the material code: Enter loads the typed transformer id, F3 triggers
    ''' the transformer search button.
    ''' </summary>
    Private Sub txtCodigo_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If ((e.KeyCode = Keys.Return) And txtCodigo.Text.Length > 0) Then
            Localizar(txtCodigo.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesquisar.PerformClick()
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        SomenteInteger(e.KeyChar, txtCodigo, False)
    End Sub

    ''' <summary>
    ''' "New" just clears the form; with txtCodigoControle empty the next save becomes an INSERT.
    ''' </summary>
    Private Sub btNovo_Click(sender As System.Object, e As System.EventArgs) Handles btNovo.Click
        LimparForm(Me)
    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The combos are filled before Localizar runs, because Localizar selects items by prefix and
    ''' would find nothing in empty lists.
    ''' </summary>
    Private Sub frmCadastroTransformador_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Both tap combos share the voltage table, so primary and secondary offer the same
        ' choices.
        CarregaCmbTensao(cmbTapPrimario)
        CarregaCmbTensao(cmbTapSecundario)
        CarregaCmbPotencia(cmbPotencia)
        CarregaCmbClasseTensao(cmbClasseTensao)
        CarregaCmbDistrito(cmbDistrito)
        CarregaCmbLocal(cmbLocal)

        If idblIdTransformador > 0 Then
            Localizar(idblIdTransformador)
        End If
    End Sub

    ''' <summary>
    ''' The TAP description is rebuilt only when both taps are selected; otherwise it is blanked so
    ''' it never describes a half-filled pair.
    ''' </summary>
    Private Sub cmbTapPrimario_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTapPrimario.SelectedIndexChanged
        If cmbTapPrimario.SelectedIndex > -1 And cmbTapSecundario.SelectedIndex > -1 Then
            MontarDescricaoTAP()
        Else
            txtDescrTAP.Text = ""
        End If
    End Sub

    Private Sub MontarDescricaoTAP()
        ' Mid from character 7 drops the "NNN - " prefix, so "013 - 13,8 kV" and "002 - 220 V"
        ' give "13,8 kV | 220 V".
        txtDescrTAP.Text = Mid(cmbTapPrimario.Text, 7) & " | " & Mid(cmbTapSecundario.Text, 7)
    End Sub

    Private Sub cmbTapSecundario_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTapSecundario.SelectedIndexChanged
        If cmbTapPrimario.SelectedIndex > -1 And cmbTapSecundario.SelectedIndex > -1 Then
            MontarDescricaoTAP()
        Else
            txtDescrTAP.Text = ""
        End If
    End Sub

    Private Sub txtLimparFabric_Click(sender As System.Object, e As System.EventArgs) Handles txtLimparFabric.Click
        txtCodigoFabric.Text = ""
        txtDescrFabric.Text = ""
    End Sub

    ''' <summary>
    ''' Looks up a manufacturer by id, but only among active ones; an inactive or unknown id leaves
    ''' both manufacturer boxes blank.
    ''' </summary>
    Public Sub LocalizarFabricante(ByVal id As Double)
        Dim rst As ADODB.Recordset
        Dim strSql As String = "SELECT `descricao` FROM " & strBD_Medicao & ".`fabricante` WHERE `id` = " & id & " AND `ativo` = 1"

        rst = New ADODB.Recordset

        txtCodigoFabric.Text = ""
        txtDescrFabric.Text = ""

        If Consultar(strSql, rst) Then
            With rst
                If .State = 1 Then
                    If .RecordCount > 0 Then
                        txtCodigoFabric.Text = Format(id, "00000")
                        txtDescrFabric.Text = rst.Fields("descricao").Value & ""
                    End If
                    .Close()
                End If
            End With
        End If

        rst = Nothing
    End Sub

    Private Sub txtCodigoFabric_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigoFabric.GotFocus
        txtCodigoFabric.SelectAll()
    End Sub

    ''' <summary>
    ''' F3 is checked first and opens the manufacturer search; Enter with a code loads it directly.
    ''' </summary>
    Private Sub txtCodigoFabric_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoFabric.KeyDown
        If e.KeyCode = Keys.F3 Then
            PesquisarFabricante(Me, "LocalizarFabricante", strBD_Medicao, "")
        ElseIf ((e.KeyCode = Keys.Return) And txtCodigoFabric.Text.Length > 0) Then
            LocalizarFabricante(txtCodigoFabric.Text)
        End If
    End Sub

    Private Sub txtCodigoFabric_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoFabric.KeyPress
        SomenteInteger(e.KeyChar, txtCodigoFabric, False)
    End Sub

    Private Sub btLimparProprietario_Click(sender As System.Object, e As System.EventArgs) Handles btLimparProprietario.Click
        txtCodigoProprietario.Text = ""
        txtDescrProprietario.Text = ""
    End Sub

    ''' <summary>
    ''' Owner lookup with the same clear-then-fill pattern as the manufacturer, except that the
    ''' query has no active filter, so inactive owners are still found.
    ''' </summary>
    Public Sub LocalizarProprietario(ByVal id As Double)
        Dim rst As ADODB.Recordset
        Dim strSql As String = "SELECT `descricao` FROM " & strBD_Medicao & ".`proprietario` WHERE `id` = " & id

        rst = New ADODB.Recordset

        txtCodigoProprietario.Text = ""
        txtDescrProprietario.Text = ""

        If Consultar(strSql, rst) Then
            With rst
                If .State = 1 Then
                    If .RecordCount > 0 Then
                        txtCodigoProprietario.Text = Format(id, "00000")
                        txtDescrProprietario.Text = rst.Fields("descricao").Value & ""
                    End If
                    .Close()
                End If
            End With
        End If

        rst = Nothing
    End Sub

    Private Sub txtCodigoProprietario_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigoProprietario.GotFocus
        txtCodigoProprietario.SelectAll()
    End Sub

    Private Sub txtCodigoProprietario_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoProprietario.KeyDown
        ' Both F3 and the search button open the owner search with the LocalizarProprietario
        ' callback name.
        If e.KeyCode = Keys.F3 Then
            PesquisarProprietario(Me, "LocalizarProprietario", strBD_Medicao, "")
        ElseIf ((e.KeyCode = Keys.Return) And txtCodigoProprietario.Text.Length > 0) Then
            LocalizarProprietario(txtCodigoProprietario.Text)
        End If
    End Sub

    Private Sub txtCodigoProprietario_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoProprietario.KeyPress
        SomenteInteger(e.KeyChar, txtCodigoProprietario, False)
    End Sub

    Private Sub btPesqProprietario_Click(sender As System.Object, e As System.EventArgs) Handles btPesqProprietario.Click
        PesquisarProprietario(Me, "LocalizarProprietario", strBD_Medicao, "")
    End Sub

    Private Sub btPesqFabric_Click(sender As System.Object, e As System.EventArgs) Handles btPesqFabric.Click
        PesquisarFabricante(Me, "LocalizarFabricante", strBD_Medicao, "")
    End Sub

    ''' <summary>
    ''' Fills the district combo from the main database (strBancoDados, not the measurement one),
    ''' ordered by id.
    ''' </summary>
    Private Sub CarregaCmbDistrito(ByRef cmb As ComboBox)
        cmb.Items.Clear()

        Dim rst As ADODB.Recordset
        Dim strSql As String = "SELECT `id`, `descricao`, `descricao_municipio`, `descricao_uf` FROM " & strBancoDados & ".`logra_distrito` ORDER BY `id` ASC"

        rst = New ADODB.Recordset

        If Consultar(strSql, rst) Then
            With rst
                If .State = 1 Then
                    If .RecordCount > 0 Then
                        Do While Not rst.EOF
                            ' Ids are padded to five digits, e.g. "00012 - Centro / Cidade (UF)";
                            ' Salvar takes characters 1 to 5 as the id and everything from
                            ' character 9 as the description.
                            cmb.Items.Add(Format(rst.Fields("id").Value, "00000") & " - " & rst.Fields("descricao").Value & " / " & rst.Fields("descricao_municipio").Value & " (" & rst.Fields("descricao_uf").Value & ")")
                            rst.MoveNext()
                        Loop
                    End If
                    .Close()
                End If
            End With
        End If

        rst = Nothing
    End Sub

    ''' <summary>
    ''' Installation places use the same five-digit prefix as districts, and only active rows are
    ''' loaded.
    ''' </summary>
    Private Sub CarregaCmbLocal(ByRef cmb As ComboBox)
        cmb.Items.Clear()

        Dim rst As ADODB.Recordset
        Dim strSql As String = "SELECT `id`, `descricao` FROM " & strBD_Medicao & ".`local_instalacao` WHERE `ativo` = 1"

        rst = New ADODB.Recordset

        If Consultar(strSql, rst) Then
            With rst
                If .State = 1 Then
                    If .RecordCount > 0 Then
                        Do While Not rst.EOF
                            cmb.Items.Add(Format(rst.Fields("id").Value, "00000") & " - " & rst.Fields("descricao").Value & "")
                            rst.MoveNext()
                        Loop
                    End If
                    .Close()
                End If
            End With
        End If

        rst = Nothing
    End Sub

    Private Sub txtNumSerie_GotFocus(sender As Object, e As System.EventArgs) Handles txtNumSerie.GotFocus
        txtNumSerie.SelectAll()
    End Sub

    Private Sub txtModelo_GotFocus(sender As Object, e As System.EventArgs) Handles txtModelo.GotFocus
        txtModelo.SelectAll()
    End Sub

    Private Sub txtReatancia_GotFocus(sender As Object, e As System.EventArgs) Handles txtReatancia.GotFocus
        txtReatancia.SelectAll()
    End Sub

    ''' <summary>
    ''' The measurement boxes pass each key to SomenteDouble, while the code boxes use
    ''' SomenteInteger.
    ''' </summary>
    Private Sub txtReatancia_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtReatancia.KeyPress
        SomenteDouble(e.KeyChar, txtReatancia, False)
    End Sub

    Private Sub txtImpendancia_GotFocus(sender As Object, e As System.EventArgs) Handles txtImpendancia.GotFocus
        txtImpendancia.SelectAll()
    End Sub

    Private Sub txtImpendancia_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtImpendancia.KeyPress
        SomenteDouble(e.KeyChar, txtImpendancia, False)
    End Sub

    Private Sub txtPerdaCobre_GotFocus(sender As Object, e As System.EventArgs) Handles txtPerdaCobre.GotFocus
        txtPerdaCobre.SelectAll()
    End Sub

    Private Sub txtPerdaCobre_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPerdaCobre.KeyPress
        SomenteDouble(e.KeyChar, txtPerdaCobre, False)
    End Sub

    Private Sub txtPerdaFerro_GotFocus(sender As Object, e As System.EventArgs) Handles txtPerdaFerro.GotFocus
        txtPerdaFerro.SelectAll()
    End Sub

    Private Sub txtPerdaFerro_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPerdaFerro.KeyPress
        SomenteDouble(e.KeyChar, txtPerdaFerro, False)
    End Sub

    Private Sub txtFaixaTensaoInicial_GotFocus(sender As Object, e As System.EventArgs) Handles txtFaixaTensaoInicial.GotFocus
        txtFaixaTensaoInicial.SelectAll()
    End Sub

    Private Sub txtFaixaTensaoInicial_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFaixaTensaoInicial.KeyPress
        SomenteDouble(e.KeyChar, txtFaixaTensaoInicial, False)
    End Sub

    Private Sub txtFaixaTensaoFinal_GotFocus(sender As Object, e As System.EventArgs) Handles txtFaixaTensaoFinal.GotFocus
        txtFaixaTensaoFinal.SelectAll()
    End Sub

    Private Sub txtFaixaTensaoFinal_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFaixaTensaoFinal.KeyPress
        SomenteDouble(e.KeyChar, txtFaixaTensaoFinal, False)
    End Sub

    ''' <summary>
    ''' Prepares text for a single-quoted literal: backslashes are doubled first, then quotes, so
    ''' "O'Brien\A" becomes "O''Brien\\A". Doing the quotes first would not change the result, but
    ''' the backslash step must not run twice.
    ''' </summary>
    Private Function EscaparSql(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Turns a box's text into a numeric SQL literal. Empty text becomes "0", e.g. an unfilled
    ''' manufacturer code is saved as 0. Text matching the pattern is returned as is, and anything
    ''' else becomes "".
    ''' </summary>
    Private Function NumeroSql(ByVal valor As String) As String
        If valor = "" Then Return "0"
        ' The pattern allows an optional minus, digits and at most one dot, so "1234.56" and "-3"
        ' pass while "1,5" or "1.2.3" do not. Callers must convert comma decimals before calling.
        If Regex.IsMatch(valor, "^-?[0-9]*\.?[0-9]*$") Then Return valor
        Return ""
    End Function

    ''' <summary>
    ''' Validates the required controls and writes the form to `transformador`. It uses INSERT when
    ''' no record is loaded and UPDATE otherwise, then refreshes the code boxes after an insert.
    ''' </summary>
    Private Sub Salvar()
        Dim vControles() As Control = {txtNumSerie, cmbDistrito, cmbLocal, cmbTipoLigacao, cmbPotencia, cmbTapPrimario, cmbTapSecundario, cmbClasseTensao}
        ' TestarCampos returns a non-empty text naming the missing fields, which is shown as is
        ' and stops the save.
        Dim strCampos As String = TestarCampos(vControles)

        If strCampos.Length > 0 Then
            MsgBox(strCampos, MsgBoxStyle.Exclamation, "Informação requerida")
        Else
            ' MySQL accepts INSERT ... SET, so both statements share the same column list and
            ' differ only in their first words and the WHERE clause.
            Dim sql As String = "INSERT INTO " & strBD_Medicao & ".`transformador` SET "
            If txtCodigoControle.Text.Length > 0 Then sql = "UPDATE " & strBD_Medicao & ".`transformador` SET "

            sql += "id_almox=" & NumeroSql(txtCodigoAlmox.Text) & ","
            ' A Boolean concatenates as "True" or "False", which MySQL reads as the keywords TRUE
            ' and FALSE.
            sql += "ativo=" & chkAtivo.Checked & ","
            sql += "descricao_almox='" & EscaparSql(txtDescrAlmox.Text) & "',"
            sql += "numero_serie='" & EscaparSql(txtNumSerie.Text) & "',"
            sql += "modelo='" & EscaparSql(txtModelo.Text) & "',"
            ' The district id is the first five characters of the item text, and the description
            ' starts at character 9, after "00012 - ".
            sql += "id_distrito=" & Mid(cmbDistrito.Text, 1, 5) & ","
            sql += "descricao_distrito='" & EscaparSql(Mid(cmbDistrito.Text, 9)) & "',"
            sql += "id_local=" & Mid(cmbLocal.Text, 1, 5) & ","
            sql += "descricao_local='" & EscaparSql(Mid(cmbLocal.Text, 9)) & "',"
            sql += "id_fabricante=" & NumeroSql(txtCodigoFabric.Text) & ","
            sql += "descricao_fabricante='" & EscaparSql(txtDescrFabric.Text) & "',"
            sql += "descricao_tipo_ligacao='" & EscaparSql(cmbTipoLigacao.Text) & "',"
            sql += "id_proprietario=" & NumeroSql(txtCodigoProprietario.Text) & ","
            sql += "descricao_proprietario='" & EscaparSql(txtDescrProprietario.Text) & "',"
            sql += "fase_a=" & chkTransfFaseA.Checked & ","
            sql += "fase_b=" & chkTransfFaseB.Checked & ","
            sql += "fase_c=" & chkTransfFaseC.Checked & ","
            sql += "fase_n=" & chkTransfFaseN.Checked & ","
            sql += "id_potencia=" & Mid(cmbPotencia.Text, 1, 3) & ","
            sql += "descricao_potencia='" & EscaparSql(Mid(cmbPotencia.Text, 7)) & "',"
            ' The unit and minimum power are copied from the `potencia` row by a subquery at save
            ' time, so later edits to that table do not change saved transformers.
            sql += "unidade_potencia=(select unidade from potencia where potencia.id=" & Mid(cmbPotencia.Text, 1, 3) & "),"
            sql += "potencia=(select potencia_minima from potencia where potencia.id=" & Mid(cmbPotencia.Text, 1, 3) & "),"
            ' Converts a display value back to a dot decimal, e.g. "1.234,50" loses its dots to
            ' "1234,50", then the comma becomes a dot, giving "1234.50".
            sql += "reatancia=" & NumeroSql(Replace(Replace(txtReatancia.Text, ".", ""), ",", ".")) & ","
            sql += "impendancia=" & NumeroSql(Replace(Replace(txtImpendancia.Text, ".", ""), ",", ".")) & ","
            sql += "perda_ferro=" & NumeroSql(Replace(Replace(txtPerdaFerro.Text, ".", ""), ",", ".")) & ","
            sql += "perda_cobre=" & NumeroSql(Replace(Replace(txtPerdaCobre.Text, ".", ""), ",", ".")) & ","
            sql += "descricao_tap='" & EscaparSql(txtDescrTAP.Text) & "',"
            sql += "id_tap_primario=" & Mid(cmbTapPrimario.Text, 1, 3) & ","
            sql += "descricao_tap_primario='" & EscaparSql(Mid(cmbTapPrimario.Text, 7)) & "',"
            ' The tap minimum, maximum and unit are snapshotted from `tensao` for the selected id,
            ' in the same way as the power columns.
            sql += "tensao_min_tap_primario=(select tensao_minima from tensao where id=" & Mid(cmbTapPrimario.Text, 1, 3) & "),"
            sql += "tensao_max_tap_primario=(select tensao_maxima from tensao where id=" & Mid(cmbTapPrimario.Text, 1, 3) & "),"
            sql += "unidade_tap_primario=(select unidade from tensao where id=" & Mid(cmbTapPrimario.Text, 1, 3) & "),"
            sql += "id_tap_secundario=" & Mid(cmbTapSecundario.Text, 1, 3) & ","
            sql += "descricao_tap_secundario='" & EscaparSql(Mid(cmbTapSecundario.Text, 7)) & "',"
            sql += "tensao_min_tap_secundario=(select tensao_minima from tensao where id=" & Mid(cmbTapSecundario.Text, 1, 3) & "),"
            sql += "tensao_max_tap_secundario=(select tensao_maxima from tensao where id=" & Mid(cmbTapSecundario.Text, 1, 3) & "),"
            sql += "unidade_tap_secundario=(select unidade from tensao where id=" & Mid(cmbTapSecundario.Text, 1, 3) & "),"
            sql += "id_classe_tensao=" & Mid(cmbClasseTensao.Text, 1, 3) & ","
            sql += "descricao_classe_tensao='" & EscaparSql(Mid(cmbClasseTensao.Text, 7)) & "',"
            sql += "classe_tensao=(select tensao_minima from tensao where id=" & Mid(cmbClasseTensao.Text, 1, 3) & "),"
            sql += "classe_inicial=" & NumeroSql(Replace(Replace(txtFaixaTensaoInicial.Text, ".", ""), ",", ".")) & ","
            sql += "classe_final=" & NumeroSql(Replace(Replace(txtFaixaTensaoFinal.Text, ".", ""), ",", ".")) & ","
            ' Dates go as ISO yyyy-MM-dd text, so the time part of each picker is not saved.
            sql += "data_fabricacao='" & Format(dtpDataFabricacao.Value, "yyyy-MM-dd") & "',"
            sql += "data_compra='" & Format(dtpDataCompra.Value, "yyyy-MM-dd") & "',"
            sql += "id_usuario=" & usuario.id & ","
            ' Only the date of the save is written to this column, with no time of day.
            sql += "data_hora_usuario='" & Format(Now, "yyyy-MM-dd") & "'"

            ' The UPDATE targets the loaded record; txtCodigoControle holds the padded id, e.g.
            ' "00042", which MySQL compares numerically to 42.
            If txtCodigoControle.Text.Length > 0 Then sql += " where id=" & txtCodigoControle.Text

            Dim QueAfetaram As Integer
            Executar(sql, True, True, QueAfetaram)

            If txtCodigoControle.Text.Length <= 0 Then
                ' After an insert, the new id is shown and copied to txtCodigoControle, so saving
                ' again updates this record instead of inserting a duplicate.
                txtCodigo.Text = Format(GetLastInsertID("transformador"), "00000")
                txtCodigoControle.Text = txtCodigo.Text
                MsgBox("Transformador salvo com sucesso.", MsgBoxStyle.Information, "Salvo")
            Else
                MsgBox("Transformador atualizado com sucesso.", MsgBoxStyle.Information, "Atualizado")
            End If
        End If
    End Sub

    Private Sub btSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub

    Private Sub btPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btPesquisar.Click
        ' Opens the transformer search, which reports the chosen record through the public
        ' Localizar method named here.
        PesquisarTransformador(Me, "Localizar", "")
    End Sub
End Class
