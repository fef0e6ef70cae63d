<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCargaCriar
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCargaCriar))
        Me.lblEncomenda = New System.Windows.Forms.Label
        Me.tabDadosCarga = New System.Windows.Forms.TabPage
        Me.picData = New System.Windows.Forms.PictureBox
        Me.calData = New System.Windows.Forms.MonthCalendar
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtHora = New System.Windows.Forms.TextBox
        Me.lblDataHora = New System.Windows.Forms.Label
        Me.txtData = New System.Windows.Forms.TextBox
        Me.GrelhaEncomendas = New System.Windows.Forms.DataGrid
        Me.txtEncomenda = New System.Windows.Forms.TextBox
        Me.lblMensagem = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCarga = New System.Windows.Forms.TextBox
        Me.lblEstado = New System.Windows.Forms.Label
        Me.picDistribuidor = New System.Windows.Forms.PictureBox
        Me.lblDistribuidor = New System.Windows.Forms.Label
        Me.txtDistribuidor = New System.Windows.Forms.TextBox
        Me.picViatura = New System.Windows.Forms.PictureBox
        Me.lblViatura = New System.Windows.Forms.Label
        Me.txtViatura = New System.Windows.Forms.TextBox
        Me.picSel = New System.Windows.Forms.PictureBox
        Me.lblAplicacao = New System.Windows.Forms.Label
        Me.txtLeitura = New System.Windows.Forms.TextBox
        Me.lblLeitura = New System.Windows.Forms.Label
        Me.picInfo = New System.Windows.Forms.PictureBox
        Me.tabEncomendas = New System.Windows.Forms.TabPage
        Me.lblLinhasEncomendas = New System.Windows.Forms.Label
        Me.GrelhaLinhasEncomendas = New System.Windows.Forms.DataGrid
        Me.tabCarga = New System.Windows.Forms.TabControl
        Me.tabDadosCarga.SuspendLayout()
        Me.tabEncomendas.SuspendLayout()
        Me.tabCarga.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblEncomenda
        '
        Me.lblEncomenda.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblEncomenda.ForeColor = System.Drawing.Color.Navy
        Me.lblEncomenda.Location = New System.Drawing.Point(10, 120)
        Me.lblEncomenda.Name = "lblEncomenda"
        Me.lblEncomenda.Size = New System.Drawing.Size(63, 13)
        Me.lblEncomenda.Text = "Encomenda"
        Me.lblEncomenda.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tabDadosCarga
        '
        Me.tabDadosCarga.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tabDadosCarga.Controls.Add(Me.picData)
        Me.tabDadosCarga.Controls.Add(Me.calData)
        Me.tabDadosCarga.Controls.Add(Me.Label3)
        Me.tabDadosCarga.Controls.Add(Me.txtHora)
        Me.tabDadosCarga.Controls.Add(Me.lblDataHora)
        Me.tabDadosCarga.Controls.Add(Me.txtData)
        Me.tabDadosCarga.Controls.Add(Me.GrelhaEncomendas)
        Me.tabDadosCarga.Controls.Add(Me.lblEncomenda)
        Me.tabDadosCarga.Controls.Add(Me.txtEncomenda)
        Me.tabDadosCarga.Controls.Add(Me.lblMensagem)
        Me.tabDadosCarga.Controls.Add(Me.Label1)
        Me.tabDadosCarga.Controls.Add(Me.txtCarga)
        Me.tabDadosCarga.Controls.Add(Me.lblEstado)
        Me.tabDadosCarga.Controls.Add(Me.picDistribuidor)
        Me.tabDadosCarga.Controls.Add(Me.lblDistribuidor)
        Me.tabDadosCarga.Controls.Add(Me.txtDistribuidor)
        Me.tabDadosCarga.Controls.Add(Me.picViatura)
        Me.tabDadosCarga.Controls.Add(Me.lblViatura)
        Me.tabDadosCarga.Controls.Add(Me.txtViatura)
        Me.tabDadosCarga.Controls.Add(Me.picSel)
        Me.tabDadosCarga.Controls.Add(Me.lblAplicacao)
        Me.tabDadosCarga.Controls.Add(Me.txtLeitura)
        Me.tabDadosCarga.Controls.Add(Me.lblLeitura)
        Me.tabDadosCarga.Controls.Add(Me.picInfo)
        Me.tabDadosCarga.Location = New System.Drawing.Point(4, 25)
        Me.tabDadosCarga.Name = "tabDadosCarga"
        Me.tabDadosCarga.Size = New System.Drawing.Size(232, 291)
        Me.tabDadosCarga.Text = "Carga"
        '
        'picData
        '
        Me.picData.Image = CType(resources.GetObject("picData.Image"), System.Drawing.Image)
        Me.picData.Location = New System.Drawing.Point(202, 231)
        Me.picData.Name = "picData"
        Me.picData.Size = New System.Drawing.Size(19, 18)
        Me.picData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'calData
        '
        Me.calData.Location = New System.Drawing.Point(47, -125)
        Me.calData.MaxSelectionCount = 1
        Me.calData.Name = "calData"
        Me.calData.Size = New System.Drawing.Size(227, 162)
        Me.calData.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(152, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(9, 13)
        Me.Label3.Text = "/"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtHora
        '
        Me.txtHora.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtHora.Enabled = False
        Me.txtHora.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtHora.ForeColor = System.Drawing.Color.Black
        Me.txtHora.Location = New System.Drawing.Point(163, 96)
        Me.txtHora.MaxLength = 8
        Me.txtHora.Name = "txtHora"
        Me.txtHora.Size = New System.Drawing.Size(58, 19)
        Me.txtHora.TabIndex = 5
        '
        'lblDataHora
        '
        Me.lblDataHora.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblDataHora.ForeColor = System.Drawing.Color.Navy
        Me.lblDataHora.Location = New System.Drawing.Point(10, 98)
        Me.lblDataHora.Name = "lblDataHora"
        Me.lblDataHora.Size = New System.Drawing.Size(63, 13)
        Me.lblDataHora.Text = "Data/Hora"
        Me.lblDataHora.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtData
        '
        Me.txtData.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtData.Enabled = False
        Me.txtData.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtData.ForeColor = System.Drawing.Color.Black
        Me.txtData.Location = New System.Drawing.Point(73, 96)
        Me.txtData.MaxLength = 8
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(78, 19)
        Me.txtData.TabIndex = 4
        '
        'GrelhaEncomendas
        '
        Me.GrelhaEncomendas.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GrelhaEncomendas.Location = New System.Drawing.Point(5, 143)
        Me.GrelhaEncomendas.Name = "GrelhaEncomendas"
        Me.GrelhaEncomendas.Size = New System.Drawing.Size(230, 81)
        Me.GrelhaEncomendas.TabIndex = 7
        '
        'txtEncomenda
        '
        Me.txtEncomenda.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtEncomenda.Enabled = False
        Me.txtEncomenda.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtEncomenda.ForeColor = System.Drawing.Color.Black
        Me.txtEncomenda.Location = New System.Drawing.Point(73, 118)
        Me.txtEncomenda.MaxLength = 20
        Me.txtEncomenda.Name = "txtEncomenda"
        Me.txtEncomenda.Size = New System.Drawing.Size(111, 19)
        Me.txtEncomenda.TabIndex = 6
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
        Me.Label1.Location = New System.Drawing.Point(30, 32)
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
        Me.txtCarga.Location = New System.Drawing.Point(73, 30)
        Me.txtCarga.MaxLength = 20
        Me.txtCarga.Name = "txtCarga"
        Me.txtCarga.Size = New System.Drawing.Size(111, 19)
        Me.txtCarga.TabIndex = 1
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
        'picDistribuidor
        '
        Me.picDistribuidor.Image = CType(resources.GetObject("picDistribuidor.Image"), System.Drawing.Image)
        Me.picDistribuidor.Location = New System.Drawing.Point(132, 52)
        Me.picDistribuidor.Name = "picDistribuidor"
        Me.picDistribuidor.Size = New System.Drawing.Size(19, 18)
        Me.picDistribuidor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblDistribuidor
        '
        Me.lblDistribuidor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblDistribuidor.ForeColor = System.Drawing.Color.Navy
        Me.lblDistribuidor.Location = New System.Drawing.Point(12, 54)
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
        Me.txtDistribuidor.Location = New System.Drawing.Point(73, 52)
        Me.txtDistribuidor.MaxLength = 4
        Me.txtDistribuidor.Name = "txtDistribuidor"
        Me.txtDistribuidor.Size = New System.Drawing.Size(58, 19)
        Me.txtDistribuidor.TabIndex = 2
        '
        'picViatura
        '
        Me.picViatura.Image = CType(resources.GetObject("picViatura.Image"), System.Drawing.Image)
        Me.picViatura.Location = New System.Drawing.Point(132, 75)
        Me.picViatura.Name = "picViatura"
        Me.picViatura.Size = New System.Drawing.Size(19, 18)
        Me.picViatura.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblViatura
        '
        Me.lblViatura.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblViatura.ForeColor = System.Drawing.Color.Navy
        Me.lblViatura.Location = New System.Drawing.Point(24, 76)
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
        Me.txtViatura.Location = New System.Drawing.Point(73, 74)
        Me.txtViatura.MaxLength = 8
        Me.txtViatura.Name = "txtViatura"
        Me.txtViatura.Size = New System.Drawing.Size(58, 19)
        Me.txtViatura.TabIndex = 3
        '
        'picSel
        '
        Me.picSel.Image = CType(resources.GetObject("picSel.Image"), System.Drawing.Image)
        Me.picSel.Location = New System.Drawing.Point(202, 231)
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
        Me.lblAplicacao.Size = New System.Drawing.Size(97, 21)
        Me.lblAplicacao.Text = "Criar Carga"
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
        'picInfo
        '
        Me.picInfo.Image = CType(resources.GetObject("picInfo.Image"), System.Drawing.Image)
        Me.picInfo.Location = New System.Drawing.Point(4, 2)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(22, 18)
        Me.picInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'tabEncomendas
        '
        Me.tabEncomendas.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tabEncomendas.Controls.Add(Me.lblLinhasEncomendas)
        Me.tabEncomendas.Controls.Add(Me.GrelhaLinhasEncomendas)
        Me.tabEncomendas.Location = New System.Drawing.Point(4, 25)
        Me.tabEncomendas.Name = "tabEncomendas"
        Me.tabEncomendas.Size = New System.Drawing.Size(232, 291)
        Me.tabEncomendas.Text = "Produtos das Encomendas"
        '
        'lblLinhasEncomendas
        '
        Me.lblLinhasEncomendas.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblLinhasEncomendas.ForeColor = System.Drawing.Color.Navy
        Me.lblLinhasEncomendas.Location = New System.Drawing.Point(7, 3)
        Me.lblLinhasEncomendas.Name = "lblLinhasEncomendas"
        Me.lblLinhasEncomendas.Size = New System.Drawing.Size(92, 21)
        Me.lblLinhasEncomendas.Text = "Encomendas"
        '
        'GrelhaLinhasEncomendas
        '
        Me.GrelhaLinhasEncomendas.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GrelhaLinhasEncomendas.Location = New System.Drawing.Point(5, 27)
        Me.GrelhaLinhasEncomendas.Name = "GrelhaLinhasEncomendas"
        Me.GrelhaLinhasEncomendas.Size = New System.Drawing.Size(230, 266)
        Me.GrelhaLinhasEncomendas.TabIndex = 0
        '
        'tabCarga
        '
        Me.tabCarga.Controls.Add(Me.tabDadosCarga)
        Me.tabCarga.Controls.Add(Me.tabEncomendas)
        Me.tabCarga.Location = New System.Drawing.Point(0, 0)
        Me.tabCarga.Name = "tabCarga"
        Me.tabCarga.SelectedIndex = 0
        Me.tabCarga.Size = New System.Drawing.Size(240, 320)
        Me.tabCarga.TabIndex = 273
        '
        'frmCargaCriar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(638, 455)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabCarga)
        Me.KeyPreview = True
        Me.Name = "frmCargaCriar"
        Me.Text = "Criar Carga"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tabDadosCarga.ResumeLayout(False)
        Me.tabEncomendas.ResumeLayout(False)
        Me.tabCarga.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
    Friend WithEvents lblEncomenda As System.Windows.Forms.Label
    Friend WithEvents tabDadosCarga As System.Windows.Forms.TabPage
    Friend WithEvents txtEncomenda As System.Windows.Forms.TextBox
    Friend WithEvents lblMensagem As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCarga As System.Windows.Forms.TextBox
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents picDistribuidor As System.Windows.Forms.PictureBox
    Friend WithEvents lblDistribuidor As System.Windows.Forms.Label
    Friend WithEvents txtDistribuidor As System.Windows.Forms.TextBox
    Friend WithEvents picViatura As System.Windows.Forms.PictureBox
    Friend WithEvents lblViatura As System.Windows.Forms.Label
    Friend WithEvents txtViatura As System.Windows.Forms.TextBox
    Friend WithEvents picSel As System.Windows.Forms.PictureBox
    Friend WithEvents lblAplicacao As System.Windows.Forms.Label
    Friend WithEvents txtLeitura As System.Windows.Forms.TextBox
    Friend WithEvents lblLeitura As System.Windows.Forms.Label
    Friend WithEvents picInfo As System.Windows.Forms.PictureBox
    Friend WithEvents tabEncomendas As System.Windows.Forms.TabPage
    Friend WithEvents lblLinhasEncomendas As System.Windows.Forms.Label
    Friend WithEvents GrelhaLinhasEncomendas As System.Windows.Forms.DataGrid
    Friend WithEvents tabCarga As System.Windows.Forms.TabControl
    Friend WithEvents GrelhaEncomendas As System.Windows.Forms.DataGrid
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtHora As System.Windows.Forms.TextBox
    Friend WithEvents lblDataHora As System.Windows.Forms.Label
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents calData As System.Windows.Forms.MonthCalendar
    Friend WithEvents picData As System.Windows.Forms.PictureBox

End Class
