<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCargaRecolher
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCargaRecolher))
        Me.tabCarga = New System.Windows.Forms.TabControl
        Me.tabRecolha = New System.Windows.Forms.TabPage
        Me.lblRequisicao = New System.Windows.Forms.Label
        Me.txtRequisicao = New System.Windows.Forms.TextBox
        Me.btnImpressaoFaturaTeste = New System.Windows.Forms.Button
        Me.lblEstado = New System.Windows.Forms.Label
        Me.lblEncomenda = New System.Windows.Forms.Label
        Me.txtEncomenda = New System.Windows.Forms.TextBox
        Me.picPesquisaProduto = New System.Windows.Forms.PictureBox
        Me.lblMensagem = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCarga = New System.Windows.Forms.TextBox
        Me.picDistribuidor = New System.Windows.Forms.PictureBox
        Me.lblDistribuidor = New System.Windows.Forms.Label
        Me.txtDistribuidor = New System.Windows.Forms.TextBox
        Me.picViatura = New System.Windows.Forms.PictureBox
        Me.lblViatura = New System.Windows.Forms.Label
        Me.txtViatura = New System.Windows.Forms.TextBox
        Me.picLocal = New System.Windows.Forms.PictureBox
        Me.picArmazem = New System.Windows.Forms.PictureBox
        Me.lblLocal = New System.Windows.Forms.Label
        Me.txtLocal = New System.Windows.Forms.TextBox
        Me.lblArmazem = New System.Windows.Forms.Label
        Me.txtArmazem = New System.Windows.Forms.TextBox
        Me.picCaixaM = New System.Windows.Forms.PictureBox
        Me.lblCaixaM = New System.Windows.Forms.Label
        Me.txtCaixaM = New System.Windows.Forms.TextBox
        Me.picSel = New System.Windows.Forms.PictureBox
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
        Me.lblAplicacao = New System.Windows.Forms.Label
        Me.picInfo = New System.Windows.Forms.PictureBox
        Me.tabProdutos = New System.Windows.Forms.TabPage
        Me.btnRefrescarCarga = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.GrelhaProdutos = New System.Windows.Forms.DataGrid
        Me.tabResumo = New System.Windows.Forms.TabPage
        Me.btnRefrescarResumo = New System.Windows.Forms.Button
        Me.lblResumo = New System.Windows.Forms.Label
        Me.GrelhaResumo = New System.Windows.Forms.DataGrid
        Me.tabEncomendas = New System.Windows.Forms.TabPage
        Me.btnRefrescarEncomendas = New System.Windows.Forms.Button
        Me.lblEncomendas = New System.Windows.Forms.Label
        Me.GrelhaEncomendas = New System.Windows.Forms.DataGrid
        Me.tabCarga.SuspendLayout()
        Me.tabRecolha.SuspendLayout()
        Me.tabProdutos.SuspendLayout()
        Me.tabResumo.SuspendLayout()
        Me.tabEncomendas.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabCarga
        '
        Me.tabCarga.Controls.Add(Me.tabRecolha)
        Me.tabCarga.Controls.Add(Me.tabProdutos)
        Me.tabCarga.Controls.Add(Me.tabResumo)
        Me.tabCarga.Controls.Add(Me.tabEncomendas)
        Me.tabCarga.Location = New System.Drawing.Point(0, 0)
        Me.tabCarga.Name = "tabCarga"
        Me.tabCarga.SelectedIndex = 0
        Me.tabCarga.Size = New System.Drawing.Size(240, 320)
        Me.tabCarga.TabIndex = 273
        '
        'tabRecolha
        '
        Me.tabRecolha.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tabRecolha.Controls.Add(Me.lblRequisicao)
        Me.tabRecolha.Controls.Add(Me.txtRequisicao)
        Me.tabRecolha.Controls.Add(Me.btnImpressaoFaturaTeste)
        Me.tabRecolha.Controls.Add(Me.lblEstado)
        Me.tabRecolha.Controls.Add(Me.lblEncomenda)
        Me.tabRecolha.Controls.Add(Me.txtEncomenda)
        Me.tabRecolha.Controls.Add(Me.picPesquisaProduto)
        Me.tabRecolha.Controls.Add(Me.lblMensagem)
        Me.tabRecolha.Controls.Add(Me.Label1)
        Me.tabRecolha.Controls.Add(Me.txtCarga)
        Me.tabRecolha.Controls.Add(Me.picDistribuidor)
        Me.tabRecolha.Controls.Add(Me.lblDistribuidor)
        Me.tabRecolha.Controls.Add(Me.txtDistribuidor)
        Me.tabRecolha.Controls.Add(Me.picViatura)
        Me.tabRecolha.Controls.Add(Me.lblViatura)
        Me.tabRecolha.Controls.Add(Me.txtViatura)
        Me.tabRecolha.Controls.Add(Me.picLocal)
        Me.tabRecolha.Controls.Add(Me.picArmazem)
        Me.tabRecolha.Controls.Add(Me.lblLocal)
        Me.tabRecolha.Controls.Add(Me.txtLocal)
        Me.tabRecolha.Controls.Add(Me.lblArmazem)
        Me.tabRecolha.Controls.Add(Me.txtArmazem)
        Me.tabRecolha.Controls.Add(Me.picCaixaM)
        Me.tabRecolha.Controls.Add(Me.lblCaixaM)
        Me.tabRecolha.Controls.Add(Me.txtCaixaM)
        Me.tabRecolha.Controls.Add(Me.picSel)
        Me.tabRecolha.Controls.Add(Me.picProduto)
        Me.tabRecolha.Controls.Add(Me.lblVolumes)
        Me.tabRecolha.Controls.Add(Me.txtVolumes)
        Me.tabRecolha.Controls.Add(Me.lblQtd)
        Me.tabRecolha.Controls.Add(Me.txtQtd)
        Me.tabRecolha.Controls.Add(Me.lblLote)
        Me.tabRecolha.Controls.Add(Me.txtLote)
        Me.tabRecolha.Controls.Add(Me.lblProduto)
        Me.tabRecolha.Controls.Add(Me.txtProduto)
        Me.tabRecolha.Controls.Add(Me.txtLeitura)
        Me.tabRecolha.Controls.Add(Me.lblLeitura)
        Me.tabRecolha.Controls.Add(Me.lblAplicacao)
        Me.tabRecolha.Controls.Add(Me.picInfo)
        Me.tabRecolha.Location = New System.Drawing.Point(4, 25)
        Me.tabRecolha.Name = "tabRecolha"
        Me.tabRecolha.Size = New System.Drawing.Size(232, 291)
        Me.tabRecolha.Text = "Recolha"
        '
        'lblRequisicao
        '
        Me.lblRequisicao.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblRequisicao.ForeColor = System.Drawing.Color.Navy
        Me.lblRequisicao.Location = New System.Drawing.Point(146, 120)
        Me.lblRequisicao.Name = "lblRequisicao"
        Me.lblRequisicao.Size = New System.Drawing.Size(39, 19)
        Me.lblRequisicao.Text = "Req."
        Me.lblRequisicao.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRequisicao
        '
        Me.txtRequisicao.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtRequisicao.Enabled = False
        Me.txtRequisicao.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtRequisicao.ForeColor = System.Drawing.Color.Black
        Me.txtRequisicao.Location = New System.Drawing.Point(191, 120)
        Me.txtRequisicao.MaxLength = 20
        Me.txtRequisicao.Name = "txtRequisicao"
        Me.txtRequisicao.Size = New System.Drawing.Size(39, 19)
        Me.txtRequisicao.TabIndex = 432
        '
        'btnImpressaoFaturaTeste
        '
        Me.btnImpressaoFaturaTeste.BackColor = System.Drawing.Color.Transparent
        Me.btnImpressaoFaturaTeste.ForeColor = System.Drawing.Color.Transparent
        Me.btnImpressaoFaturaTeste.Location = New System.Drawing.Point(1, 0)
        Me.btnImpressaoFaturaTeste.Name = "btnImpressaoFaturaTeste"
        Me.btnImpressaoFaturaTeste.Size = New System.Drawing.Size(6, 7)
        Me.btnImpressaoFaturaTeste.TabIndex = 407
        '
        'lblEstado
        '
        Me.lblEstado.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblEstado.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblEstado.Location = New System.Drawing.Point(139, 4)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(94, 18)
        Me.lblEstado.Text = "Nova Carga"
        Me.lblEstado.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEncomenda
        '
        Me.lblEncomenda.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblEncomenda.ForeColor = System.Drawing.Color.Navy
        Me.lblEncomenda.Location = New System.Drawing.Point(-1, 120)
        Me.lblEncomenda.Name = "lblEncomenda"
        Me.lblEncomenda.Size = New System.Drawing.Size(63, 13)
        Me.lblEncomenda.Text = "Encomenda"
        Me.lblEncomenda.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEncomenda
        '
        Me.txtEncomenda.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtEncomenda.Enabled = False
        Me.txtEncomenda.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtEncomenda.ForeColor = System.Drawing.Color.Black
        Me.txtEncomenda.Location = New System.Drawing.Point(62, 118)
        Me.txtEncomenda.MaxLength = 20
        Me.txtEncomenda.Name = "txtEncomenda"
        Me.txtEncomenda.Size = New System.Drawing.Size(78, 19)
        Me.txtEncomenda.TabIndex = 384
        '
        'picPesquisaProduto
        '
        Me.picPesquisaProduto.Image = CType(resources.GetObject("picPesquisaProduto.Image"), System.Drawing.Image)
        Me.picPesquisaProduto.Location = New System.Drawing.Point(6, 142)
        Me.picPesquisaProduto.Name = "picPesquisaProduto"
        Me.picPesquisaProduto.Size = New System.Drawing.Size(14, 13)
        Me.picPesquisaProduto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblMensagem
        '
        Me.lblMensagem.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblMensagem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblMensagem.ForeColor = System.Drawing.Color.Yellow
        Me.lblMensagem.Location = New System.Drawing.Point(3, 252)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(233, 45)
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(19, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.Text = "Carga"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCarga
        '
        Me.txtCarga.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtCarga.Enabled = False
        Me.txtCarga.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtCarga.ForeColor = System.Drawing.Color.Black
        Me.txtCarga.Location = New System.Drawing.Point(62, 30)
        Me.txtCarga.MaxLength = 20
        Me.txtCarga.Name = "txtCarga"
        Me.txtCarga.Size = New System.Drawing.Size(78, 19)
        Me.txtCarga.TabIndex = 382
        '
        'picDistribuidor
        '
        Me.picDistribuidor.Image = CType(resources.GetObject("picDistribuidor.Image"), System.Drawing.Image)
        Me.picDistribuidor.Location = New System.Drawing.Point(121, 52)
        Me.picDistribuidor.Name = "picDistribuidor"
        Me.picDistribuidor.Size = New System.Drawing.Size(19, 18)
        Me.picDistribuidor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblDistribuidor
        '
        Me.lblDistribuidor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblDistribuidor.ForeColor = System.Drawing.Color.Navy
        Me.lblDistribuidor.Location = New System.Drawing.Point(1, 54)
        Me.lblDistribuidor.Name = "lblDistribuidor"
        Me.lblDistribuidor.Size = New System.Drawing.Size(61, 13)
        Me.lblDistribuidor.Text = "Distribuidor"
        Me.lblDistribuidor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDistribuidor
        '
        Me.txtDistribuidor.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtDistribuidor.Enabled = False
        Me.txtDistribuidor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtDistribuidor.ForeColor = System.Drawing.Color.Black
        Me.txtDistribuidor.Location = New System.Drawing.Point(62, 52)
        Me.txtDistribuidor.MaxLength = 4
        Me.txtDistribuidor.Name = "txtDistribuidor"
        Me.txtDistribuidor.Size = New System.Drawing.Size(58, 19)
        Me.txtDistribuidor.TabIndex = 381
        '
        'picViatura
        '
        Me.picViatura.Image = CType(resources.GetObject("picViatura.Image"), System.Drawing.Image)
        Me.picViatura.Location = New System.Drawing.Point(121, 75)
        Me.picViatura.Name = "picViatura"
        Me.picViatura.Size = New System.Drawing.Size(19, 18)
        Me.picViatura.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblViatura
        '
        Me.lblViatura.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblViatura.ForeColor = System.Drawing.Color.Navy
        Me.lblViatura.Location = New System.Drawing.Point(13, 76)
        Me.lblViatura.Name = "lblViatura"
        Me.lblViatura.Size = New System.Drawing.Size(49, 13)
        Me.lblViatura.Text = "Viatura"
        Me.lblViatura.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtViatura
        '
        Me.txtViatura.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtViatura.Enabled = False
        Me.txtViatura.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtViatura.ForeColor = System.Drawing.Color.Black
        Me.txtViatura.Location = New System.Drawing.Point(62, 74)
        Me.txtViatura.MaxLength = 8
        Me.txtViatura.Name = "txtViatura"
        Me.txtViatura.Size = New System.Drawing.Size(58, 19)
        Me.txtViatura.TabIndex = 380
        '
        'picLocal
        '
        Me.picLocal.Image = CType(resources.GetObject("picLocal.Image"), System.Drawing.Image)
        Me.picLocal.Location = New System.Drawing.Point(211, 97)
        Me.picLocal.Name = "picLocal"
        Me.picLocal.Size = New System.Drawing.Size(19, 18)
        Me.picLocal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'picArmazem
        '
        Me.picArmazem.Image = CType(resources.GetObject("picArmazem.Image"), System.Drawing.Image)
        Me.picArmazem.Location = New System.Drawing.Point(107, 97)
        Me.picArmazem.Name = "picArmazem"
        Me.picArmazem.Size = New System.Drawing.Size(19, 18)
        Me.picArmazem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblLocal
        '
        Me.lblLocal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblLocal.ForeColor = System.Drawing.Color.Navy
        Me.lblLocal.Location = New System.Drawing.Point(136, 98)
        Me.lblLocal.Name = "lblLocal"
        Me.lblLocal.Size = New System.Drawing.Size(30, 13)
        Me.lblLocal.Text = "Local"
        Me.lblLocal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLocal
        '
        Me.txtLocal.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtLocal.Enabled = False
        Me.txtLocal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtLocal.ForeColor = System.Drawing.Color.Black
        Me.txtLocal.Location = New System.Drawing.Point(166, 96)
        Me.txtLocal.MaxLength = 4
        Me.txtLocal.Name = "txtLocal"
        Me.txtLocal.Size = New System.Drawing.Size(44, 19)
        Me.txtLocal.TabIndex = 379
        '
        'lblArmazem
        '
        Me.lblArmazem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblArmazem.ForeColor = System.Drawing.Color.Navy
        Me.lblArmazem.Location = New System.Drawing.Point(-6, 98)
        Me.lblArmazem.Name = "lblArmazem"
        Me.lblArmazem.Size = New System.Drawing.Size(68, 13)
        Me.lblArmazem.Text = "Armazém"
        Me.lblArmazem.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtArmazem
        '
        Me.txtArmazem.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtArmazem.Enabled = False
        Me.txtArmazem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtArmazem.ForeColor = System.Drawing.Color.Black
        Me.txtArmazem.Location = New System.Drawing.Point(62, 96)
        Me.txtArmazem.MaxLength = 4
        Me.txtArmazem.Name = "txtArmazem"
        Me.txtArmazem.Size = New System.Drawing.Size(44, 19)
        Me.txtArmazem.TabIndex = 378
        '
        'picCaixaM
        '
        Me.picCaixaM.Image = CType(resources.GetObject("picCaixaM.Image"), System.Drawing.Image)
        Me.picCaixaM.Location = New System.Drawing.Point(211, 185)
        Me.picCaixaM.Name = "picCaixaM"
        Me.picCaixaM.Size = New System.Drawing.Size(19, 18)
        Me.picCaixaM.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblCaixaM
        '
        Me.lblCaixaM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblCaixaM.ForeColor = System.Drawing.Color.Navy
        Me.lblCaixaM.Location = New System.Drawing.Point(119, 186)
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
        Me.txtCaixaM.Location = New System.Drawing.Point(166, 184)
        Me.txtCaixaM.MaxLength = 3
        Me.txtCaixaM.Name = "txtCaixaM"
        Me.txtCaixaM.Size = New System.Drawing.Size(44, 19)
        Me.txtCaixaM.TabIndex = 377
        '
        'picSel
        '
        Me.picSel.Image = CType(resources.GetObject("picSel.Image"), System.Drawing.Image)
        Me.picSel.Location = New System.Drawing.Point(202, 231)
        Me.picSel.Name = "picSel"
        Me.picSel.Size = New System.Drawing.Size(19, 18)
        Me.picSel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'picProduto
        '
        Me.picProduto.Image = CType(resources.GetObject("picProduto.Image"), System.Drawing.Image)
        Me.picProduto.Location = New System.Drawing.Point(211, 140)
        Me.picProduto.Name = "picProduto"
        Me.picProduto.Size = New System.Drawing.Size(19, 18)
        Me.picProduto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblVolumes
        '
        Me.lblVolumes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblVolumes.ForeColor = System.Drawing.Color.Navy
        Me.lblVolumes.Location = New System.Drawing.Point(15, 186)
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
        Me.txtVolumes.Location = New System.Drawing.Point(62, 184)
        Me.txtVolumes.MaxLength = 15
        Me.txtVolumes.Name = "txtVolumes"
        Me.txtVolumes.Size = New System.Drawing.Size(39, 19)
        Me.txtVolumes.TabIndex = 376
        '
        'lblQtd
        '
        Me.lblQtd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblQtd.ForeColor = System.Drawing.Color.Navy
        Me.lblQtd.Location = New System.Drawing.Point(19, 208)
        Me.lblQtd.Name = "lblQtd"
        Me.lblQtd.Size = New System.Drawing.Size(43, 13)
        Me.lblQtd.Text = "Qtd."
        Me.lblQtd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtQtd
        '
        Me.txtQtd.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtQtd.Enabled = False
        Me.txtQtd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtQtd.ForeColor = System.Drawing.Color.Black
        Me.txtQtd.Location = New System.Drawing.Point(62, 206)
        Me.txtQtd.MaxLength = 15
        Me.txtQtd.Name = "txtQtd"
        Me.txtQtd.Size = New System.Drawing.Size(70, 19)
        Me.txtQtd.TabIndex = 375
        '
        'lblLote
        '
        Me.lblLote.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblLote.ForeColor = System.Drawing.Color.Navy
        Me.lblLote.Location = New System.Drawing.Point(35, 164)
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
        Me.txtLote.Location = New System.Drawing.Point(62, 162)
        Me.txtLote.MaxLength = 11
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(61, 19)
        Me.txtLote.TabIndex = 374
        '
        'lblProduto
        '
        Me.lblProduto.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblProduto.ForeColor = System.Drawing.Color.Navy
        Me.lblProduto.Location = New System.Drawing.Point(19, 142)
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
        Me.txtProduto.Location = New System.Drawing.Point(62, 140)
        Me.txtProduto.MaxLength = 20
        Me.txtProduto.Name = "txtProduto"
        Me.txtProduto.Size = New System.Drawing.Size(148, 19)
        Me.txtProduto.TabIndex = 373
        '
        'txtLeitura
        '
        Me.txtLeitura.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtLeitura.Location = New System.Drawing.Point(73, 230)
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
        Me.lblLeitura.Location = New System.Drawing.Point(-2, 233)
        Me.lblLeitura.Name = "lblLeitura"
        Me.lblLeitura.Size = New System.Drawing.Size(76, 16)
        Me.lblLeitura.Text = "Distribuidor"
        Me.lblLeitura.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAplicacao
        '
        Me.lblAplicacao.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblAplicacao.ForeColor = System.Drawing.Color.Navy
        Me.lblAplicacao.Location = New System.Drawing.Point(32, 4)
        Me.lblAplicacao.Name = "lblAplicacao"
        Me.lblAplicacao.Size = New System.Drawing.Size(97, 21)
        Me.lblAplicacao.Text = "Carga"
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
        Me.tabProdutos.Controls.Add(Me.btnRefrescarCarga)
        Me.tabProdutos.Controls.Add(Me.Label2)
        Me.tabProdutos.Controls.Add(Me.GrelhaProdutos)
        Me.tabProdutos.Location = New System.Drawing.Point(4, 25)
        Me.tabProdutos.Name = "tabProdutos"
        Me.tabProdutos.Size = New System.Drawing.Size(232, 291)
        Me.tabProdutos.Text = "Carga"
        '
        'btnRefrescarCarga
        '
        Me.btnRefrescarCarga.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.btnRefrescarCarga.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnRefrescarCarga.ForeColor = System.Drawing.Color.Navy
        Me.btnRefrescarCarga.Location = New System.Drawing.Point(161, 4)
        Me.btnRefrescarCarga.Name = "btnRefrescarCarga"
        Me.btnRefrescarCarga.Size = New System.Drawing.Size(74, 20)
        Me.btnRefrescarCarga.TabIndex = 85
        Me.btnRefrescarCarga.Text = "Refrescar"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(7, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 21)
        Me.Label2.Text = "Produtos da Carga"
        '
        'GrelhaProdutos
        '
        Me.GrelhaProdutos.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GrelhaProdutos.Location = New System.Drawing.Point(5, 28)
        Me.GrelhaProdutos.Name = "GrelhaProdutos"
        Me.GrelhaProdutos.Size = New System.Drawing.Size(230, 266)
        Me.GrelhaProdutos.TabIndex = 81
        '
        'tabResumo
        '
        Me.tabResumo.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tabResumo.Controls.Add(Me.btnRefrescarResumo)
        Me.tabResumo.Controls.Add(Me.lblResumo)
        Me.tabResumo.Controls.Add(Me.GrelhaResumo)
        Me.tabResumo.Location = New System.Drawing.Point(4, 25)
        Me.tabResumo.Name = "tabResumo"
        Me.tabResumo.Size = New System.Drawing.Size(232, 291)
        Me.tabResumo.Text = "Resumo"
        '
        'btnRefrescarResumo
        '
        Me.btnRefrescarResumo.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.btnRefrescarResumo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnRefrescarResumo.ForeColor = System.Drawing.Color.Navy
        Me.btnRefrescarResumo.Location = New System.Drawing.Point(161, 4)
        Me.btnRefrescarResumo.Name = "btnRefrescarResumo"
        Me.btnRefrescarResumo.Size = New System.Drawing.Size(74, 20)
        Me.btnRefrescarResumo.TabIndex = 84
        Me.btnRefrescarResumo.Text = "Refrescar"
        '
        'lblResumo
        '
        Me.lblResumo.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblResumo.ForeColor = System.Drawing.Color.Navy
        Me.lblResumo.Location = New System.Drawing.Point(7, 3)
        Me.lblResumo.Name = "lblResumo"
        Me.lblResumo.Size = New System.Drawing.Size(92, 21)
        Me.lblResumo.Text = "Resumo"
        '
        'GrelhaResumo
        '
        Me.GrelhaResumo.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GrelhaResumo.Location = New System.Drawing.Point(5, 28)
        Me.GrelhaResumo.Name = "GrelhaResumo"
        Me.GrelhaResumo.Size = New System.Drawing.Size(230, 266)
        Me.GrelhaResumo.TabIndex = 83
        '
        'tabEncomendas
        '
        Me.tabEncomendas.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tabEncomendas.Controls.Add(Me.btnRefrescarEncomendas)
        Me.tabEncomendas.Controls.Add(Me.lblEncomendas)
        Me.tabEncomendas.Controls.Add(Me.GrelhaEncomendas)
        Me.tabEncomendas.Location = New System.Drawing.Point(4, 25)
        Me.tabEncomendas.Name = "tabEncomendas"
        Me.tabEncomendas.Size = New System.Drawing.Size(232, 291)
        Me.tabEncomendas.Text = "Encomendas"
        '
        'btnRefrescarEncomendas
        '
        Me.btnRefrescarEncomendas.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.btnRefrescarEncomendas.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnRefrescarEncomendas.ForeColor = System.Drawing.Color.Navy
        Me.btnRefrescarEncomendas.Location = New System.Drawing.Point(161, 4)
        Me.btnRefrescarEncomendas.Name = "btnRefrescarEncomendas"
        Me.btnRefrescarEncomendas.Size = New System.Drawing.Size(74, 20)
        Me.btnRefrescarEncomendas.TabIndex = 87
        Me.btnRefrescarEncomendas.Text = "Refrescar"
        '
        'lblEncomendas
        '
        Me.lblEncomendas.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblEncomendas.ForeColor = System.Drawing.Color.Navy
        Me.lblEncomendas.Location = New System.Drawing.Point(7, 3)
        Me.lblEncomendas.Name = "lblEncomendas"
        Me.lblEncomendas.Size = New System.Drawing.Size(92, 21)
        Me.lblEncomendas.Text = "Encomendas"
        '
        'GrelhaEncomendas
        '
        Me.GrelhaEncomendas.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GrelhaEncomendas.Location = New System.Drawing.Point(5, 28)
        Me.GrelhaEncomendas.Name = "GrelhaEncomendas"
        Me.GrelhaEncomendas.Size = New System.Drawing.Size(230, 266)
        Me.GrelhaEncomendas.TabIndex = 86
        '
        'frmCargaRecolher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(638, 455)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabCarga)
        Me.KeyPreview = True
        Me.Name = "frmCargaRecolher"
        Me.Text = "Recolher Carga"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tabCarga.ResumeLayout(False)
        Me.tabRecolha.ResumeLayout(False)
        Me.tabProdutos.ResumeLayout(False)
        Me.tabResumo.ResumeLayout(False)
        Me.tabEncomendas.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabCarga As System.Windows.Forms.TabControl
    Friend WithEvents tabRecolha As System.Windows.Forms.TabPage
    Friend WithEvents lblAplicacao As System.Windows.Forms.Label
    Friend WithEvents picInfo As System.Windows.Forms.PictureBox
    Friend WithEvents tabProdutos As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GrelhaProdutos As System.Windows.Forms.DataGrid
    Friend WithEvents tabResumo As System.Windows.Forms.TabPage
    Friend WithEvents btnRefrescarResumo As System.Windows.Forms.Button
    Friend WithEvents lblResumo As System.Windows.Forms.Label
    Friend WithEvents GrelhaResumo As System.Windows.Forms.DataGrid
    Friend WithEvents tabEncomendas As System.Windows.Forms.TabPage
    Friend WithEvents btnRefrescarEncomendas As System.Windows.Forms.Button
    Friend WithEvents lblEncomendas As System.Windows.Forms.Label
    Friend WithEvents GrelhaEncomendas As System.Windows.Forms.DataGrid
    Friend WithEvents lblEncomenda As System.Windows.Forms.Label
    Friend WithEvents txtEncomenda As System.Windows.Forms.TextBox
    Friend WithEvents picPesquisaProduto As System.Windows.Forms.PictureBox
    Friend WithEvents lblMensagem As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCarga As System.Windows.Forms.TextBox
    Friend WithEvents picDistribuidor As System.Windows.Forms.PictureBox
    Friend WithEvents lblDistribuidor As System.Windows.Forms.Label
    Friend WithEvents txtDistribuidor As System.Windows.Forms.TextBox
    Friend WithEvents picViatura As System.Windows.Forms.PictureBox
    Friend WithEvents lblViatura As System.Windows.Forms.Label
    Friend WithEvents txtViatura As System.Windows.Forms.TextBox
    Friend WithEvents picLocal As System.Windows.Forms.PictureBox
    Friend WithEvents picArmazem As System.Windows.Forms.PictureBox
    Friend WithEvents lblLocal As System.Windows.Forms.Label
    Friend WithEvents txtLocal As System.Windows.Forms.TextBox
    Friend WithEvents lblArmazem As System.Windows.Forms.Label
    Friend WithEvents txtArmazem As System.Windows.Forms.TextBox
    Friend WithEvents picCaixaM As System.Windows.Forms.PictureBox
    Friend WithEvents lblCaixaM As System.Windows.Forms.Label
    Friend WithEvents txtCaixaM As System.Windows.Forms.TextBox
    Friend WithEvents picSel As System.Windows.Forms.PictureBox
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
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents btnRefrescarCarga As System.Windows.Forms.Button
    Friend WithEvents btnImpressaoFaturaTeste As System.Windows.Forms.Button
    Friend WithEvents lblRequisicao As System.Windows.Forms.Label
    Friend WithEvents txtRequisicao As System.Windows.Forms.TextBox
End Class
