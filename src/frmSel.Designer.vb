<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSel
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents GrelhaSeleccao As System.Windows.Forms.DataGrid
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GrelhaSeleccao = New System.Windows.Forms.DataGrid
        Me.SuspendLayout()
        '
        'GrelhaSeleccao
        '
        Me.GrelhaSeleccao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrelhaSeleccao.Name = "GrelhaSeleccao"
        Me.GrelhaSeleccao.TabIndex = 0
        '
        'frmSel
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.Controls.Add(Me.GrelhaSeleccao)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Name = "frmSel"
        Me.Text = "Selecção"
        Me.ResumeLayout(False)

    End Sub

End Class
