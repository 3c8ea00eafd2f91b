<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelacionamentoRegistros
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelacionamentoRegistros))
        Me.tspPrincipal = New Medicao.UI.ToolStripEx()
        Me.tsbSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFechar = New System.Windows.Forms.ToolStripButton()
        Me.sspAuxiliar = New System.Windows.Forms.StatusStrip()
        Me.tssInformacao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.imlAuxiliar = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlInferior = New System.Windows.Forms.Panel()
        Me.btnAdicionaRelacionamento = New System.Windows.Forms.Button()
        Me.btnLimpaRelacionamento = New System.Windows.Forms.Button()
        Me.btnCarregaDados = New System.Windows.Forms.Button()
        Me.gbxDadosMySql = New System.Windows.Forms.GroupBox()
        Me.dgwMySql = New System.Windows.Forms.DataGridView()
        Me.gbxDadosOracle = New System.Windows.Forms.GroupBox()
        Me.dgwOracle = New System.Windows.Forms.DataGridView()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbTabelasMySql = New System.Windows.Forms.ComboBox()
        Me.pnlSuperior = New System.Windows.Forms.Panel()
        Me.gbxOracle = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbTabelasSgd = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.txtPass = New System.Windows.Forms.TextBox()
        Me.txtTnsNames = New System.Windows.Forms.TextBox()
        Me.txtDrive = New System.Windows.Forms.TextBox()
        Me.cmbServico = New System.Windows.Forms.ComboBox()
        Me.tspPrincipal.SuspendLayout()
        Me.sspAuxiliar.SuspendLayout()
        Me.pnlInferior.SuspendLayout()
        Me.gbxDadosMySql.SuspendLayout()
        CType(Me.dgwMySql, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxDadosOracle.SuspendLayout()
        CType(Me.dgwOracle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSuperior.SuspendLayout()
        Me.gbxOracle.SuspendLayout()
        Me.SuspendLayout()
        '
        'tspPrincipal
        '
        Me.tspPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSalvar, Me.ToolStripSeparator1, Me.tsbFechar})
        Me.tspPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tspPrincipal.Name = "tspPrincipal"
        Me.tspPrincipal.Size = New System.Drawing.Size(794, 54)
        Me.tspPrincipal.TabIndex = 8
        Me.tspPrincipal.Text = "ToolStrip1"
        '
        'tsbSalvar
        '
        Me.tsbSalvar.Image = CType(resources.GetObject("tsbSalvar.Image"), System.Drawing.Image)
        Me.tsbSalvar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalvar.Name = "tsbSalvar"
        Me.tsbSalvar.Size = New System.Drawing.Size(42, 51)
        Me.tsbSalvar.Text = "&Salvar"
        Me.tsbSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'tsbFechar
        '
        Me.tsbFechar.Image = CType(resources.GetObject("tsbFechar.Image"), System.Drawing.Image)
        Me.tsbFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFechar.Name = "tsbFechar"
        Me.tsbFechar.Size = New System.Drawing.Size(46, 51)
        Me.tsbFechar.Text = "&Fechar"
        Me.tsbFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'sspAuxiliar
        '
        Me.sspAuxiliar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssInformacao})
        Me.sspAuxiliar.Location = New System.Drawing.Point(0, 550)
        Me.sspAuxiliar.Name = "sspAuxiliar"
        Me.sspAuxiliar.Size = New System.Drawing.Size(794, 22)
        Me.sspAuxiliar.TabIndex = 11
        Me.sspAuxiliar.Text = "StatusStrip1"
        '
        'tssInformacao
        '
        Me.tssInformacao.AutoSize = False
        Me.tssInformacao.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tssInformacao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tssInformacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tssInformacao.Name = "tssInformacao"
        Me.tssInformacao.Size = New System.Drawing.Size(779, 17)
        Me.tssInformacao.Spring = True
        '
        'imlAuxiliar
        '
        Me.imlAuxiliar.ImageStream = CType(resources.GetObject("imlAuxiliar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlAuxiliar.TransparentColor = System.Drawing.Color.Transparent
        Me.imlAuxiliar.Images.SetKeyName(0, "Oracle-DB_32x32.png")
        Me.imlAuxiliar.Images.SetKeyName(1, "MySql_32x32.png")
        Me.imlAuxiliar.Images.SetKeyName(2, "mariadb_32x32.png")
        '
        'pnlInferior
        '
        Me.pnlInferior.Controls.Add(Me.btnAdicionaRelacionamento)
        Me.pnlInferior.Controls.Add(Me.btnLimpaRelacionamento)
        Me.pnlInferior.Controls.Add(Me.btnCarregaDados)
        Me.pnlInferior.Controls.Add(Me.gbxDadosMySql)
        Me.pnlInferior.Controls.Add(Me.gbxDadosOracle)
        Me.pnlInferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlInferior.Location = New System.Drawing.Point(0, 149)
        Me.pnlInferior.Name = "pnlInferior"
        Me.pnlInferior.Size = New System.Drawing.Size(794, 401)
        Me.pnlInferior.TabIndex = 13
        '
        'btnAdicionaRelacionamento
        '
        Me.btnAdicionaRelacionamento.Enabled = False
        Me.btnAdicionaRelacionamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdicionaRelacionamento.Image = CType(resources.GetObject("btnAdicionaRelacionamento.Image"), System.Drawing.Image)
        Me.btnAdicionaRelacionamento.Location = New System.Drawing.Point(384, 142)
        Me.btnAdicionaRelacionamento.Name = "btnAdicionaRelacionamento"
        Me.btnAdicionaRelacionamento.Size = New System.Drawing.Size(24, 25)
        Me.btnAdicionaRelacionamento.TabIndex = 48
        Me.btnAdicionaRelacionamento.UseVisualStyleBackColor = True
        '
        'btnLimpaRelacionamento
        '
        Me.btnLimpaRelacionamento.Enabled = False
        Me.btnLimpaRelacionamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimpaRelacionamento.Image = CType(resources.GetObject("btnLimpaRelacionamento.Image"), System.Drawing.Image)
        Me.btnLimpaRelacionamento.Location = New System.Drawing.Point(384, 104)
        Me.btnLimpaRelacionamento.Name = "btnLimpaRelacionamento"
        Me.btnLimpaRelacionamento.Size = New System.Drawing.Size(24, 25)
        Me.btnLimpaRelacionamento.TabIndex = 47
        Me.btnLimpaRelacionamento.UseVisualStyleBackColor = True
        '
        'btnCarregaDados
        '
        Me.btnCarregaDados.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCarregaDados.Image = My.Resources.Resources.reload
        Me.btnCarregaDados.Location = New System.Drawing.Point(384, 53)
        Me.btnCarregaDados.Name = "btnCarregaDados"
        Me.btnCarregaDados.Size = New System.Drawing.Size(24, 25)
        Me.btnCarregaDados.TabIndex = 33
        Me.btnCarregaDados.TabStop = False
        Me.btnCarregaDados.UseVisualStyleBackColor = True
        '
        'gbxDadosMySql
        '
        Me.gbxDadosMySql.Controls.Add(Me.dgwMySql)
        Me.gbxDadosMySql.Location = New System.Drawing.Point(413, 3)
        Me.gbxDadosMySql.Name = "gbxDadosMySql"
        Me.gbxDadosMySql.Size = New System.Drawing.Size(373, 389)
        Me.gbxDadosMySql.TabIndex = 1
        Me.gbxDadosMySql.TabStop = False
        Me.gbxDadosMySql.Text = "Dados MySql"
        '
        'dgwMySql
        '
        Me.dgwMySql.AllowUserToAddRows = False
        Me.dgwMySql.AllowUserToDeleteRows = False
        Me.dgwMySql.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgwMySql.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgwMySql.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgwMySql.Location = New System.Drawing.Point(3, 19)
        Me.dgwMySql.MultiSelect = False
        Me.dgwMySql.Name = "dgwMySql"
        Me.dgwMySql.ReadOnly = True
        Me.dgwMySql.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgwMySql.Size = New System.Drawing.Size(367, 367)
        Me.dgwMySql.TabIndex = 1
        '
        'gbxDadosOracle
        '
        Me.gbxDadosOracle.Controls.Add(Me.dgwOracle)
        Me.gbxDadosOracle.Location = New System.Drawing.Point(8, 3)
        Me.gbxDadosOracle.Name = "gbxDadosOracle"
        Me.gbxDadosOracle.Size = New System.Drawing.Size(373, 389)
        Me.gbxDadosOracle.TabIndex = 0
        Me.gbxDadosOracle.TabStop = False
        Me.gbxDadosOracle.Text = "Dados Oracle"
        '
        'dgwOracle
        '
        Me.dgwOracle.AllowUserToAddRows = False
        Me.dgwOracle.AllowUserToDeleteRows = False
        Me.dgwOracle.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgwOracle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgwOracle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgwOracle.Location = New System.Drawing.Point(3, 19)
        Me.dgwOracle.MultiSelect = False
        Me.dgwOracle.Name = "dgwOracle"
        Me.dgwOracle.ReadOnly = True
        Me.dgwOracle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgwOracle.Size = New System.Drawing.Size(367, 367)
        Me.dgwOracle.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(380, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 15)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Tab.:"
        '
        'cmbTabelasMySql
        '
        Me.cmbTabelasMySql.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTabelasMySql.FormattingEnabled = True
        Me.cmbTabelasMySql.Location = New System.Drawing.Point(419, 51)
        Me.cmbTabelasMySql.Name = "cmbTabelasMySql"
        Me.cmbTabelasMySql.Size = New System.Drawing.Size(317, 23)
        Me.cmbTabelasMySql.TabIndex = 26
        '
        'pnlSuperior
        '
        Me.pnlSuperior.Controls.Add(Me.gbxOracle)
        Me.pnlSuperior.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSuperior.Location = New System.Drawing.Point(0, 54)
        Me.pnlSuperior.Margin = New System.Windows.Forms.Padding(100)
        Me.pnlSuperior.Name = "pnlSuperior"
        Me.pnlSuperior.Size = New System.Drawing.Size(794, 95)
        Me.pnlSuperior.TabIndex = 14
        '
        'gbxOracle
        '
        Me.gbxOracle.Controls.Add(Me.Label8)
        Me.gbxOracle.Controls.Add(Me.Label6)
        Me.gbxOracle.Controls.Add(Me.cmbTabelasMySql)
        Me.gbxOracle.Controls.Add(Me.cmbTabelasSgd)
        Me.gbxOracle.Controls.Add(Me.Label5)
        Me.gbxOracle.Controls.Add(Me.Label4)
        Me.gbxOracle.Controls.Add(Me.Label3)
        Me.gbxOracle.Controls.Add(Me.Label2)
        Me.gbxOracle.Controls.Add(Me.Label1)
        Me.gbxOracle.Controls.Add(Me.txtUser)
        Me.gbxOracle.Controls.Add(Me.txtPass)
        Me.gbxOracle.Controls.Add(Me.txtTnsNames)
        Me.gbxOracle.Controls.Add(Me.txtDrive)
        Me.gbxOracle.Controls.Add(Me.cmbServico)
        Me.gbxOracle.Location = New System.Drawing.Point(12, 5)
        Me.gbxOracle.Name = "gbxOracle"
        Me.gbxOracle.Size = New System.Drawing.Size(770, 84)
        Me.gbxOracle.TabIndex = 4
        Me.gbxOracle.TabStop = False
        Me.gbxOracle.Text = "Dados Conexão Oracle"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 15)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Tab.:"
        '
        'cmbTabelasSgd
        '
        Me.cmbTabelasSgd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTabelasSgd.FormattingEnabled = True
        Me.cmbTabelasSgd.Location = New System.Drawing.Point(55, 51)
        Me.cmbTabelasSgd.Name = "cmbTabelasSgd"
        Me.cmbTabelasSgd.Size = New System.Drawing.Size(317, 23)
        Me.cmbTabelasSgd.TabIndex = 24
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(316, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 15)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "TNS:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(168, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 15)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Path:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 15)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Driver:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(641, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 15)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Pwd:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(523, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 15)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "User:"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(556, 22)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(85, 23)
        Me.txtUser.TabIndex = 20
        Me.txtUser.Text = "usuario_sgd"
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(674, 21)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.Size = New System.Drawing.Size(85, 23)
        Me.txtPass.TabIndex = 22
        Me.txtPass.Text = "SENHA_PADRAO"
        Me.txtPass.UseSystemPasswordChar = True
        '
        'txtTnsNames
        '
        Me.txtTnsNames.Location = New System.Drawing.Point(202, 22)
        Me.txtTnsNames.Name = "txtTnsNames"
        Me.txtTnsNames.Size = New System.Drawing.Size(114, 23)
        Me.txtTnsNames.TabIndex = 16
        '
        'txtDrive
        '
        Me.txtDrive.Location = New System.Drawing.Point(54, 22)
        Me.txtDrive.Name = "txtDrive"
        Me.txtDrive.Size = New System.Drawing.Size(114, 23)
        Me.txtDrive.TabIndex = 14
        '
        'cmbServico
        '
        Me.cmbServico.FormattingEnabled = True
        Me.cmbServico.Location = New System.Drawing.Point(348, 22)
        Me.cmbServico.Name = "cmbServico"
        Me.cmbServico.Size = New System.Drawing.Size(170, 23)
        Me.cmbServico.TabIndex = 18
        '
        'frmRelacionamentoRegistros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 572)
        Me.Controls.Add(Me.pnlSuperior)
        Me.Controls.Add(Me.pnlInferior)
        Me.Controls.Add(Me.sspAuxiliar)
        Me.Controls.Add(Me.tspPrincipal)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmRelacionamentoRegistros"
        Me.ShowInTaskbar = False
        Me.Text = "Relacionamento dos Registros"
        Me.tspPrincipal.ResumeLayout(False)
        Me.tspPrincipal.PerformLayout()
        Me.sspAuxiliar.ResumeLayout(False)
        Me.sspAuxiliar.PerformLayout()
        Me.pnlInferior.ResumeLayout(False)
        Me.gbxDadosMySql.ResumeLayout(False)
        CType(Me.dgwMySql, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxDadosOracle.ResumeLayout(False)
        CType(Me.dgwOracle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSuperior.ResumeLayout(False)
        Me.gbxOracle.ResumeLayout(False)
        Me.gbxOracle.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tspPrincipal As Medicao.UI.ToolStripEx
    Friend WithEvents tsbSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents sspAuxiliar As System.Windows.Forms.StatusStrip
    Friend WithEvents tssInformacao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents imlAuxiliar As System.Windows.Forms.ImageList
    Friend WithEvents pnlInferior As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbTabelasMySql As System.Windows.Forms.ComboBox
    Friend WithEvents pnlSuperior As System.Windows.Forms.Panel
    Friend WithEvents gbxOracle As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbTabelasSgd As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents txtTnsNames As System.Windows.Forms.TextBox
    Friend WithEvents txtDrive As System.Windows.Forms.TextBox
    Friend WithEvents cmbServico As System.Windows.Forms.ComboBox
    Friend WithEvents gbxDadosMySql As System.Windows.Forms.GroupBox
    Friend WithEvents gbxDadosOracle As System.Windows.Forms.GroupBox
    Friend WithEvents dgwMySql As System.Windows.Forms.DataGridView
    Friend WithEvents dgwOracle As System.Windows.Forms.DataGridView
    Friend WithEvents btnCarregaDados As System.Windows.Forms.Button
    Friend WithEvents btnAdicionaRelacionamento As System.Windows.Forms.Button
    Friend WithEvents btnLimpaRelacionamento As System.Windows.Forms.Button
End Class
