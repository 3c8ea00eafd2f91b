<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroRamal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroRamal))
        Me.txtCodigoPrincipal = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkParticular = New System.Windows.Forms.CheckBox
        Me.dtpDataDesativacao = New System.Windows.Forms.DateTimePicker
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtSituacao = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtQuantidadeFormacao = New System.Windows.Forms.TextBox
        Me.dtpDataServico = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkAtivo = New System.Windows.Forms.CheckBox
        Me.cmbFormacao = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbUnidade = New System.Windows.Forms.ComboBox
        Me.txtQuantidade = New System.Windows.Forms.TextBox
        Me.txtComprimento = New System.Windows.Forms.TextBox
        Me.txtDescricaoAlmox = New System.Windows.Forms.TextBox
        Me.btLimparAlmox = New System.Windows.Forms.Button
        Me.btPesqAlmox = New System.Windows.Forms.Button
        Me.txtCodigoAlmox = New System.Windows.Forms.TextBox
        Me.rbSubterranea = New System.Windows.Forms.RadioButton
        Me.rbAerea = New System.Windows.Forms.RadioButton
        Me.txtCodigo = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkFaseN = New System.Windows.Forms.CheckBox
        Me.chkFaseC = New System.Windows.Forms.CheckBox
        Me.chkFaseB = New System.Windows.Forms.CheckBox
        Me.chkFaseA = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lbAlteracao = New System.Windows.Forms.ToolStripStatusLabel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lvUC = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.btDelUC = New System.Windows.Forms.Button
        Me.btAddUC = New System.Windows.Forms.Button
        Me.txtEndereco = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtZLC = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtNomeUC = New System.Windows.Forms.TextBox
        Me.btLimparUC = New System.Windows.Forms.Button
        Me.btPesqUC = New System.Windows.Forms.Button
        Me.txtCodigoUC = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lvClassificacao = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ToolStrip1 = New Medicao.UI.ToolStripEx
        Me.btNovo = New System.Windows.Forms.ToolStripButton
        Me.btSalvar = New System.Windows.Forms.ToolStripButton
        Me.btExcluir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCodigoPrincipal
        '
        Me.txtCodigoPrincipal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodigoPrincipal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoPrincipal.Location = New System.Drawing.Point(732, 12)
        Me.txtCodigoPrincipal.Name = "txtCodigoPrincipal"
        Me.txtCodigoPrincipal.ReadOnly = True
        Me.txtCodigoPrincipal.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoPrincipal.TabIndex = 12
        Me.txtCodigoPrincipal.TabStop = False
        Me.txtCodigoPrincipal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCodigoPrincipal.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkParticular)
        Me.GroupBox1.Controls.Add(Me.dtpDataDesativacao)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtSituacao)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtQuantidadeFormacao)
        Me.GroupBox1.Controls.Add(Me.dtpDataServico)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.chkAtivo)
        Me.GroupBox1.Controls.Add(Me.cmbFormacao)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.cmbUnidade)
        Me.GroupBox1.Controls.Add(Me.txtQuantidade)
        Me.GroupBox1.Controls.Add(Me.txtComprimento)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoAlmox)
        Me.GroupBox1.Controls.Add(Me.btLimparAlmox)
        Me.GroupBox1.Controls.Add(Me.btPesqAlmox)
        Me.GroupBox1.Controls.Add(Me.txtCodigoAlmox)
        Me.GroupBox1.Controls.Add(Me.rbSubterranea)
        Me.GroupBox1.Controls.Add(Me.rbAerea)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.chkFaseN)
        Me.GroupBox1.Controls.Add(Me.chkFaseC)
        Me.GroupBox1.Controls.Add(Me.chkFaseB)
        Me.GroupBox1.Controls.Add(Me.chkFaseA)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(770, 168)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados do Ramal"
        '
        'chkParticular
        '
        Me.chkParticular.AutoSize = True
        Me.chkParticular.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkParticular.Location = New System.Drawing.Point(108, 80)
        Me.chkParticular.Name = "chkParticular"
        Me.chkParticular.Size = New System.Drawing.Size(76, 19)
        Me.chkParticular.TabIndex = 32
        Me.chkParticular.Text = "Particular"
        Me.chkParticular.UseVisualStyleBackColor = True
        '
        'dtpDataDesativacao
        '
        Me.dtpDataDesativacao.Checked = False
        Me.dtpDataDesativacao.Enabled = False
        Me.dtpDataDesativacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataDesativacao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataDesativacao.Location = New System.Drawing.Point(348, 134)
        Me.dtpDataDesativacao.Name = "dtpDataDesativacao"
        Me.dtpDataDesativacao.ShowCheckBox = True
        Me.dtpDataDesativacao.Size = New System.Drawing.Size(115, 23)
        Me.dtpDataDesativacao.TabIndex = 31
        Me.dtpDataDesativacao.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Enabled = False
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(242, 137)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 15)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "Data Desativação:"
        Me.Label16.Visible = False
        '
        'txtSituacao
        '
        Me.txtSituacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSituacao.Location = New System.Drawing.Point(591, 134)
        Me.txtSituacao.Name = "txtSituacao"
        Me.txtSituacao.ReadOnly = True
        Me.txtSituacao.Size = New System.Drawing.Size(173, 23)
        Me.txtSituacao.TabIndex = 29
        Me.txtSituacao.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(530, 137)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 15)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Situação:"
        '
        'txtQuantidadeFormacao
        '
        Me.txtQuantidadeFormacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantidadeFormacao.Location = New System.Drawing.Point(728, 105)
        Me.txtQuantidadeFormacao.Name = "txtQuantidadeFormacao"
        Me.txtQuantidadeFormacao.ReadOnly = True
        Me.txtQuantidadeFormacao.Size = New System.Drawing.Size(36, 23)
        Me.txtQuantidadeFormacao.TabIndex = 27
        Me.txtQuantidadeFormacao.TabStop = False
        '
        'dtpDataServico
        '
        Me.dtpDataServico.Checked = False
        Me.dtpDataServico.Enabled = False
        Me.dtpDataServico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataServico.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataServico.Location = New System.Drawing.Point(108, 134)
        Me.dtpDataServico.Name = "dtpDataServico"
        Me.dtpDataServico.ShowCheckBox = True
        Me.dtpDataServico.Size = New System.Drawing.Size(115, 23)
        Me.dtpDataServico.TabIndex = 25
        Me.dtpDataServico.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(27, 137)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 15)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Data Serviço:"
        Me.Label6.Visible = False
        '
        'chkAtivo
        '
        Me.chkAtivo.AutoSize = True
        Me.chkAtivo.Checked = True
        Me.chkAtivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAtivo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAtivo.Location = New System.Drawing.Point(710, 24)
        Me.chkAtivo.Name = "chkAtivo"
        Me.chkAtivo.Size = New System.Drawing.Size(54, 19)
        Me.chkAtivo.TabIndex = 9
        Me.chkAtivo.Text = "Ativo"
        Me.chkAtivo.UseVisualStyleBackColor = True
        '
        'cmbFormacao
        '
        Me.cmbFormacao.AccessibleDescription = "Unidade de Medida"
        Me.cmbFormacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFormacao.FormattingEnabled = True
        Me.cmbFormacao.Location = New System.Drawing.Point(591, 105)
        Me.cmbFormacao.Name = "cmbFormacao"
        Me.cmbFormacao.Size = New System.Drawing.Size(131, 23)
        Me.cmbFormacao.TabIndex = 23
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(522, 108)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 15)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Formação:"
        '
        'cmbUnidade
        '
        Me.cmbUnidade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnidade.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUnidade.FormattingEnabled = True
        Me.cmbUnidade.Location = New System.Drawing.Point(444, 105)
        Me.cmbUnidade.Name = "cmbUnidade"
        Me.cmbUnidade.Size = New System.Drawing.Size(72, 23)
        Me.cmbUnidade.TabIndex = 21
        '
        'txtQuantidade
        '
        Me.txtQuantidade.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantidade.Location = New System.Drawing.Point(247, 105)
        Me.txtQuantidade.Name = "txtQuantidade"
        Me.txtQuantidade.Size = New System.Drawing.Size(50, 23)
        Me.txtQuantidade.TabIndex = 19
        Me.txtQuantidade.Text = "0"
        Me.txtQuantidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtComprimento
        '
        Me.txtComprimento.AccessibleDescription = "Comprimento"
        Me.txtComprimento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComprimento.Location = New System.Drawing.Point(108, 105)
        Me.txtComprimento.Name = "txtComprimento"
        Me.txtComprimento.Size = New System.Drawing.Size(50, 23)
        Me.txtComprimento.TabIndex = 17
        Me.txtComprimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDescricaoAlmox
        '
        Me.txtDescricaoAlmox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoAlmox.Location = New System.Drawing.Point(283, 50)
        Me.txtDescricaoAlmox.Multiline = True
        Me.txtDescricaoAlmox.Name = "txtDescricaoAlmox"
        Me.txtDescricaoAlmox.ReadOnly = True
        Me.txtDescricaoAlmox.Size = New System.Drawing.Size(481, 49)
        Me.txtDescricaoAlmox.TabIndex = 15
        Me.txtDescricaoAlmox.TabStop = False
        '
        'btLimparAlmox
        '
        Me.btLimparAlmox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparAlmox.Image = CType(resources.GetObject("btLimparAlmox.Image"), System.Drawing.Image)
        Me.btLimparAlmox.Location = New System.Drawing.Point(187, 49)
        Me.btLimparAlmox.Name = "btLimparAlmox"
        Me.btLimparAlmox.Size = New System.Drawing.Size(23, 23)
        Me.btLimparAlmox.TabIndex = 13
        Me.btLimparAlmox.UseVisualStyleBackColor = True
        '
        'btPesqAlmox
        '
        Me.btPesqAlmox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqAlmox.Image = CType(resources.GetObject("btPesqAlmox.Image"), System.Drawing.Image)
        Me.btPesqAlmox.Location = New System.Drawing.Point(164, 49)
        Me.btPesqAlmox.Name = "btPesqAlmox"
        Me.btPesqAlmox.Size = New System.Drawing.Size(23, 23)
        Me.btPesqAlmox.TabIndex = 12
        Me.btPesqAlmox.UseVisualStyleBackColor = True
        '
        'txtCodigoAlmox
        '
        Me.txtCodigoAlmox.AccessibleDescription = "Código Almox"
        Me.txtCodigoAlmox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoAlmox.Location = New System.Drawing.Point(108, 50)
        Me.txtCodigoAlmox.Name = "txtCodigoAlmox"
        Me.txtCodigoAlmox.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoAlmox.TabIndex = 11
        '
        'rbSubterranea
        '
        Me.rbSubterranea.AutoSize = True
        Me.rbSubterranea.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSubterranea.Location = New System.Drawing.Point(584, 23)
        Me.rbSubterranea.Name = "rbSubterranea"
        Me.rbSubterranea.Size = New System.Drawing.Size(88, 19)
        Me.rbSubterranea.TabIndex = 8
        Me.rbSubterranea.TabStop = True
        Me.rbSubterranea.Text = "Subterrânea"
        Me.rbSubterranea.UseVisualStyleBackColor = True
        '
        'rbAerea
        '
        Me.rbAerea.AutoSize = True
        Me.rbAerea.Checked = True
        Me.rbAerea.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAerea.Location = New System.Drawing.Point(523, 23)
        Me.rbAerea.Name = "rbAerea"
        Me.rbAerea.Size = New System.Drawing.Size(55, 19)
        Me.rbAerea.TabIndex = 7
        Me.rbAerea.TabStop = True
        Me.rbAerea.Text = "Aérea"
        Me.rbAerea.UseVisualStyleBackColor = True
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(108, 22)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigo.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(303, 108)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(135, 15)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Unidade da Quantidade:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(164, 108)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 15)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Quant. Cabo:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 15)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Comp. (Metros):"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(423, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Tipo de Ligação:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(216, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 15)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Descrição:"
        '
        'chkFaseN
        '
        Me.chkFaseN.AutoSize = True
        Me.chkFaseN.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaseN.Location = New System.Drawing.Point(382, 24)
        Me.chkFaseN.Name = "chkFaseN"
        Me.chkFaseN.Size = New System.Drawing.Size(35, 19)
        Me.chkFaseN.TabIndex = 5
        Me.chkFaseN.Text = "N"
        Me.chkFaseN.UseVisualStyleBackColor = True
        '
        'chkFaseC
        '
        Me.chkFaseC.AutoSize = True
        Me.chkFaseC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaseC.Location = New System.Drawing.Point(342, 24)
        Me.chkFaseC.Name = "chkFaseC"
        Me.chkFaseC.Size = New System.Drawing.Size(34, 19)
        Me.chkFaseC.TabIndex = 4
        Me.chkFaseC.Text = "C"
        Me.chkFaseC.UseVisualStyleBackColor = True
        '
        'chkFaseB
        '
        Me.chkFaseB.AutoSize = True
        Me.chkFaseB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaseB.Location = New System.Drawing.Point(303, 24)
        Me.chkFaseB.Name = "chkFaseB"
        Me.chkFaseB.Size = New System.Drawing.Size(33, 19)
        Me.chkFaseB.TabIndex = 3
        Me.chkFaseB.Text = "B"
        Me.chkFaseB.UseVisualStyleBackColor = True
        '
        'chkFaseA
        '
        Me.chkFaseA.AutoSize = True
        Me.chkFaseA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaseA.Location = New System.Drawing.Point(263, 24)
        Me.chkFaseA.Name = "chkFaseA"
        Me.chkFaseA.Size = New System.Drawing.Size(34, 19)
        Me.chkFaseA.TabIndex = 2
        Me.chkFaseA.Text = "A"
        Me.chkFaseA.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(164, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 15)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Fase de Ligação:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 15)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Código Almox:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(53, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Código:"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbAlteracao})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 549)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(794, 22)
        Me.StatusStrip1.TabIndex = 15
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lbAlteracao
        '
        Me.lbAlteracao.Name = "lbAlteracao"
        Me.lbAlteracao.Size = New System.Drawing.Size(779, 17)
        Me.lbAlteracao.Spring = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(12, 231)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(770, 315)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(762, 287)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Ligação"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lvUC)
        Me.GroupBox2.Controls.Add(Me.btDelUC)
        Me.GroupBox2.Controls.Add(Me.btAddUC)
        Me.GroupBox2.Controls.Add(Me.txtEndereco)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtZLC)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtNomeUC)
        Me.GroupBox2.Controls.Add(Me.btLimparUC)
        Me.GroupBox2.Controls.Add(Me.btPesqUC)
        Me.GroupBox2.Controls.Add(Me.txtCodigoUC)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(747, 275)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Unidades Consumidoras Vinculadas"
        '
        'lvUC
        '
        Me.lvUC.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader5})
        Me.lvUC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvUC.FullRowSelect = True
        Me.lvUC.Location = New System.Drawing.Point(6, 80)
        Me.lvUC.MultiSelect = False
        Me.lvUC.Name = "lvUC"
        Me.lvUC.Size = New System.Drawing.Size(735, 189)
        Me.lvUC.TabIndex = 12
        Me.lvUC.UseCompatibleStateImageBehavior = False
        Me.lvUC.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Cód UC"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "ZLC"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Nome"
        Me.ColumnHeader5.Width = 320
        '
        'btDelUC
        '
        Me.btDelUC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDelUC.Image = CType(resources.GetObject("btDelUC.Image"), System.Drawing.Image)
        Me.btDelUC.Location = New System.Drawing.Point(718, 50)
        Me.btDelUC.Name = "btDelUC"
        Me.btDelUC.Size = New System.Drawing.Size(23, 23)
        Me.btDelUC.TabIndex = 11
        Me.btDelUC.UseVisualStyleBackColor = True
        '
        'btAddUC
        '
        Me.btAddUC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddUC.Image = CType(resources.GetObject("btAddUC.Image"), System.Drawing.Image)
        Me.btAddUC.Location = New System.Drawing.Point(695, 50)
        Me.btAddUC.Name = "btAddUC"
        Me.btAddUC.Size = New System.Drawing.Size(23, 23)
        Me.btAddUC.TabIndex = 10
        Me.btAddUC.UseVisualStyleBackColor = True
        '
        'txtEndereco
        '
        Me.txtEndereco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndereco.Location = New System.Drawing.Point(265, 51)
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.ReadOnly = True
        Me.txtEndereco.Size = New System.Drawing.Size(424, 23)
        Me.txtEndereco.TabIndex = 9
        Me.txtEndereco.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(226, 54)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 15)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "End.:"
        '
        'txtZLC
        '
        Me.txtZLC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZLC.Location = New System.Drawing.Point(108, 51)
        Me.txtZLC.Name = "txtZLC"
        Me.txtZLC.ReadOnly = True
        Me.txtZLC.Size = New System.Drawing.Size(102, 23)
        Me.txtZLC.TabIndex = 7
        Me.txtZLC.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(71, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 15)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "ZLC:"
        '
        'txtNomeUC
        '
        Me.txtNomeUC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeUC.Location = New System.Drawing.Point(265, 22)
        Me.txtNomeUC.Name = "txtNomeUC"
        Me.txtNomeUC.ReadOnly = True
        Me.txtNomeUC.Size = New System.Drawing.Size(476, 23)
        Me.txtNomeUC.TabIndex = 5
        Me.txtNomeUC.TabStop = False
        '
        'btLimparUC
        '
        Me.btLimparUC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparUC.Image = CType(resources.GetObject("btLimparUC.Image"), System.Drawing.Image)
        Me.btLimparUC.Location = New System.Drawing.Point(187, 21)
        Me.btLimparUC.Name = "btLimparUC"
        Me.btLimparUC.Size = New System.Drawing.Size(23, 23)
        Me.btLimparUC.TabIndex = 3
        Me.btLimparUC.UseVisualStyleBackColor = True
        '
        'btPesqUC
        '
        Me.btPesqUC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqUC.Image = CType(resources.GetObject("btPesqUC.Image"), System.Drawing.Image)
        Me.btPesqUC.Location = New System.Drawing.Point(164, 21)
        Me.btPesqUC.Name = "btPesqUC"
        Me.btPesqUC.Size = New System.Drawing.Size(23, 23)
        Me.btPesqUC.TabIndex = 2
        Me.btPesqUC.UseVisualStyleBackColor = True
        '
        'txtCodigoUC
        '
        Me.txtCodigoUC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoUC.Location = New System.Drawing.Point(108, 22)
        Me.txtCodigoUC.Name = "txtCodigoUC"
        Me.txtCodigoUC.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoUC.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(216, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 15)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Nome:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(34, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 15)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Código UC:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lvClassificacao)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(762, 287)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Classificação"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lvClassificacao
        '
        Me.lvClassificacao.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lvClassificacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvClassificacao.FullRowSelect = True
        Me.lvClassificacao.GridLines = True
        Me.lvClassificacao.Location = New System.Drawing.Point(6, 6)
        Me.lvClassificacao.MultiSelect = False
        Me.lvClassificacao.Name = "lvClassificacao"
        Me.lvClassificacao.Size = New System.Drawing.Size(750, 275)
        Me.lvClassificacao.TabIndex = 0
        Me.lvClassificacao.UseCompatibleStateImageBehavior = False
        Me.lvClassificacao.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Class."
        Me.ColumnHeader6.Width = 100
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Código"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Descrição"
        Me.ColumnHeader8.Width = 570
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.ToolStripSeparator1, Me.btPesquisar, Me.ToolStripSeparator2, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(794, 54)
        Me.ToolStrip1.TabIndex = 10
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
        'btExcluir
        '
        Me.btExcluir.Image = CType(resources.GetObject("btExcluir.Image"), System.Drawing.Image)
        Me.btExcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(46, 51)
        Me.btExcluir.Text = "&Excluir"
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btExcluir.Visible = False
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
        'frmCadastroRamal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 571)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtCodigoPrincipal)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCadastroRamal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Ramal"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As Medicao.UI.ToolStripEx
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtCodigoPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkFaseN As System.Windows.Forms.CheckBox
    Friend WithEvents chkFaseC As System.Windows.Forms.CheckBox
    Friend WithEvents chkFaseB As System.Windows.Forms.CheckBox
    Friend WithEvents chkFaseA As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbUnidade As System.Windows.Forms.ComboBox
    Friend WithEvents txtQuantidade As System.Windows.Forms.TextBox
    Friend WithEvents txtComprimento As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoAlmox As System.Windows.Forms.TextBox
    Friend WithEvents btLimparAlmox As System.Windows.Forms.Button
    Friend WithEvents btPesqAlmox As System.Windows.Forms.Button
    Friend WithEvents txtCodigoAlmox As System.Windows.Forms.TextBox
    Friend WithEvents rbSubterranea As System.Windows.Forms.RadioButton
    Friend WithEvents rbAerea As System.Windows.Forms.RadioButton
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkAtivo As System.Windows.Forms.CheckBox
    Friend WithEvents cmbFormacao As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lbAlteracao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lvUC As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btDelUC As System.Windows.Forms.Button
    Friend WithEvents btAddUC As System.Windows.Forms.Button
    Friend WithEvents txtEndereco As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtZLC As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtNomeUC As System.Windows.Forms.TextBox
    Friend WithEvents btLimparUC As System.Windows.Forms.Button
    Friend WithEvents btPesqUC As System.Windows.Forms.Button
    Friend WithEvents txtCodigoUC As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lvClassificacao As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents dtpDataServico As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtQuantidadeFormacao As System.Windows.Forms.TextBox
    Friend WithEvents txtSituacao As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dtpDataDesativacao As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkParticular As System.Windows.Forms.CheckBox
End Class
