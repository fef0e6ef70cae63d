<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProdutos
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
    Friend WithEvents GrelhaProdutos As System.Windows.Forms.DataGrid
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents picInfo As System.Windows.Forms.PictureBox
    Friend WithEvents txtLeitura As System.Windows.Forms.TextBox
    Friend WithEvents lblLeitura As System.Windows.Forms.Label
    Friend WithEvents lblMensagem As System.Windows.Forms.Label
    Friend WithEvents picSel As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProdutos))
        Me.GrelhaProdutos = New System.Windows.Forms.DataGrid
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.picInfo = New System.Windows.Forms.PictureBox
        Me.txtLeitura = New System.Windows.Forms.TextBox
        Me.lblLeitura = New System.Windows.Forms.Label
        Me.lblMensagem = New System.Windows.Forms.Label
        Me.picSel = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'GrelhaProdutos
        '
        Me.GrelhaProdutos.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GrelhaProdutos.Location = New System.Drawing.Point(3, 29)
        Me.GrelhaProdutos.Name = "GrelhaProdutos"
        Me.GrelhaProdutos.Size = New System.Drawing.Size(233, 222)
        Me.GrelhaProdutos.TabIndex = 84
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.ForeColor = System.Drawing.Color.Navy
        Me.lblTitulo.Location = New System.Drawing.Point(31, 5)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(149, 21)
        Me.lblTitulo.Text = "Pesquisa de Produtos"
        '
        'picInfo
        '
        Me.picInfo.Image = CType(resources.GetObject("picInfo.Image"), System.Drawing.Image)
        Me.picInfo.Location = New System.Drawing.Point(3, 3)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(22, 18)
        Me.picInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'txtLeitura
        '
        Me.txtLeitura.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtLeitura.Location = New System.Drawing.Point(80, 256)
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
        Me.lblLeitura.Location = New System.Drawing.Point(5, 259)
        Me.lblLeitura.Name = "lblLeitura"
        Me.lblLeitura.Size = New System.Drawing.Size(76, 16)
        Me.lblLeitura.Text = "Produto"
        Me.lblLeitura.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMensagem
        '
        Me.lblMensagem.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblMensagem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblMensagem.ForeColor = System.Drawing.Color.Yellow
        Me.lblMensagem.Location = New System.Drawing.Point(3, 279)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(233, 38)
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picSel
        '
        Me.picSel.Image = CType(resources.GetObject("picSel.Image"), System.Drawing.Image)
        Me.picSel.Location = New System.Drawing.Point(206, 257)
        Me.picSel.Name = "picSel"
        Me.picSel.Size = New System.Drawing.Size(19, 18)
        Me.picSel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'frmProdutos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(638, 455)
        Me.Controls.Add(Me.picSel)
        Me.Controls.Add(Me.txtLeitura)
        Me.Controls.Add(Me.lblLeitura)
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.picInfo)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.GrelhaProdutos)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.KeyPreview = True
        Me.Name = "frmProdutos"
        Me.Text = "Produtos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

End Class
