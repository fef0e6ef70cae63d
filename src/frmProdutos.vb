''' <summary>
''' Product form that passes its work to the PRO_ routines, handing each one this form. On load it
''' clears the fields and then runs PRO_TrataFuncao with PRO_ACCAO_PRODUTO. F1 or F3 calls
''' PRO_MostraSeleccao, Enter calls PRO_ValidaLeitura, and clicking picSel reuses the F1 path.
''' </summary>
Public Class frmProdutos

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public intAccao As Integer = 1
    Public strDescProduto1 As String = ""
    Public strDescProduto2 As String = ""
    Public strDescProduto3 As String = ""

    Sub frmProdutos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' The wait cursor is reset both after the Select and in the Catch, so an error from a
            ' PRO_ routine does not leave it showing.
            Cursor.Current = Cursors.WaitCursor
            Select Case e.KeyCode
                Case Keys.F3, Keys.F1
                    PRO_MostraSeleccao(Me)
                Case Keys.Enter
                    PRO_ValidaLeitura(Me)
            End Select
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, mdComumUI.gstrTitulo)
        End Try
    End Sub

    Private Sub frmProdutos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PRO_LimpaCampos(Me)
        PRO_TrataFuncao(PRO_ACCAO_PRODUTO, Me)
    End Sub

    Private Sub picInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picInfo.Click
        MsgBox(PRO_ATALHO_LIMPAR & " - Limpar informação" & vbCrLf & _
               PRO_ATALHO_SAIR & " - Sair da pesquisa", _
               MsgBoxStyle.Information, mdComumUI.gstrTitulo)
    End Sub

    Private Sub picSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSel.Click
        ' Sends a made-up F1 key event with Nothing as the sender, which the key handler never
        ' reads, so the click gets the same dispatch and error handling.
        frmProdutos_KeyDown(Nothing, New System.Windows.Forms.KeyEventArgs(Keys.F1))
    End Sub
End Class
