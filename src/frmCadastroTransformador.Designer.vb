<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroTransformador
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroTransformador))
        Me.txtCodigoControle = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkAtivo = New System.Windows.Forms.CheckBox
        Me.cmbLocal = New System.Windows.Forms.ComboBox
        Me.cmbDistrito = New System.Windows.Forms.ComboBox
        Me.txtDescrAlmox = New System.Windows.Forms.TextBox
        Me.cmbTipoLigacao = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDescrProprietario = New System.Windows.Forms.TextBox
        Me.btLimparProprietario = New System.Windows.Forms.Button
        Me.btPesqProprietario = New System.Windows.Forms.Button
        Me.txtCodigoProprietario = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDescrFabric = New System.Windows.Forms.TextBox
        Me.txtLimparFabric = New System.Windows.Forms.Button
        Me.btPesqFabric = New System.Windows.Forms.Button
        Me.txtCodigoFabric = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtModelo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtNumSerie = New System.Windows.Forms.TextBox
        Me.btLimparDescrAlmox = New System.Windows.Forms.Button
        Me.btPesqAlmox = New System.Windows.Forms.Button
        Me.txtCodigoAlmox = New System.Windows.Forms.TextBox
        Me.txtCodigo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtPerdaCobre = New System.Windows.Forms.TextBox
        Me.txtPerdaFerro = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtImpendancia = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtReatancia = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbPotencia = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.chkTransfFaseN = New System.Windows.Forms.CheckBox
        Me.chkTransfFaseC = New System.Windows.Forms.CheckBox
        Me.chkTransfFaseB = New System.Windows.Forms.CheckBox
        Me.chkTransfFaseA = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtDescrTAP = New System.Windows.Forms.TextBox
        Me.chkSecundarioFaseN = New System.Windows.Forms.CheckBox
        Me.chkSecundarioFaseC = New System.Windows.Forms.CheckBox
        Me.chkSecundarioFaseB = New System.Windows.Forms.CheckBox
        Me.chkSecundarioFaseA = New System.Windows.Forms.CheckBox
        Me.chkPrimarioFaseN = New System.Windows.Forms.CheckBox
        Me.chkPrimarioFaseC = New System.Windows.Forms.CheckBox
        Me.chkPrimarioFaseB = New System.Windows.Forms.CheckBox
        Me.chkPrimarioFaseA = New System.Windows.Forms.CheckBox
        Me.txtFaixaTensaoFinal = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtFaixaTensaoInicial = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmbClasseTensao = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cmbTapSecundario = New System.Windows.Forms.ComboBox
        Me.cmbTapPrimario = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.dtpDataCompra = New System.Windows.Forms.DateTimePicker
        Me.dtpDataFabricacao = New System.Windows.Forms.DateTimePicker
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtUnidadeTransf = New System.Windows.Forms.TextBox
        Me.txtAlimentador = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New Medicao.UI.ToolStripEx
        Me.btNovo = New System.Windows.Forms.ToolStripButton
        Me.btSalvar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCodigoControle
        '
        Me.txtCodigoControle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoControle.Location = New System.Drawing.Point(670, 12)
        Me.txtCodigoControle.Name = "txtCodigoControle"
        Me.txtCodigoControle.ReadOnly = True
        Me.txtCodigoControle.Size = New System.Drawing.Size(58, 20)
        Me.txtCodigoControle.TabIndex = 4
        Me.txtCodigoControle.TabStop = False
        Me.txtCodigoControle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkAtivo)
        Me.GroupBox1.Controls.Add(Me.cmbLocal)
        Me.GroupBox1.Controls.Add(Me.cmbDistrito)
        Me.GroupBox1.Controls.Add(Me.txtDescrAlmox)
        Me.GroupBox1.Controls.Add(Me.cmbTipoLigacao)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtDescrProprietario)
        Me.GroupBox1.Controls.Add(Me.btLimparProprietario)
        Me.GroupBox1.Controls.Add(Me.btPesqProprietario)
        Me.GroupBox1.Controls.Add(Me.txtCodigoProprietario)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtDescrFabric)
        Me.GroupBox1.Controls.Add(Me.txtLimparFabric)
        Me.GroupBox1.Controls.Add(Me.btPesqFabric)
        Me.GroupBox1.Controls.Add(Me.txtCodigoFabric)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtModelo)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtNumSerie)
        Me.GroupBox1.Controls.Add(Me.btLimparDescrAlmox)
        Me.GroupBox1.Controls.Add(Me.btPesqAlmox)
        Me.GroupBox1.Controls.Add(Me.txtCodigoAlmox)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(728, 202)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Idenfiticação"
        '
        'chkAtivo
        '
        Me.chkAtivo.AutoSize = True
        Me.chkAtivo.Checked = True
        Me.chkAtivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAtivo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAtivo.Location = New System.Drawing.Point(149, 26)
        Me.chkAtivo.Name = "chkAtivo"
        Me.chkAtivo.Size = New System.Drawing.Size(54, 19)
        Me.chkAtivo.TabIndex = 2
        Me.chkAtivo.Text = "Ativo"
        Me.chkAtivo.UseVisualStyleBackColor = True
        '
        'cmbLocal
        '
        Me.cmbLocal.AccessibleDescription = "Local de Instalação"
        Me.cmbLocal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLocal.FormattingEnabled = True
        Me.cmbLocal.Location = New System.Drawing.Point(92, 137)
        Me.cmbLocal.Name = "cmbLocal"
        Me.cmbLocal.Size = New System.Drawing.Size(252, 23)
        Me.cmbLocal.TabIndex = 14
        '
        'cmbDistrito
        '
        Me.cmbDistrito.AccessibleDescription = "Distrito"
        Me.cmbDistrito.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDistrito.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDistrito.FormattingEnabled = True
        Me.cmbDistrito.Location = New System.Drawing.Point(421, 106)
        Me.cmbDistrito.Name = "cmbDistrito"
        Me.cmbDistrito.Size = New System.Drawing.Size(294, 23)
        Me.cmbDistrito.TabIndex = 12
        '
        'txtDescrAlmox
        '
        Me.txtDescrAlmox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrAlmox.Location = New System.Drawing.Point(201, 50)
        Me.txtDescrAlmox.Multiline = True
        Me.txtDescrAlmox.Name = "txtDescrAlmox"
        Me.txtDescrAlmox.ReadOnly = True
        Me.txtDescrAlmox.Size = New System.Drawing.Size(514, 50)
        Me.txtDescrAlmox.TabIndex = 6
        Me.txtDescrAlmox.TabStop = False
        '
        'cmbTipoLigacao
        '
        Me.cmbTipoLigacao.AccessibleDescription = "Tipo de Ligação"
        Me.cmbTipoLigacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoLigacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoLigacao.FormattingEnabled = True
        Me.cmbTipoLigacao.Items.AddRange(New Object() {"Delta / Estrela", "Estrela / Delta", "Delta / Delta", "Estrela / Estrela"})
        Me.cmbTipoLigacao.Location = New System.Drawing.Point(477, 165)
        Me.cmbTipoLigacao.Name = "cmbTipoLigacao"
        Me.cmbTipoLigacao.Size = New System.Drawing.Size(238, 23)
        Me.cmbTipoLigacao.TabIndex = 26
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(392, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 15)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Tipo Ligação:"
        '
        'txtDescrProprietario
        '
        Me.txtDescrProprietario.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrProprietario.Location = New System.Drawing.Point(200, 166)
        Me.txtDescrProprietario.Name = "txtDescrProprietario"
        Me.txtDescrProprietario.ReadOnly = True
        Me.txtDescrProprietario.Size = New System.Drawing.Size(186, 23)
        Me.txtDescrProprietario.TabIndex = 24
        Me.txtDescrProprietario.TabStop = False
        '
        'btLimparProprietario
        '
        Me.btLimparProprietario.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparProprietario.Image = CType(resources.GetObject("btLimparProprietario.Image"), System.Drawing.Image)
        Me.btLimparProprietario.Location = New System.Drawing.Point(171, 165)
        Me.btLimparProprietario.Name = "btLimparProprietario"
        Me.btLimparProprietario.Size = New System.Drawing.Size(23, 23)
        Me.btLimparProprietario.TabIndex = 23
        Me.btLimparProprietario.UseVisualStyleBackColor = True
        '
        'btPesqProprietario
        '
        Me.btPesqProprietario.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqProprietario.Image = CType(resources.GetObject("btPesqProprietario.Image"), System.Drawing.Image)
        Me.btPesqProprietario.Location = New System.Drawing.Point(148, 165)
        Me.btPesqProprietario.Name = "btPesqProprietario"
        Me.btPesqProprietario.Size = New System.Drawing.Size(23, 23)
        Me.btPesqProprietario.TabIndex = 22
        Me.btPesqProprietario.UseVisualStyleBackColor = True
        '
        'txtCodigoProprietario
        '
        Me.txtCodigoProprietario.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoProprietario.Location = New System.Drawing.Point(92, 166)
        Me.txtCodigoProprietario.Name = "txtCodigoProprietario"
        Me.txtCodigoProprietario.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoProprietario.TabIndex = 21
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(14, 169)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 15)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Proprietário:"
        '
        'txtDescrFabric
        '
        Me.txtDescrFabric.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrFabric.Location = New System.Drawing.Point(529, 136)
        Me.txtDescrFabric.Name = "txtDescrFabric"
        Me.txtDescrFabric.ReadOnly = True
        Me.txtDescrFabric.Size = New System.Drawing.Size(186, 23)
        Me.txtDescrFabric.TabIndex = 19
        Me.txtDescrFabric.TabStop = False
        '
        'txtLimparFabric
        '
        Me.txtLimparFabric.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLimparFabric.Image = CType(resources.GetObject("txtLimparFabric.Image"), System.Drawing.Image)
        Me.txtLimparFabric.Location = New System.Drawing.Point(500, 135)
        Me.txtLimparFabric.Name = "txtLimparFabric"
        Me.txtLimparFabric.Size = New System.Drawing.Size(23, 23)
        Me.txtLimparFabric.TabIndex = 18
        Me.txtLimparFabric.UseVisualStyleBackColor = True
        '
        'btPesqFabric
        '
        Me.btPesqFabric.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqFabric.Image = CType(resources.GetObject("btPesqFabric.Image"), System.Drawing.Image)
        Me.btPesqFabric.Location = New System.Drawing.Point(477, 135)
        Me.btPesqFabric.Name = "btPesqFabric"
        Me.btPesqFabric.Size = New System.Drawing.Size(23, 23)
        Me.btPesqFabric.TabIndex = 17
        Me.btPesqFabric.UseVisualStyleBackColor = True
        '
        'txtCodigoFabric
        '
        Me.txtCodigoFabric.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoFabric.Location = New System.Drawing.Point(421, 136)
        Me.txtCodigoFabric.Name = "txtCodigoFabric"
        Me.txtCodigoFabric.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoFabric.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(350, 139)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 15)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Fabricante:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(48, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 15)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Local:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(367, 111)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 15)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Distrito:"
        '
        'txtModelo
        '
        Me.txtModelo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtModelo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelo.Location = New System.Drawing.Point(255, 108)
        Me.txtModelo.Name = "txtModelo"
        Me.txtModelo.Size = New System.Drawing.Size(100, 23)
        Me.txtModelo.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(198, 111)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 15)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Modelo:"
        '
        'txtNumSerie
        '
        Me.txtNumSerie.AccessibleDescription = "Número de Série"
        Me.txtNumSerie.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumSerie.Location = New System.Drawing.Point(92, 108)
        Me.txtNumSerie.Name = "txtNumSerie"
        Me.txtNumSerie.Size = New System.Drawing.Size(100, 23)
        Me.txtNumSerie.TabIndex = 8
        '
        'btLimparDescrAlmox
        '
        Me.btLimparDescrAlmox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparDescrAlmox.Image = CType(resources.GetObject("btLimparDescrAlmox.Image"), System.Drawing.Image)
        Me.btLimparDescrAlmox.Location = New System.Drawing.Point(172, 50)
        Me.btLimparDescrAlmox.Name = "btLimparDescrAlmox"
        Me.btLimparDescrAlmox.Size = New System.Drawing.Size(23, 23)
        Me.btLimparDescrAlmox.TabIndex = 5
        Me.btLimparDescrAlmox.UseVisualStyleBackColor = True
        '
        'btPesqAlmox
        '
        Me.btPesqAlmox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqAlmox.Image = CType(resources.GetObject("btPesqAlmox.Image"), System.Drawing.Image)
        Me.btPesqAlmox.Location = New System.Drawing.Point(149, 50)
        Me.btPesqAlmox.Name = "btPesqAlmox"
        Me.btPesqAlmox.Size = New System.Drawing.Size(23, 23)
        Me.btPesqAlmox.TabIndex = 4
        Me.btPesqAlmox.UseVisualStyleBackColor = True
        '
        'txtCodigoAlmox
        '
        Me.txtCodigoAlmox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoAlmox.Location = New System.Drawing.Point(93, 51)
        Me.txtCodigoAlmox.Name = "txtCodigoAlmox"
        Me.txtCodigoAlmox.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoAlmox.TabIndex = 3
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(93, 22)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigo.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 111)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 15)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Número Série:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Cód. Almox:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(38, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtImpendancia)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtReatancia)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.cmbPotencia)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.chkTransfFaseN)
        Me.GroupBox2.Controls.Add(Me.chkTransfFaseC)
        Me.GroupBox2.Controls.Add(Me.chkTransfFaseB)
        Me.GroupBox2.Controls.Add(Me.chkTransfFaseA)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 265)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(258, 193)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Especificações Elétricas"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtPerdaCobre)
        Me.GroupBox4.Controls.Add(Me.txtPerdaFerro)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 134)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(246, 53)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Perdas (W)"
        '
        'txtPerdaCobre
        '
        Me.txtPerdaCobre.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPerdaCobre.Location = New System.Drawing.Point(192, 22)
        Me.txtPerdaCobre.Name = "txtPerdaCobre"
        Me.txtPerdaCobre.Size = New System.Drawing.Size(50, 23)
        Me.txtPerdaCobre.TabIndex = 21
        Me.txtPerdaCobre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPerdaFerro
        '
        Me.txtPerdaFerro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPerdaFerro.Location = New System.Drawing.Point(87, 22)
        Me.txtPerdaFerro.Name = "txtPerdaFerro"
        Me.txtPerdaFerro.Size = New System.Drawing.Size(50, 23)
        Me.txtPerdaFerro.TabIndex = 20
        Me.txtPerdaFerro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(144, 25)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 15)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Cobre:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(41, 25)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(37, 15)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Ferro:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(149, 108)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 15)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "%"
        '
        'txtImpendancia
        '
        Me.txtImpendancia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImpendancia.Location = New System.Drawing.Point(93, 105)
        Me.txtImpendancia.Name = "txtImpendancia"
        Me.txtImpendancia.Size = New System.Drawing.Size(50, 23)
        Me.txtImpendancia.TabIndex = 11
        Me.txtImpendancia.Text = "0"
        Me.txtImpendancia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(149, 79)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 15)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "%"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 108)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(79, 15)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Impendância:"
        '
        'txtReatancia
        '
        Me.txtReatancia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReatancia.Location = New System.Drawing.Point(93, 76)
        Me.txtReatancia.Name = "txtReatancia"
        Me.txtReatancia.Size = New System.Drawing.Size(50, 23)
        Me.txtReatancia.TabIndex = 8
        Me.txtReatancia.Text = "0"
        Me.txtReatancia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(26, 79)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 15)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Reatância:"
        '
        'cmbPotencia
        '
        Me.cmbPotencia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPotencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPotencia.FormattingEnabled = True
        Me.cmbPotencia.Location = New System.Drawing.Point(93, 47)
        Me.cmbPotencia.Name = "cmbPotencia"
        Me.cmbPotencia.Size = New System.Drawing.Size(154, 23)
        Me.cmbPotencia.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(31, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 15)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Potência:"
        '
        'chkTransfFaseN
        '
        Me.chkTransfFaseN.AutoSize = True
        Me.chkTransfFaseN.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTransfFaseN.Location = New System.Drawing.Point(212, 22)
        Me.chkTransfFaseN.Name = "chkTransfFaseN"
        Me.chkTransfFaseN.Size = New System.Drawing.Size(35, 19)
        Me.chkTransfFaseN.TabIndex = 4
        Me.chkTransfFaseN.Text = "N"
        Me.chkTransfFaseN.UseVisualStyleBackColor = True
        '
        'chkTransfFaseC
        '
        Me.chkTransfFaseC.AutoSize = True
        Me.chkTransfFaseC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTransfFaseC.Location = New System.Drawing.Point(172, 22)
        Me.chkTransfFaseC.Name = "chkTransfFaseC"
        Me.chkTransfFaseC.Size = New System.Drawing.Size(34, 19)
        Me.chkTransfFaseC.TabIndex = 3
        Me.chkTransfFaseC.Text = "C"
        Me.chkTransfFaseC.UseVisualStyleBackColor = True
        '
        'chkTransfFaseB
        '
        Me.chkTransfFaseB.AutoSize = True
        Me.chkTransfFaseB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTransfFaseB.Location = New System.Drawing.Point(133, 22)
        Me.chkTransfFaseB.Name = "chkTransfFaseB"
        Me.chkTransfFaseB.Size = New System.Drawing.Size(33, 19)
        Me.chkTransfFaseB.TabIndex = 2
        Me.chkTransfFaseB.Text = "B"
        Me.chkTransfFaseB.UseVisualStyleBackColor = True
        '
        'chkTransfFaseA
        '
        Me.chkTransfFaseA.AutoSize = True
        Me.chkTransfFaseA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTransfFaseA.Location = New System.Drawing.Point(93, 22)
        Me.chkTransfFaseA.Name = "chkTransfFaseA"
        Me.chkTransfFaseA.Size = New System.Drawing.Size(34, 19)
        Me.chkTransfFaseA.TabIndex = 1
        Me.chkTransfFaseA.Text = "A"
        Me.chkTransfFaseA.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(49, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 15)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Fases:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtDescrTAP)
        Me.GroupBox3.Controls.Add(Me.chkSecundarioFaseN)
        Me.GroupBox3.Controls.Add(Me.chkSecundarioFaseC)
        Me.GroupBox3.Controls.Add(Me.chkSecundarioFaseB)
        Me.GroupBox3.Controls.Add(Me.chkSecundarioFaseA)
        Me.GroupBox3.Controls.Add(Me.chkPrimarioFaseN)
        Me.GroupBox3.Controls.Add(Me.chkPrimarioFaseC)
        Me.GroupBox3.Controls.Add(Me.chkPrimarioFaseB)
        Me.GroupBox3.Controls.Add(Me.chkPrimarioFaseA)
        Me.GroupBox3.Controls.Add(Me.txtFaixaTensaoFinal)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.txtFaixaTensaoInicial)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.cmbClasseTensao)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.cmbTapSecundario)
        Me.GroupBox3.Controls.Add(Me.cmbTapPrimario)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(276, 265)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(463, 138)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Tensão (V)"
        '
        'txtDescrTAP
        '
        Me.txtDescrTAP.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrTAP.Location = New System.Drawing.Point(74, 20)
        Me.txtDescrTAP.Name = "txtDescrTAP"
        Me.txtDescrTAP.ReadOnly = True
        Me.txtDescrTAP.Size = New System.Drawing.Size(227, 23)
        Me.txtDescrTAP.TabIndex = 32
        Me.txtDescrTAP.TabStop = False
        '
        'chkSecundarioFaseN
        '
        Me.chkSecundarioFaseN.AutoSize = True
        Me.chkSecundarioFaseN.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSecundarioFaseN.Location = New System.Drawing.Point(426, 80)
        Me.chkSecundarioFaseN.Name = "chkSecundarioFaseN"
        Me.chkSecundarioFaseN.Size = New System.Drawing.Size(35, 19)
        Me.chkSecundarioFaseN.TabIndex = 31
        Me.chkSecundarioFaseN.Text = "N"
        Me.chkSecundarioFaseN.UseVisualStyleBackColor = True
        '
        'chkSecundarioFaseC
        '
        Me.chkSecundarioFaseC.AutoSize = True
        Me.chkSecundarioFaseC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSecundarioFaseC.Location = New System.Drawing.Point(386, 80)
        Me.chkSecundarioFaseC.Name = "chkSecundarioFaseC"
        Me.chkSecundarioFaseC.Size = New System.Drawing.Size(34, 19)
        Me.chkSecundarioFaseC.TabIndex = 30
        Me.chkSecundarioFaseC.Text = "C"
        Me.chkSecundarioFaseC.UseVisualStyleBackColor = True
        '
        'chkSecundarioFaseB
        '
        Me.chkSecundarioFaseB.AutoSize = True
        Me.chkSecundarioFaseB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSecundarioFaseB.Location = New System.Drawing.Point(347, 80)
        Me.chkSecundarioFaseB.Name = "chkSecundarioFaseB"
        Me.chkSecundarioFaseB.Size = New System.Drawing.Size(33, 19)
        Me.chkSecundarioFaseB.TabIndex = 29
        Me.chkSecundarioFaseB.Text = "B"
        Me.chkSecundarioFaseB.UseVisualStyleBackColor = True
        '
        'chkSecundarioFaseA
        '
        Me.chkSecundarioFaseA.AutoSize = True
        Me.chkSecundarioFaseA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSecundarioFaseA.Location = New System.Drawing.Point(307, 80)
        Me.chkSecundarioFaseA.Name = "chkSecundarioFaseA"
        Me.chkSecundarioFaseA.Size = New System.Drawing.Size(34, 19)
        Me.chkSecundarioFaseA.TabIndex = 28
        Me.chkSecundarioFaseA.Text = "A"
        Me.chkSecundarioFaseA.UseVisualStyleBackColor = True
        '
        'chkPrimarioFaseN
        '
        Me.chkPrimarioFaseN.AutoSize = True
        Me.chkPrimarioFaseN.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrimarioFaseN.Location = New System.Drawing.Point(426, 51)
        Me.chkPrimarioFaseN.Name = "chkPrimarioFaseN"
        Me.chkPrimarioFaseN.Size = New System.Drawing.Size(35, 19)
        Me.chkPrimarioFaseN.TabIndex = 26
        Me.chkPrimarioFaseN.Text = "N"
        Me.chkPrimarioFaseN.UseVisualStyleBackColor = True
        '
        'chkPrimarioFaseC
        '
        Me.chkPrimarioFaseC.AutoSize = True
        Me.chkPrimarioFaseC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrimarioFaseC.Location = New System.Drawing.Point(386, 51)
        Me.chkPrimarioFaseC.Name = "chkPrimarioFaseC"
        Me.chkPrimarioFaseC.Size = New System.Drawing.Size(34, 19)
        Me.chkPrimarioFaseC.TabIndex = 25
        Me.chkPrimarioFaseC.Text = "C"
        Me.chkPrimarioFaseC.UseVisualStyleBackColor = True
        '
        'chkPrimarioFaseB
        '
        Me.chkPrimarioFaseB.AutoSize = True
        Me.chkPrimarioFaseB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrimarioFaseB.Location = New System.Drawing.Point(347, 51)
        Me.chkPrimarioFaseB.Name = "chkPrimarioFaseB"
        Me.chkPrimarioFaseB.Size = New System.Drawing.Size(33, 19)
        Me.chkPrimarioFaseB.TabIndex = 24
        Me.chkPrimarioFaseB.Text = "B"
        Me.chkPrimarioFaseB.UseVisualStyleBackColor = True
        '
        'chkPrimarioFaseA
        '
        Me.chkPrimarioFaseA.AutoSize = True
        Me.chkPrimarioFaseA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrimarioFaseA.Location = New System.Drawing.Point(307, 51)
        Me.chkPrimarioFaseA.Name = "chkPrimarioFaseA"
        Me.chkPrimarioFaseA.Size = New System.Drawing.Size(34, 19)
        Me.chkPrimarioFaseA.TabIndex = 23
        Me.chkPrimarioFaseA.Text = "A"
        Me.chkPrimarioFaseA.UseVisualStyleBackColor = True
        '
        'txtFaixaTensaoFinal
        '
        Me.txtFaixaTensaoFinal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaixaTensaoFinal.Location = New System.Drawing.Point(401, 107)
        Me.txtFaixaTensaoFinal.Name = "txtFaixaTensaoFinal"
        Me.txtFaixaTensaoFinal.Size = New System.Drawing.Size(50, 23)
        Me.txtFaixaTensaoFinal.TabIndex = 21
        Me.txtFaixaTensaoFinal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(376, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(23, 15)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = "até"
        '
        'txtFaixaTensaoInicial
        '
        Me.txtFaixaTensaoInicial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaixaTensaoInicial.Location = New System.Drawing.Point(320, 107)
        Me.txtFaixaTensaoInicial.Name = "txtFaixaTensaoInicial"
        Me.txtFaixaTensaoInicial.Size = New System.Drawing.Size(50, 23)
        Me.txtFaixaTensaoInicial.TabIndex = 19
        Me.txtFaixaTensaoInicial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(278, 112)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(36, 15)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Faixa:"
        '
        'cmbClasseTensao
        '
        Me.cmbClasseTensao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClasseTensao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClasseTensao.FormattingEnabled = True
        Me.cmbClasseTensao.Location = New System.Drawing.Point(74, 107)
        Me.cmbClasseTensao.Name = "cmbClasseTensao"
        Me.cmbClasseTensao.Size = New System.Drawing.Size(198, 23)
        Me.cmbClasseTensao.TabIndex = 11
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(25, 110)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 15)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Classe:"
        '
        'cmbTapSecundario
        '
        Me.cmbTapSecundario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTapSecundario.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTapSecundario.FormattingEnabled = True
        Me.cmbTapSecundario.Location = New System.Drawing.Point(74, 78)
        Me.cmbTapSecundario.Name = "cmbTapSecundario"
        Me.cmbTapSecundario.Size = New System.Drawing.Size(227, 23)
        Me.cmbTapSecundario.TabIndex = 9
        '
        'cmbTapPrimario
        '
        Me.cmbTapPrimario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTapPrimario.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTapPrimario.FormattingEnabled = True
        Me.cmbTapPrimario.Location = New System.Drawing.Point(74, 49)
        Me.cmbTapPrimario.Name = "cmbTapPrimario"
        Me.cmbTapPrimario.Size = New System.Drawing.Size(227, 23)
        Me.cmbTapPrimario.TabIndex = 8
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(-1, 81)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(69, 15)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Secundário:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(13, 52)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(55, 15)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Primário:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(36, 23)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(32, 15)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "TAP:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.dtpDataCompra)
        Me.GroupBox5.Controls.Add(Me.dtpDataFabricacao)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(276, 409)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(463, 49)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Datas:"
        '
        'dtpDataCompra
        '
        Me.dtpDataCompra.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataCompra.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataCompra.Location = New System.Drawing.Point(237, 15)
        Me.dtpDataCompra.Name = "dtpDataCompra"
        Me.dtpDataCompra.Size = New System.Drawing.Size(85, 23)
        Me.dtpDataCompra.TabIndex = 3
        '
        'dtpDataFabricacao
        '
        Me.dtpDataFabricacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataFabricacao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataFabricacao.Location = New System.Drawing.Point(87, 15)
        Me.dtpDataFabricacao.Name = "dtpDataFabricacao"
        Me.dtpDataFabricacao.Size = New System.Drawing.Size(85, 23)
        Me.dtpDataFabricacao.TabIndex = 2
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(178, 19)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 15)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Compra:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(14, 19)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(67, 15)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Fabricação:"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtUnidadeTransf)
        Me.GroupBox6.Controls.Add(Me.txtAlimentador)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(12, 458)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(728, 56)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Instalação"
        '
        'txtUnidadeTransf
        '
        Me.txtUnidadeTransf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadeTransf.Location = New System.Drawing.Point(297, 22)
        Me.txtUnidadeTransf.Name = "txtUnidadeTransf"
        Me.txtUnidadeTransf.ReadOnly = True
        Me.txtUnidadeTransf.Size = New System.Drawing.Size(100, 23)
        Me.txtUnidadeTransf.TabIndex = 3
        Me.txtUnidadeTransf.TabStop = False
        '
        'txtAlimentador
        '
        Me.txtAlimentador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlimentador.Location = New System.Drawing.Point(92, 22)
        Me.txtAlimentador.Name = "txtAlimentador"
        Me.txtAlimentador.ReadOnly = True
        Me.txtAlimentador.Size = New System.Drawing.Size(100, 23)
        Me.txtAlimentador.TabIndex = 2
        Me.txtAlimentador.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(198, 25)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(93, 15)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Unidade Transf.:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(11, 26)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(76, 15)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Alimentador:"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.ToolStripSeparator1, Me.btPesquisar, Me.ToolStripSeparator2, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(750, 54)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btNovo
        '
        Me.btNovo.Image = CType(resources.GetObject("btNovo.Image"), System.Drawing.Image)
        Me.btNovo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(40, 51)
        Me.btNovo.Text = "&Novo"
        Me.btNovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btSalvar
        '
        Me.btSalvar.Image = CType(resources.GetObject("btSalvar.Image"), System.Drawing.Image)
        Me.btSalvar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(42, 51)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btPesquisar
        '
        Me.btPesquisar.Image = CType(resources.GetObject("btPesquisar.Image"), System.Drawing.Image)
        Me.btPesquisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(61, 51)
        Me.btPesquisar.Text = "&Pesquisar"
        Me.btPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmCadastroTransformador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(750, 521)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtCodigoControle)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCadastroTransformador"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Equipamento - Transformador"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCodigoControle As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As Medicao.UI.ToolStripEx
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtModelo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNumSerie As System.Windows.Forms.TextBox
    Friend WithEvents btLimparDescrAlmox As System.Windows.Forms.Button
    Friend WithEvents btPesqAlmox As System.Windows.Forms.Button
    Friend WithEvents txtCodigoAlmox As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoLigacao As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDescrProprietario As System.Windows.Forms.TextBox
    Friend WithEvents btLimparProprietario As System.Windows.Forms.Button
    Friend WithEvents btPesqProprietario As System.Windows.Forms.Button
    Friend WithEvents txtCodigoProprietario As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDescrFabric As System.Windows.Forms.TextBox
    Friend WithEvents txtLimparFabric As System.Windows.Forms.Button
    Friend WithEvents btPesqFabric As System.Windows.Forms.Button
    Friend WithEvents txtCodigoFabric As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtImpendancia As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtReatancia As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbPotencia As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkTransfFaseN As System.Windows.Forms.CheckBox
    Friend WithEvents chkTransfFaseC As System.Windows.Forms.CheckBox
    Friend WithEvents chkTransfFaseB As System.Windows.Forms.CheckBox
    Friend WithEvents chkTransfFaseA As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPerdaCobre As System.Windows.Forms.TextBox
    Friend WithEvents txtPerdaFerro As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkSecundarioFaseN As System.Windows.Forms.CheckBox
    Friend WithEvents chkSecundarioFaseC As System.Windows.Forms.CheckBox
    Friend WithEvents chkSecundarioFaseB As System.Windows.Forms.CheckBox
    Friend WithEvents chkSecundarioFaseA As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrimarioFaseN As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrimarioFaseC As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrimarioFaseB As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrimarioFaseA As System.Windows.Forms.CheckBox
    Friend WithEvents txtFaixaTensaoFinal As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtFaixaTensaoInicial As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmbClasseTensao As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbTapSecundario As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTapPrimario As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpDataCompra As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDataFabricacao As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtUnidadeTransf As System.Windows.Forms.TextBox
    Friend WithEvents txtAlimentador As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtDescrAlmox As System.Windows.Forms.TextBox
    Friend WithEvents txtDescrTAP As System.Windows.Forms.TextBox
    Friend WithEvents cmbDistrito As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLocal As System.Windows.Forms.ComboBox
    Friend WithEvents chkAtivo As System.Windows.Forms.CheckBox
End Class
