<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPalete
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPalete))
        Me.tabPalete = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.calData = New System.Windows.Forms.MonthCalendar()
        Me.lblTara = New System.Windows.Forms.Label()
        Me.txtTara = New System.Windows.Forms.TextBox()
        Me.picData = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtData = New System.Windows.Forms.TextBox()
        Me.lblDataValidade = New System.Windows.Forms.Label()
        Me.txtDataValidade = New System.Windows.Forms.TextBox()
        Me.lblDataProducao = New System.Windows.Forms.Label()
        Me.txtDataProducao = New System.Windows.Forms.TextBox()
        Me.picPesquisaProduto = New System.Windows.Forms.PictureBox()
        Me.lblMensagem = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPalete = New System.Windows.Forms.TextBox()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.picCaixaM = New System.Windows.Forms.PictureBox()
        Me.lblCaixaM = New System.Windows.Forms.Label()
        Me.txtCaixaM = New System.Windows.Forms.TextBox()
        Me.picSel = New System.Windows.Forms.PictureBox()
        Me.lblAplicacao = New System.Windows.Forms.Label()
        Me.picProduto = New System.Windows.Forms.PictureBox()
        Me.lblVolumes = New System.Windows.Forms.Label()
        Me.txtVolumes = New System.Windows.Forms.TextBox()
        Me.lblQtd = New System.Windows.Forms.Label()
        Me.txtQtd = New System.Windows.Forms.TextBox()
        Me.lblLote = New System.Windows.Forms.Label()
        Me.txtLote = New System.Windows.Forms.TextBox()
        Me.lblProduto = New System.Windows.Forms.Label()
        Me.txtProduto = New System.Windows.Forms.TextBox()
        Me.txtLeitura = New System.Windows.Forms.TextBox()
        Me.lblLeitura = New System.Windows.Forms.Label()
        Me.picInfo = New System.Windows.Forms.PictureBox()
        Me.tabProdutos = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GrelhaProdutos = New System.Windows.Forms.DataGrid()
        Me.TabResumo = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GrelhaResumo = New System.Windows.Forms.DataGrid()
        Me.tabPalete.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.tabProdutos.SuspendLayout()
        Me.TabResumo.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabPalete
        '
        Me.tabPalete.Controls.Add(Me.TabPage1)
        Me.tabPalete.Controls.Add(Me.tabProdutos)
        Me.tabPalete.Controls.Add(Me.TabResumo)
        Me.tabPalete.Location = New System.Drawing.Point(0, 0)
        Me.tabPalete.Name = "tabPalete"
        Me.tabPalete.SelectedIndex = 0
        Me.tabPalete.Size = New System.Drawing.Size(240, 320)
        Me.tabPalete.TabIndex = 273
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.calData)
        Me.TabPage1.Controls.Add(Me.lblTara)
        Me.TabPage1.Controls.Add(Me.txtTara)
        Me.TabPage1.Controls.Add(Me.picData)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtData)
        Me.TabPage1.Controls.Add(Me.lblDataValidade)
        Me.TabPage1.Controls.Add(Me.txtDataValidade)
        Me.TabPage1.Controls.Add(Me.lblDataProducao)
        Me.TabPage1.Controls.Add(Me.txtDataProducao)
        Me.TabPage1.Controls.Add(Me.picPesquisaProduto)
        Me.TabPage1.Controls.Add(Me.lblMensagem)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtPalete)
        Me.TabPage1.Controls.Add(Me.lblEstado)
        Me.TabPage1.Controls.Add(Me.picCaixaM)
        Me.TabPage1.Controls.Add(Me.lblCaixaM)
        Me.TabPage1.Controls.Add(Me.txtCaixaM)
        Me.TabPage1.Controls.Add(Me.picSel)
        Me.TabPage1.Controls.Add(Me.lblAplicacao)
        Me.TabPage1.Controls.Add(Me.picProduto)
        Me.TabPage1.Controls.Add(Me.lblVolumes)
        Me.TabPage1.Controls.Add(Me.txtVolumes)
        Me.TabPage1.Controls.Add(Me.lblQtd)
        Me.TabPage1.Controls.Add(Me.txtQtd)
        Me.TabPage1.Controls.Add(Me.lblLote)
        Me.TabPage1.Controls.Add(Me.txtLote)
        Me.TabPage1.Controls.Add(Me.lblProduto)
        Me.TabPage1.Controls.Add(Me.txtProduto)
        Me.TabPage1.Controls.Add(Me.txtLeitura)
        Me.TabPage1.Controls.Add(Me.lblLeitura)
        Me.TabPage1.Controls.Add(Me.picInfo)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(232, 291)
        Me.TabPage1.Text = "Palete"
        '
        'calData
        '
        Me.calData.Location = New System.Drawing.Point(47, -129)
        Me.calData.MaxSelectionCount = 1
        Me.calData.Name = "calData"
        Me.calData.Size = New System.Drawing.Size(227, 162)
        Me.calData.TabIndex = 100
        '
        'lblTara
        '
        Me.lblTara.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblTara.ForeColor = System.Drawing.Color.Navy
        Me.lblTara.Location = New System.Drawing.Point(144, 173)
        Me.lblTara.Name = "lblTara"
        Me.lblTara.Size = New System.Drawing.Size(47, 13)
        Me.lblTara.Text = "Tara"
        Me.lblTara.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTara
        '
        Me.txtTara.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtTara.Enabled = False
        Me.txtTara.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtTara.ForeColor = System.Drawing.Color.Black
        Me.txtTara.Location = New System.Drawing.Point(191, 171)
        Me.txtTara.MaxLength = 15
        Me.txtTara.Name = "txtTara"
        Me.txtTara.Size = New System.Drawing.Size(39, 19)
        Me.txtTara.TabIndex = 419
        '
        'picData
        '
        Me.picData.Image = CType(resources.GetObject("picData.Image"), System.Drawing.Image)
        Me.picData.Location = New System.Drawing.Point(199, 193)
        Me.picData.Name = "picData"
        Me.picData.Size = New System.Drawing.Size(19, 18)
        Me.picData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(-1, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 14)
        Me.Label3.Text = "Data"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtData
        '
        Me.txtData.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtData.Enabled = False
        Me.txtData.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtData.ForeColor = System.Drawing.Color.Black
        Me.txtData.Location = New System.Drawing.Point(62, 48)
        Me.txtData.MaxLength = 10
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(78, 19)
        Me.txtData.TabIndex = 390
        '
        'lblDataValidade
        '
        Me.lblDataValidade.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblDataValidade.ForeColor = System.Drawing.Color.Navy
        Me.lblDataValidade.Location = New System.Drawing.Point(14, 133)
        Me.lblDataValidade.Name = "lblDataValidade"
        Me.lblDataValidade.Size = New System.Drawing.Size(48, 13)
        Me.lblDataValidade.Text = "Validade"
        Me.lblDataValidade.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDataValidade
        '
        Me.txtDataValidade.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtDataValidade.Enabled = False
        Me.txtDataValidade.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtDataValidade.ForeColor = System.Drawing.Color.Black
        Me.txtDataValidade.Location = New System.Drawing.Point(62, 131)
        Me.txtDataValidade.MaxLength = 10
        Me.txtDataValidade.Name = "txtDataValidade"
        Me.txtDataValidade.Size = New System.Drawing.Size(82, 19)
        Me.txtDataValidade.TabIndex = 362
        '
        'lblDataProducao
        '
        Me.lblDataProducao.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblDataProducao.ForeColor = System.Drawing.Color.Navy
        Me.lblDataProducao.Location = New System.Drawing.Point(-1, 113)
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
        Me.txtDataProducao.Location = New System.Drawing.Point(62, 111)
        Me.txtDataProducao.MaxLength = 10
        Me.txtDataProducao.Name = "txtDataProducao"
        Me.txtDataProducao.Size = New System.Drawing.Size(82, 19)
        Me.txtDataProducao.TabIndex = 361
        '
        'picPesquisaProduto
        '
        Me.picPesquisaProduto.Image = CType(resources.GetObject("picPesquisaProduto.Image"), System.Drawing.Image)
        Me.picPesquisaProduto.Location = New System.Drawing.Point(4, 77)
        Me.picPesquisaProduto.Name = "picPesquisaProduto"
        Me.picPesquisaProduto.Size = New System.Drawing.Size(14, 13)
        Me.picPesquisaProduto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblMensagem
        '
        Me.lblMensagem.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblMensagem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblMensagem.ForeColor = System.Drawing.Color.Yellow
        Me.lblMensagem.Location = New System.Drawing.Point(3, 215)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(233, 45)
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(19, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.Text = "Doc."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPalete
        '
        Me.txtPalete.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtPalete.Enabled = False
        Me.txtPalete.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtPalete.ForeColor = System.Drawing.Color.Black
        Me.txtPalete.Location = New System.Drawing.Point(62, 28)
        Me.txtPalete.MaxLength = 20
        Me.txtPalete.Name = "txtPalete"
        Me.txtPalete.Size = New System.Drawing.Size(78, 19)
        Me.txtPalete.TabIndex = 329
        '
        'lblEstado
        '
        Me.lblEstado.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblEstado.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblEstado.Location = New System.Drawing.Point(141, 30)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(94, 15)
        Me.lblEstado.Text = "Novo Doc."
        Me.lblEstado.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'picCaixaM
        '
        Me.picCaixaM.Image = CType(resources.GetObject("picCaixaM.Image"), System.Drawing.Image)
        Me.picCaixaM.Location = New System.Drawing.Point(211, 152)
        Me.picCaixaM.Name = "picCaixaM"
        Me.picCaixaM.Size = New System.Drawing.Size(19, 18)
        Me.picCaixaM.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblCaixaM
        '
        Me.lblCaixaM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblCaixaM.ForeColor = System.Drawing.Color.Navy
        Me.lblCaixaM.Location = New System.Drawing.Point(119, 153)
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
        Me.txtCaixaM.Location = New System.Drawing.Point(166, 151)
        Me.txtCaixaM.MaxLength = 3
        Me.txtCaixaM.Name = "txtCaixaM"
        Me.txtCaixaM.Size = New System.Drawing.Size(44, 19)
        Me.txtCaixaM.TabIndex = 282
        '
        'picSel
        '
        Me.picSel.Image = CType(resources.GetObject("picSel.Image"), System.Drawing.Image)
        Me.picSel.Location = New System.Drawing.Point(199, 231)
        Me.picSel.Name = "picSel"
        Me.picSel.Size = New System.Drawing.Size(19, 18)
        Me.picSel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblAplicacao
        '
        Me.lblAplicacao.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblAplicacao.ForeColor = System.Drawing.Color.Navy
        Me.lblAplicacao.Location = New System.Drawing.Point(32, 4)
        Me.lblAplicacao.Name = "lblAplicacao"
        Me.lblAplicacao.Size = New System.Drawing.Size(148, 21)
        Me.lblAplicacao.Text = "Desmanchar Paletes"
        '
        'picProduto
        '
        Me.picProduto.Image = CType(resources.GetObject("picProduto.Image"), System.Drawing.Image)
        Me.picProduto.Location = New System.Drawing.Point(211, 71)
        Me.picProduto.Name = "picProduto"
        Me.picProduto.Size = New System.Drawing.Size(19, 18)
        Me.picProduto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblVolumes
        '
        Me.lblVolumes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblVolumes.ForeColor = System.Drawing.Color.Navy
        Me.lblVolumes.Location = New System.Drawing.Point(15, 153)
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
        Me.txtVolumes.Location = New System.Drawing.Point(62, 151)
        Me.txtVolumes.MaxLength = 15
        Me.txtVolumes.Name = "txtVolumes"
        Me.txtVolumes.Size = New System.Drawing.Size(39, 19)
        Me.txtVolumes.TabIndex = 279
        '
        'lblQtd
        '
        Me.lblQtd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblQtd.ForeColor = System.Drawing.Color.Navy
        Me.lblQtd.Location = New System.Drawing.Point(37, 173)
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
        Me.txtQtd.Location = New System.Drawing.Point(62, 171)
        Me.txtQtd.MaxLength = 15
        Me.txtQtd.Name = "txtQtd"
        Me.txtQtd.Size = New System.Drawing.Size(70, 19)
        Me.txtQtd.TabIndex = 278
        '
        'lblLote
        '
        Me.lblLote.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblLote.ForeColor = System.Drawing.Color.Navy
        Me.lblLote.Location = New System.Drawing.Point(35, 93)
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
        Me.txtLote.Location = New System.Drawing.Point(62, 91)
        Me.txtLote.MaxLength = 11
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(61, 19)
        Me.txtLote.TabIndex = 277
        '
        'lblProduto
        '
        Me.lblProduto.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblProduto.ForeColor = System.Drawing.Color.Navy
        Me.lblProduto.Location = New System.Drawing.Point(19, 73)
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
        Me.txtProduto.Location = New System.Drawing.Point(62, 71)
        Me.txtProduto.MaxLength = 20
        Me.txtProduto.Name = "txtProduto"
        Me.txtProduto.Size = New System.Drawing.Size(148, 19)
        Me.txtProduto.TabIndex = 276
        '
        'txtLeitura
        '
        Me.txtLeitura.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtLeitura.Location = New System.Drawing.Point(70, 193)
        Me.txtLeitura.MaxLength = 200
        Me.txtLeitura.Name = "txtLeitura"
        Me.txtLeitura.Size = New System.Drawing.Size(123, 19)
        Me.txtLeitura.TabIndex = 0
        '
        'lblLeitura
        '
        Me.lblLeitura.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblLeitura.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblLeitura.ForeColor = System.Drawing.Color.Navy
        Me.lblLeitura.Location = New System.Drawing.Point(-5, 196)
        Me.lblLeitura.Name = "lblLeitura"
        Me.lblLeitura.Size = New System.Drawing.Size(76, 16)
        Me.lblLeitura.Text = "Data"
        Me.lblLeitura.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'picInfo
        '
        Me.picInfo.Image = CType(resources.GetObject("picInfo.Image"), System.Drawing.Image)
        Me.picInfo.Location = New System.Drawing.Point(4, 2)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(22, 18)
        Me.picInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'tabProdutos
        '
        Me.tabProdutos.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tabProdutos.Controls.Add(Me.Label2)
        Me.tabProdutos.Controls.Add(Me.GrelhaProdutos)
        Me.tabProdutos.Location = New System.Drawing.Point(4, 25)
        Me.tabProdutos.Name = "tabProdutos"
        Me.tabProdutos.Size = New System.Drawing.Size(232, 291)
        Me.tabProdutos.Text = "Produtos"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(7, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(204, 21)
        Me.Label2.Text = "Produtos da Palete"
        '
        'GrelhaProdutos
        '
        Me.GrelhaProdutos.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GrelhaProdutos.Location = New System.Drawing.Point(5, 28)
        Me.GrelhaProdutos.Name = "GrelhaProdutos"
        Me.GrelhaProdutos.Size = New System.Drawing.Size(230, 266)
        Me.GrelhaProdutos.TabIndex = 81
        '
        'TabResumo
        '
        Me.TabResumo.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabResumo.Controls.Add(Me.Label7)
        Me.TabResumo.Controls.Add(Me.GrelhaResumo)
        Me.TabResumo.Location = New System.Drawing.Point(4, 25)
        Me.TabResumo.Name = "TabResumo"
        Me.TabResumo.Size = New System.Drawing.Size(232, 291)
        Me.TabResumo.Text = "Resumo"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(3, -2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(204, 21)
        Me.Label7.Text = "Resumo da Palete"
        '
        'GrelhaResumo
        '
        Me.GrelhaResumo.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GrelhaResumo.Location = New System.Drawing.Point(3, 22)
        Me.GrelhaResumo.Name = "GrelhaResumo"
        Me.GrelhaResumo.Size = New System.Drawing.Size(230, 266)
        Me.GrelhaResumo.TabIndex = 82
        '
        'frmPalete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(638, 455)
        Me.Controls.Add(Me.tabPalete)
        Me.KeyPreview = True
        Me.Name = "frmPalete"
        Me.Text = "Desmanchar"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tabPalete.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.tabProdutos.ResumeLayout(False)
        Me.TabResumo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabPalete As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents picPesquisaProduto As System.Windows.Forms.PictureBox
    Friend WithEvents lblMensagem As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPalete As System.Windows.Forms.TextBox
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents picCaixaM As System.Windows.Forms.PictureBox
    Friend WithEvents lblCaixaM As System.Windows.Forms.Label
    Friend WithEvents txtCaixaM As System.Windows.Forms.TextBox
    Friend WithEvents picSel As System.Windows.Forms.PictureBox
    Friend WithEvents lblAplicacao As System.Windows.Forms.Label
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
    Friend WithEvents tabProdutos As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GrelhaProdutos As System.Windows.Forms.DataGrid
    Friend WithEvents lblDataValidade As System.Windows.Forms.Label
    Friend WithEvents txtDataValidade As System.Windows.Forms.TextBox
    Friend WithEvents lblDataProducao As System.Windows.Forms.Label
    Friend WithEvents txtDataProducao As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents picData As System.Windows.Forms.PictureBox
    Friend WithEvents calData As System.Windows.Forms.MonthCalendar
    Friend WithEvents lblTara As System.Windows.Forms.Label
    Friend WithEvents txtTara As System.Windows.Forms.TextBox
    Friend WithEvents TabResumo As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GrelhaResumo As System.Windows.Forms.DataGrid
End Class
