''' <summary>
''' The menu that the start opens: each button opens its screen and waits for it to close.
''' </summary>
Public Class frmMenu

    ''' <summary>
    ''' Each screen runs modally, so the menu waits and only one screen is open at a time. A form
    ''' closed from ShowDialog is hidden, not disposed, so Dispose frees it here.
    ''' </summary>
    Private Sub AbreEcra(ByVal oEcra As Form)
        oEcra.ShowDialog()
        oEcra.Dispose()
    End Sub

    Private Sub btnProdutos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdutos.Click
        ' A new form on every click, so each visit starts with its fields empty.
        AbreEcra(New frmProdutos)
    End Sub

    Private Sub btnTransferencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransferencia.Click
        AbreEcra(New frmTransferencia)
    End Sub

    Private Sub btnCargaCriar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCargaCriar.Click
        AbreEcra(New frmCargaCriar)
    End Sub

    Private Sub btnCargaRecolher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCargaRecolher.Click
        AbreEcra(New frmCargaRecolher)
    End Sub

    Private Sub btnPalete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPalete.Click
        AbreEcra(New frmPalete)
    End Sub

End Class
