''' <summary>
''' The selection list that every screen opens for its current step: it shows dtSeleccao, and a row
''' picked with Enter or a click leaves its code (first column) in strRetorna. Escape, or closing
''' without a pick, leaves strRetorna empty.
''' </summary>
Public Class frmSel

    Public dtSeleccao As DataTable

    Private Sub frmSel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strRetorna = ""
        GrelhaSeleccao.DataSource = dtSeleccao
    End Sub

    ''' <summary>
    ''' Picks the row shown at iLinha: its first cell goes to strRetorna and the list closes.
    ''' </summary>
    Public Sub SEL_Escolhe(ByVal iLinha As Integer)
        If iLinha >= 0 And iLinha < dtSeleccao.DefaultView.Count Then
            strRetorna = Trim(GrelhaSeleccao(iLinha, 0) & "")
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Enter and Escape are taken here, before the grid uses Enter to move to the next row.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SEL_Escolhe(GrelhaSeleccao.CurrentRowIndex)
            Return True
        ElseIf keyData = Keys.Escape Then
            Close()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub GrelhaSeleccao_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrelhaSeleccao.MouseUp
        Dim oPosicao As DataGrid.HitTestInfo = GrelhaSeleccao.HitTest(e.X, e.Y)
        If oPosicao.Type = DataGrid.HitTestType.Cell Or oPosicao.Type = DataGrid.HitTestType.RowHeader Then
            SEL_Escolhe(oPosicao.Row)
        End If
    End Sub

End Class
