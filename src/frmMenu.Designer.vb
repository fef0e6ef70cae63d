<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents btnProdutos As System.Windows.Forms.Button
    Friend WithEvents btnTransferencia As System.Windows.Forms.Button
    Friend WithEvents btnCargaCriar As System.Windows.Forms.Button
    Friend WithEvents btnCargaRecolher As System.Windows.Forms.Button
    Friend WithEvents btnPalete As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.btnProdutos = New System.Windows.Forms.Button
        Me.btnTransferencia = New System.Windows.Forms.Button
        Me.btnCargaCriar = New System.Windows.Forms.Button
        Me.btnCargaRecolher = New System.Windows.Forms.Button
        Me.btnPalete = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.ForeColor = System.Drawing.Color.Navy
        Me.lblTitulo.Location = New System.Drawing.Point(3, 5)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(233, 21)
        Me.lblTitulo.Text = "Menu"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnProdutos
        '
        Me.btnProdutos.Location = New System.Drawing.Point(20, 35)
        Me.btnProdutos.Name = "btnProdutos"
        Me.btnProdutos.Size = New System.Drawing.Size(200, 30)
        Me.btnProdutos.TabIndex = 0
        Me.btnProdutos.Text = "Pesquisa de Produtos"
        '
        'btnTransferencia
        '
        Me.btnTransferencia.Location = New System.Drawing.Point(20, 70)
        Me.btnTransferencia.Name = "btnTransferencia"
        Me.btnTransferencia.Size = New System.Drawing.Size(200, 30)
        Me.btnTransferencia.TabIndex = 1
        Me.btnTransferencia.Text = "Transferência de Stock"
        '
        'btnCargaCriar
        '
        Me.btnCargaCriar.Location = New System.Drawing.Point(20, 105)
        Me.btnCargaCriar.Name = "btnCargaCriar"
        Me.btnCargaCriar.Size = New System.Drawing.Size(200, 30)
        Me.btnCargaCriar.TabIndex = 2
        Me.btnCargaCriar.Text = "Criar Carga"
        '
        'btnCargaRecolher
        '
        Me.btnCargaRecolher.Location = New System.Drawing.Point(20, 140)
        Me.btnCargaRecolher.Name = "btnCargaRecolher"
        Me.btnCargaRecolher.Size = New System.Drawing.Size(200, 30)
        Me.btnCargaRecolher.TabIndex = 3
        Me.btnCargaRecolher.Text = "Recolher Carga"
        '
        'btnPalete
        '
        Me.btnPalete.Location = New System.Drawing.Point(20, 175)
        Me.btnPalete.Name = "btnPalete"
        Me.btnPalete.Size = New System.Drawing.Size(200, 30)
        Me.btnPalete.TabIndex = 4
        Me.btnPalete.Text = "Desmanchar Paletes"
        '
        'frmMenu
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.Controls.Add(Me.btnProdutos)
        Me.Controls.Add(Me.btnTransferencia)
        Me.Controls.Add(Me.btnCargaCriar)
        Me.Controls.Add(Me.btnCargaRecolher)
        Me.Controls.Add(Me.btnPalete)
        Me.Controls.Add(Me.lblTitulo)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Name = "frmMenu"
        Me.Text = "Logística PDA"
        Me.ResumeLayout(False)

    End Sub

End Class
