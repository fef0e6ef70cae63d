<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransferencia
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransferencia))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.tabTransferencia = New System.Windows.Forms.TabControl
        Me.tabTransf = New System.Windows.Forms.TabPage
        Me.lblTara = New System.Windows.Forms.Label
        Me.txtTara = New System.Windows.Forms.TextBox
        Me.lblDataValidade = New System.Windows.Forms.Label
        Me.txtDataValidade = New System.Windows.Forms.TextBox
        Me.lblDataProducao = New System.Windows.Forms.Label
        Me.txtDataProducao = New System.Windows.Forms.TextBox
        Me.lblMesmoProduto = New System.Windows.Forms.Label
        Me.chkImpValidade = New System.Windows.Forms.CheckBox
        Me.lblModo = New System.Windows.Forms.Label
        Me.lblTransferencia = New System.Windows.Forms.Label
        Me.txtTransferencia = New System.Windows.Forms.TextBox
        Me.lblMensagem = New System.Windows.Forms.Label
        Me.picPesquisaProduto = New System.Windows.Forms.PictureBox
        Me.picLocalDestino = New System.Windows.Forms.PictureBox
        Me.picArmDestino = New System.Windows.Forms.PictureBox
        Me.lblLocalDestino = New System.Windows.Forms.Label
        Me.txtLocalDestino = New System.Windows.Forms.TextBox
        Me.lblArmDestino = New System.Windows.Forms.Label
        Me.txtArmDestino = New System.Windows.Forms.TextBox
        Me.picCaixaM = New System.Windows.Forms.PictureBox
        Me.lblCaixaM = New System.Windows.Forms.Label
        Me.txtCaixaM = New System.Windows.Forms.TextBox
        Me.picSel = New System.Windows.Forms.PictureBox
        Me.lblAplicacao = New System.Windows.Forms.Label
        Me.picLocalOrigem = New System.Windows.Forms.PictureBox
        Me.picArmOrigem = New System.Windows.Forms.PictureBox
        Me.lblLocalOrigem = New System.Windows.Forms.Label
        Me.txtLocalOrigem = New System.Windows.Forms.TextBox
        Me.lblArmOrigem = New System.Windows.Forms.Label
        Me.txtArmOrigem = New System.Windows.Forms.TextBox
        Me.picProduto = New System.Windows.Forms.PictureBox
        Me.lblVolumes = New System.Windows.Forms.Label
        Me.txtVolumes = New System.Windows.Forms.TextBox
        Me.lblQtd = New System.Windows.Forms.Label
        Me.txtQtd = New System.Windows.Forms.TextBox
        Me.lblLote = New System.Windows.Forms.Label
        Me.txtLote = New System.Windows.Forms.TextBox
        Me.lblProduto = New System.Windows.Forms.Label
        Me.txtProduto = New System.Windows.Forms.TextBox
        Me.txtLeitura = New System.Windows.Forms.TextBox
        Me.lblLeitura = New System.Windows.Forms.Label
        Me.picInfo = New System.Windows.Forms.PictureBox
        Me.tabProdutos = New System.Windows.Forms.TabPage
        Me.GrelhaProdutos = New System.Windows.Forms.DataGrid
        Me.Label14 = New System.Windows.Forms.Label
        Me.TabResumo = New System.Windows.Forms.TabPage
        Me.grelhaResumo = New System.Windows.Forms.DataGrid
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.tabTransferencia.SuspendLayout()
        Me.tabTransf.SuspendLayout()
        Me.tabProdutos.SuspendLayout()
        Me.TabResumo.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(638, 455)
        Me.TabControl1.TabIndex = 353
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(630, 426)
        Me.TabPage1.Text = "TabPage1"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(630, 426)
        Me.TabPage2.Text = "TabPage2"
        '
        'tabTransferencia
        '
        Me.tabTransferencia.Controls.Add(Me.tabTransf)
        Me.tabTransferencia.Controls.Add(Me.tabProdutos)
        Me.tabTransferencia.Controls.Add(Me.TabResumo)
        Me.tabTransferencia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabTransferencia.Location = New System.Drawing.Point(0, 0)
        Me.tabTransferencia.Name = "tabTransferencia"
        Me.tabTransferencia.SelectedIndex = 0
        Me.tabTransferencia.Size = New System.Drawing.Size(638, 455)
        Me.tabTransferencia.TabIndex = 353
        '
        'tabTransf
        '
        Me.tabTransf.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tabTransf.Controls.Add(Me.lblTara)
        Me.tabTransf.Controls.Add(Me.txtTara)
        Me.tabTransf.Controls.Add(Me.lblDataValidade)
        Me.tabTransf.Controls.Add(Me.txtDataValidade)
        Me.tabTransf.Controls.Add(Me.lblDataProducao)
        Me.tabTransf.Controls.Add(Me.txtDataProducao)
        Me.tabTransf.Controls.Add(Me.lblMesmoProduto)
        Me.tabTransf.Controls.Add(Me.chkImpValidade)
        Me.tabTransf.Controls.Add(Me.lblModo)
        Me.tabTransf.Controls.Add(Me.lblTransferencia)
        Me.tabTransf.Controls.Add(Me.txtTransferencia)
        Me.tabTransf.Controls.Add(Me.lblMensagem)
        Me.tabTransf.Controls.Add(Me.picPesquisaProduto)
        Me.tabTransf.Controls.Add(Me.picLocalDestino)
        Me.tabTransf.Controls.Add(Me.picArmDestino)
        Me.tabTransf.Controls.Add(Me.lblLocalDestino)
        Me.tabTransf.Controls.Add(Me.txtLocalDestino)
        Me.tabTransf.Controls.Add(Me.lblArmDestino)
        Me.tabTransf.Controls.Add(Me.txtArmDestino)
        Me.tabTransf.Controls.Add(Me.picCaixaM)
        Me.tabTransf.Controls.Add(Me.lblCaixaM)
        Me.tabTransf.Controls.Add(Me.txtCaixaM)
        Me.tabTransf.Controls.Add(Me.picSel)
        Me.tabTransf.Controls.Add(Me.lblAplicacao)
        Me.tabTransf.Controls.Add(Me.picLocalOrigem)
        Me.tabTransf.Controls.Add(Me.picArmOrigem)
        Me.tabTransf.Controls.Add(Me.lblLocalOrigem)
        Me.tabTransf.Controls.Add(Me.txtLocalOrigem)
        Me.tabTransf.Controls.Add(Me.lblArmOrigem)
        Me.tabTransf.Controls.Add(Me.txtArmOrigem)
        Me.tabTransf.Controls.Add(Me.picProduto)
        Me.tabTransf.Controls.Add(Me.lblVolumes)
        Me.tabTransf.Controls.Add(Me.txtVolumes)
        Me.tabTransf.Controls.Add(Me.lblQtd)
        Me.tabTransf.Controls.Add(Me.txtQtd)
        Me.tabTransf.Controls.Add(Me.lblLote)
        Me.tabTransf.Controls.Add(Me.txtLote)
        Me.tabTransf.Controls.Add(Me.lblProduto)
        Me.tabTransf.Controls.Add(Me.txtProduto)
        Me.tabTransf.Controls.Add(Me.txtLeitura)
        Me.tabTransf.Controls.Add(Me.lblLeitura)
        Me.tabTransf.Controls.Add(Me.picInfo)
        Me.tabTransf.Location = New System.Drawing.Point(4, 25)
        Me.tabTransf.Name = "tabTransf"
        Me.tabTransf.Size = New System.Drawing.Size(630, 426)
        Me.tabTransf.Text = "Transferência"
        '
        'lblTara
        '
        Me.lblTara.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblTara.ForeColor = System.Drawing.Color.Navy
        Me.lblTara.Location = New System.Drawing.Point(143, 206)
        Me.lblTara.Name = "lblTara"
        Me.lblTara.Size = New System.Drawing.Size(29, 13)
        Me.lblTara.Text = "Tara"
        Me.lblTara.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblTara.Visible = False
        '
        'txtTara
        '
        Me.txtTara.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtTara.Enabled = False
        Me.txtTara.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtTara.ForeColor = System.Drawing.Color.Black
        Me.txtTara.Location = New System.Drawing.Point(173, 204)
        Me.txtTara.MaxLength = 15
        Me.txtTara.Name = "txtTara"
        Me.txtTara.Size = New System.Drawing.Size(44, 19)
        Me.txtTara.TabIndex = 496
        Me.txtTara.Visible = False
        '
        'lblDataValidade
        '
        Me.lblDataValidade.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblDataValidade.ForeColor = System.Drawing.Color.Navy
        Me.lblDataValidade.Location = New System.Drawing.Point(136, 162)
        Me.lblDataValidade.Name = "lblDataValidade"
        Me.lblDataValidade.Size = New System.Drawing.Size(37, 14)
        Me.lblDataValidade.Text = "Valid."
        Me.lblDataValidade.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDataValidade
        '
        Me.txtDataValidade.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtDataValidade.Enabled = False
        Me.txtDataValidade.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtDataValidade.ForeColor = System.Drawing.Color.Black
        Me.txtDataValidade.Location = New System.Drawing.Point(173, 160)
        Me.txtDataValidade.MaxLength = 10
        Me.txtDataValidade.Name = "txtDataValidade"
        Me.txtDataValidade.Size = New System.Drawing.Size(64, 19)
        Me.txtDataValidade.TabIndex = 469
        '
        'lblDataProducao
        '
        Me.lblDataProducao.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblDataProducao.ForeColor = System.Drawing.Color.Navy
        Me.lblDataProducao.Location = New System.Drawing.Point(6, 162)
        Me.lblDataProducao.Name = "lblDataProducao"
        Me.lblDataProducao.Size = New System.Drawing.Size(63, 14)
        Me.lblDataProducao.Text = "Congelação"
        Me.lblDataProducao.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDataProducao
        '
        Me.txtDataProducao.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtDataProducao.Enabled = False
        Me.txtDataProducao.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtDataProducao.ForeColor = System.Drawing.Color.Black
        Me.txtDataProducao.Location = New System.Drawing.Point(69, 160)
        Me.txtDataProducao.MaxLength = 10
        Me.txtDataProducao.Name = "txtDataProducao"
        Me.txtDataProducao.Size = New System.Drawing.Size(64, 19)
        Me.txtDataProducao.TabIndex = 468
        '
        'lblMesmoProduto
        '
        Me.lblMesmoProduto.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblMesmoProduto.ForeColor = System.Drawing.Color.Navy
        Me.lblMesmoProduto.Location = New System.Drawing.Point(143, 17)
        Me.lblMesmoProduto.Name = "lblMesmoProduto"
        Me.lblMesmoProduto.Size = New System.Drawing.Size(109, 14)
        Me.lblMesmoProduto.Text = "Mesmo produto"
        '
        'chkImpValidade
        '
        Me.chkImpValidade.Checked = True
        Me.chkImpValidade.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkImpValidade.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.chkImpValidade.Location = New System.Drawing.Point(143, 137)
        Me.chkImpValidade.Name = "chkImpValidade"
        Me.chkImpValidade.Size = New System.Drawing.Size(94, 15)
        Me.chkImpValidade.TabIndex = 442
        Me.chkImpValidade.Text = "Imp. Validade"
        Me.chkImpValidade.Visible = False
        '
        'lblModo
        '
        Me.lblModo.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblModo.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblModo.Location = New System.Drawing.Point(134, 3)
        Me.lblModo.Name = "lblModo"
        Me.lblModo.Size = New System.Drawing.Size(94, 14)
        Me.lblModo.Text = "Com etiqueta"
        Me.lblModo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTransferencia
        '
        Me.lblTransferencia.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblTransferencia.ForeColor = System.Drawing.Color.Navy
        Me.lblTransferencia.Location = New System.Drawing.Point(-2, 37)
        Me.lblTransferencia.Name = "lblTransferencia"
        Me.lblTransferencia.Size = New System.Drawing.Size(71, 13)
        Me.lblTransferencia.Text = "Transf."
        Me.lblTransferencia.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTransferencia
        '
        Me.txtTransferencia.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtTransferencia.Enabled = False
        Me.txtTransferencia.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtTransferencia.ForeColor = System.Drawing.Color.Black
        Me.txtTransferencia.Location = New System.Drawing.Point(69, 35)
        Me.txtTransferencia.MaxLength = 20
        Me.txtTransferencia.Name = "txtTransferencia"
        Me.txtTransferencia.Size = New System.Drawing.Size(87, 19)
        Me.txtTransferencia.TabIndex = 397
        '
        'lblMensagem
        '
        Me.lblMensagem.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblMensagem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblMensagem.ForeColor = System.Drawing.Color.Yellow
        Me.lblMensagem.Location = New System.Drawing.Point(3, 272)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(233, 45)
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picPesquisaProduto
        '
        Me.picPesquisaProduto.Image = CType(resources.GetObject("picPesquisaProduto.Image"), System.Drawing.Image)
        Me.picPesquisaProduto.Location = New System.Drawing.Point(11, 112)
        Me.picPesquisaProduto.Name = "picPesquisaProduto"
        Me.picPesquisaProduto.Size = New System.Drawing.Size(14, 13)
        Me.picPesquisaProduto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'picLocalDestino
        '
        Me.picLocalDestino.Image = CType(resources.GetObject("picLocalDestino.Image"), System.Drawing.Image)
        Me.picLocalDestino.Location = New System.Drawing.Point(218, 86)
        Me.picLocalDestino.Name = "picLocalDestino"
        Me.picLocalDestino.Size = New System.Drawing.Size(19, 18)
        Me.picLocalDestino.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'picArmDestino
        '
        Me.picArmDestino.Image = CType(resources.GetObject("picArmDestino.Image"), System.Drawing.Image)
        Me.picArmDestino.Location = New System.Drawing.Point(114, 86)
        Me.picArmDestino.Name = "picArmDestino"
        Me.picArmDestino.Size = New System.Drawing.Size(19, 18)
        Me.picArmDestino.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblLocalDestino
        '
        Me.lblLocalDestino.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblLocalDestino.ForeColor = System.Drawing.Color.Navy
        Me.lblLocalDestino.Location = New System.Drawing.Point(143, 87)
        Me.lblLocalDestino.Name = "lblLocalDestino"
        Me.lblLocalDestino.Size = New System.Drawing.Size(30, 13)
        Me.lblLocalDestino.Text = "Local"
        Me.lblLocalDestino.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLocalDestino
        '
        Me.txtLocalDestino.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtLocalDestino.Enabled = False
        Me.txtLocalDestino.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtLocalDestino.ForeColor = System.Drawing.Color.Black
        Me.txtLocalDestino.Location = New System.Drawing.Point(173, 85)
        Me.txtLocalDestino.MaxLength = 4
        Me.txtLocalDestino.Name = "txtLocalDestino"
        Me.txtLocalDestino.Size = New System.Drawing.Size(44, 19)
        Me.txtLocalDestino.TabIndex = 395
        '
        'lblArmDestino
        '
        Me.lblArmDestino.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblArmDestino.ForeColor = System.Drawing.Color.Navy
        Me.lblArmDestino.Location = New System.Drawing.Point(1, 87)
        Me.lblArmDestino.Name = "lblArmDestino"
        Me.lblArmDestino.Size = New System.Drawing.Size(68, 13)
        Me.lblArmDestino.Text = "Arm. Destino"
        Me.lblArmDestino.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtArmDestino
        '
        Me.txtArmDestino.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtArmDestino.Enabled = False
        Me.txtArmDestino.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtArmDestino.ForeColor = System.Drawing.Color.Black
        Me.txtArmDestino.Location = New System.Drawing.Point(69, 85)
        Me.txtArmDestino.MaxLength = 4
        Me.txtArmDestino.Name = "txtArmDestino"
        Me.txtArmDestino.Size = New System.Drawing.Size(44, 19)
        Me.txtArmDestino.TabIndex = 392
        '
        'picCaixaM
        '
        Me.picCaixaM.Image = CType(resources.GetObject("picCaixaM.Image"), System.Drawing.Image)
        Me.picCaixaM.Location = New System.Drawing.Point(218, 181)
        Me.picCaixaM.Name = "picCaixaM"
        Me.picCaixaM.Size = New System.Drawing.Size(19, 18)
        Me.picCaixaM.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblCaixaM
        '
        Me.lblCaixaM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblCaixaM.ForeColor = System.Drawing.Color.Navy
        Me.lblCaixaM.Location = New System.Drawing.Point(126, 182)
        Me.lblCaixaM.Name = "lblCaixaM"
        Me.lblCaixaM.Size = New System.Drawing.Size(47, 13)
        Me.lblCaixaM.Text = "Caixa M."
        Me.lblCaixaM.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCaixaM
        '
        Me.txtCaixaM.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtCaixaM.Enabled = False
        Me.txtCaixaM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtCaixaM.ForeColor = System.Drawing.Color.Black
        Me.txtCaixaM.Location = New System.Drawing.Point(173, 180)
        Me.txtCaixaM.MaxLength = 3
        Me.txtCaixaM.Name = "txtCaixaM"
        Me.txtCaixaM.Size = New System.Drawing.Size(44, 19)
        Me.txtCaixaM.TabIndex = 390
        '
        'picSel
        '
        Me.picSel.Image = CType(resources.GetObject("picSel.Image"), System.Drawing.Image)
        Me.picSel.Location = New System.Drawing.Point(209, 241)
        Me.picSel.Name = "picSel"
        Me.picSel.Size = New System.Drawing.Size(19, 18)
        Me.picSel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblAplicacao
        '
        Me.lblAplicacao.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblAplicacao.ForeColor = System.Drawing.Color.Navy
        Me.lblAplicacao.Location = New System.Drawing.Point(31, 5)
        Me.lblAplicacao.Name = "lblAplicacao"
        Me.lblAplicacao.Size = New System.Drawing.Size(97, 21)
        Me.lblAplicacao.Text = "Transferência"
        '
        'picLocalOrigem
        '
        Me.picLocalOrigem.Image = CType(resources.GetObject("picLocalOrigem.Image"), System.Drawing.Image)
        Me.picLocalOrigem.Location = New System.Drawing.Point(218, 61)
        Me.picLocalOrigem.Name = "picLocalOrigem"
        Me.picLocalOrigem.Size = New System.Drawing.Size(19, 18)
        Me.picLocalOrigem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'picArmOrigem
        '
        Me.picArmOrigem.Image = CType(resources.GetObject("picArmOrigem.Image"), System.Drawing.Image)
        Me.picArmOrigem.Location = New System.Drawing.Point(114, 61)
        Me.picArmOrigem.Name = "picArmOrigem"
        Me.picArmOrigem.Size = New System.Drawing.Size(19, 18)
        Me.picArmOrigem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblLocalOrigem
        '
        Me.lblLocalOrigem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblLocalOrigem.ForeColor = System.Drawing.Color.Navy
        Me.lblLocalOrigem.Location = New System.Drawing.Point(143, 62)
        Me.lblLocalOrigem.Name = "lblLocalOrigem"
        Me.lblLocalOrigem.Size = New System.Drawing.Size(30, 13)
        Me.lblLocalOrigem.Text = "Local"
        Me.lblLocalOrigem.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLocalOrigem
        '
        Me.txtLocalOrigem.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtLocalOrigem.Enabled = False
        Me.txtLocalOrigem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtLocalOrigem.ForeColor = System.Drawing.Color.Black
        Me.txtLocalOrigem.Location = New System.Drawing.Point(173, 60)
        Me.txtLocalOrigem.MaxLength = 4
        Me.txtLocalOrigem.Name = "txtLocalOrigem"
        Me.txtLocalOrigem.Size = New System.Drawing.Size(44, 19)
        Me.txtLocalOrigem.TabIndex = 388
        '
        'lblArmOrigem
        '
        Me.lblArmOrigem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblArmOrigem.ForeColor = System.Drawing.Color.Navy
        Me.lblArmOrigem.Location = New System.Drawing.Point(3, 62)
        Me.lblArmOrigem.Name = "lblArmOrigem"
        Me.lblArmOrigem.Size = New System.Drawing.Size(66, 13)
        Me.lblArmOrigem.Text = "Arm. Origem"
        Me.lblArmOrigem.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtArmOrigem
        '
        Me.txtArmOrigem.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtArmOrigem.Enabled = False
        Me.txtArmOrigem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtArmOrigem.ForeColor = System.Drawing.Color.Black
        Me.txtArmOrigem.Location = New System.Drawing.Point(69, 60)
        Me.txtArmOrigem.MaxLength = 4
        Me.txtArmOrigem.Name = "txtArmOrigem"
        Me.txtArmOrigem.Size = New System.Drawing.Size(44, 19)
        Me.txtArmOrigem.TabIndex = 386
        '
        'picProduto
        '
        Me.picProduto.Image = CType(resources.GetObject("picProduto.Image"), System.Drawing.Image)
        Me.picProduto.Location = New System.Drawing.Point(218, 110)
        Me.picProduto.Name = "picProduto"
        Me.picProduto.Size = New System.Drawing.Size(19, 18)
        Me.picProduto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblVolumes
        '
        Me.lblVolumes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblVolumes.ForeColor = System.Drawing.Color.Navy
        Me.lblVolumes.Location = New System.Drawing.Point(22, 182)
        Me.lblVolumes.Name = "lblVolumes"
        Me.lblVolumes.Size = New System.Drawing.Size(47, 13)
        Me.lblVolumes.Text = "Volumes"
        Me.lblVolumes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVolumes
        '
        Me.txtVolumes.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtVolumes.Enabled = False
        Me.txtVolumes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtVolumes.ForeColor = System.Drawing.Color.Black
        Me.txtVolumes.Location = New System.Drawing.Point(69, 180)
        Me.txtVolumes.MaxLength = 15
        Me.txtVolumes.Name = "txtVolumes"
        Me.txtVolumes.Size = New System.Drawing.Size(39, 19)
        Me.txtVolumes.TabIndex = 385
        '
        'lblQtd
        '
        Me.lblQtd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblQtd.ForeColor = System.Drawing.Color.Navy
        Me.lblQtd.Location = New System.Drawing.Point(44, 207)
        Me.lblQtd.Name = "lblQtd"
        Me.lblQtd.Size = New System.Drawing.Size(25, 13)
        Me.lblQtd.Text = "Qtd."
        Me.lblQtd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtQtd
        '
        Me.txtQtd.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtQtd.Enabled = False
        Me.txtQtd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtQtd.ForeColor = System.Drawing.Color.Black
        Me.txtQtd.Location = New System.Drawing.Point(69, 205)
        Me.txtQtd.MaxLength = 15
        Me.txtQtd.Name = "txtQtd"
        Me.txtQtd.Size = New System.Drawing.Size(70, 19)
        Me.txtQtd.TabIndex = 383
        '
        'lblLote
        '
        Me.lblLote.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblLote.ForeColor = System.Drawing.Color.Navy
        Me.lblLote.Location = New System.Drawing.Point(42, 137)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(27, 13)
        Me.lblLote.Text = "Lote"
        Me.lblLote.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLote
        '
        Me.txtLote.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtLote.Enabled = False
        Me.txtLote.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtLote.ForeColor = System.Drawing.Color.Black
        Me.txtLote.Location = New System.Drawing.Point(69, 135)
        Me.txtLote.MaxLength = 11
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(61, 19)
        Me.txtLote.TabIndex = 380
        '
        'lblProduto
        '
        Me.lblProduto.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblProduto.ForeColor = System.Drawing.Color.Navy
        Me.lblProduto.Location = New System.Drawing.Point(26, 112)
        Me.lblProduto.Name = "lblProduto"
        Me.lblProduto.Size = New System.Drawing.Size(43, 13)
        Me.lblProduto.Text = "Produto"
        Me.lblProduto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtProduto
        '
        Me.txtProduto.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtProduto.Enabled = False
        Me.txtProduto.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtProduto.ForeColor = System.Drawing.Color.Black
        Me.txtProduto.Location = New System.Drawing.Point(69, 110)
        Me.txtProduto.MaxLength = 20
        Me.txtProduto.Name = "txtProduto"
        Me.txtProduto.Size = New System.Drawing.Size(148, 19)
        Me.txtProduto.TabIndex = 379
        '
        'txtLeitura
        '
        Me.txtLeitura.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtLeitura.Location = New System.Drawing.Point(80, 240)
        Me.txtLeitura.MaxLength = 200
        Me.txtLeitura.Name = "txtLeitura"
        Me.txtLeitura.Size = New System.Drawing.Size(123, 19)
        Me.txtLeitura.TabIndex = 377
        '
        'lblLeitura
        '
        Me.lblLeitura.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblLeitura.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblLeitura.ForeColor = System.Drawing.Color.Navy
        Me.lblLeitura.Location = New System.Drawing.Point(5, 243)
        Me.lblLeitura.Name = "lblLeitura"
        Me.lblLeitura.Size = New System.Drawing.Size(76, 16)
        Me.lblLeitura.Text = "Arm. Origem"
        Me.lblLeitura.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'picInfo
        '
        Me.picInfo.Image = CType(resources.GetObject("picInfo.Image"), System.Drawing.Image)
        Me.picInfo.Location = New System.Drawing.Point(3, 3)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(22, 18)
        Me.picInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'tabProdutos
        '
        Me.tabProdutos.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tabProdutos.Controls.Add(Me.GrelhaProdutos)
        Me.tabProdutos.Controls.Add(Me.Label14)
        Me.tabProdutos.Location = New System.Drawing.Point(4, 25)
        Me.tabProdutos.Name = "tabProdutos"
        Me.tabProdutos.Size = New System.Drawing.Size(630, 426)
        Me.tabProdutos.Text = "Produtos"
        '
        'GrelhaProdutos
        '
        Me.GrelhaProdutos.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GrelhaProdutos.Location = New System.Drawing.Point(3, 27)
        Me.GrelhaProdutos.Name = "GrelhaProdutos"
        Me.GrelhaProdutos.Size = New System.Drawing.Size(230, 266)
        Me.GrelhaProdutos.TabIndex = 84
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(7, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(263, 21)
        Me.Label14.Text = "Produtos da Transferência"
        '
        'TabResumo
        '
        Me.TabResumo.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabResumo.Controls.Add(Me.grelhaResumo)
        Me.TabResumo.Controls.Add(Me.Label1)
        Me.TabResumo.Location = New System.Drawing.Point(4, 25)
        Me.TabResumo.Name = "TabResumo"
        Me.TabResumo.Size = New System.Drawing.Size(630, 426)
        Me.TabResumo.Text = "Resumo"
        '
        'grelhaResumo
        '
        Me.grelhaResumo.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.grelhaResumo.Location = New System.Drawing.Point(0, 24)
        Me.grelhaResumo.Name = "grelhaResumo"
        Me.grelhaResumo.Size = New System.Drawing.Size(231, 266)
        Me.grelhaResumo.TabIndex = 88
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(263, 21)
        Me.Label1.Text = "Resumo"
        '
        'frmTransferencia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(638, 455)
        Me.Controls.Add(Me.tabTransferencia)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmTransferencia"
        Me.Text = "Transferência"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.tabTransferencia.ResumeLayout(False)
        Me.tabTransf.ResumeLayout(False)
        Me.tabProdutos.ResumeLayout(False)
        Me.TabResumo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents tabTransferencia As System.Windows.Forms.TabControl
    Friend WithEvents tabTransf As System.Windows.Forms.TabPage
    Friend WithEvents tabProdutos As System.Windows.Forms.TabPage
    Friend WithEvents lblTransferencia As System.Windows.Forms.Label
    Friend WithEvents txtTransferencia As System.Windows.Forms.TextBox
    Friend WithEvents lblMensagem As System.Windows.Forms.Label
    Friend WithEvents picPesquisaProduto As System.Windows.Forms.PictureBox
    Friend WithEvents picLocalDestino As System.Windows.Forms.PictureBox
    Friend WithEvents picArmDestino As System.Windows.Forms.PictureBox
    Friend WithEvents lblLocalDestino As System.Windows.Forms.Label
    Friend WithEvents txtLocalDestino As System.Windows.Forms.TextBox
    Friend WithEvents lblArmDestino As System.Windows.Forms.Label
    Friend WithEvents txtArmDestino As System.Windows.Forms.TextBox
    Friend WithEvents picCaixaM As System.Windows.Forms.PictureBox
    Friend WithEvents lblCaixaM As System.Windows.Forms.Label
    Friend WithEvents txtCaixaM As System.Windows.Forms.TextBox
    Friend WithEvents picSel As System.Windows.Forms.PictureBox
    Friend WithEvents lblAplicacao As System.Windows.Forms.Label
    Friend WithEvents picLocalOrigem As System.Windows.Forms.PictureBox
    Friend WithEvents picArmOrigem As System.Windows.Forms.PictureBox
    Friend WithEvents lblLocalOrigem As System.Windows.Forms.Label
    Friend WithEvents txtLocalOrigem As System.Windows.Forms.TextBox
    Friend WithEvents lblArmOrigem As System.Windows.Forms.Label
    Friend WithEvents txtArmOrigem As System.Windows.Forms.TextBox
    Friend WithEvents picProduto As System.Windows.Forms.PictureBox
    Friend WithEvents lblVolumes As System.Windows.Forms.Label
    Friend WithEvents txtVolumes As System.Windows.Forms.TextBox
    Friend WithEvents lblQtd As System.Windows.Forms.Label
    Friend WithEvents txtQtd As System.Windows.Forms.TextBox
    Friend WithEvents lblLote As System.Windows.Forms.Label
    Friend WithEvents txtLote As System.Windows.Forms.TextBox
    Friend WithEvents lblProduto As System.Windows.Forms.Label
    Friend WithEvents txtProduto As System.Windows.Forms.TextBox
    Friend WithEvents txtLeitura As System.Windows.Forms.TextBox
    Friend WithEvents lblLeitura As System.Windows.Forms.Label
    Friend WithEvents picInfo As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblModo As System.Windows.Forms.Label
    Friend WithEvents chkImpValidade As System.Windows.Forms.CheckBox
    Friend WithEvents lblMesmoProduto As System.Windows.Forms.Label
    Friend WithEvents TabResumo As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GrelhaProdutos As System.Windows.Forms.DataGrid
    Friend WithEvents grelhaResumo As System.Windows.Forms.DataGrid
    Friend WithEvents lblDataValidade As System.Windows.Forms.Label
    Friend WithEvents txtDataValidade As System.Windows.Forms.TextBox
    Friend WithEvents lblDataProducao As System.Windows.Forms.Label
    Friend WithEvents txtDataProducao As System.Windows.Forms.TextBox
    Friend WithEvents lblTara As System.Windows.Forms.Label
    Friend WithEvents txtTara As System.Windows.Forms.TextBox
End Class
