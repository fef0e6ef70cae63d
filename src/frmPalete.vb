''' <summary>
''' A pallet-handling form that hands key presses and control clicks to PAL_ routines, passing
''' itself so they can use its public fields and controls. On load it may first ask the web service
''' for the pallets in progress. If that call is cancelled or fails, the form closes; otherwise it
''' clears its fields and resets the tabs. Picture-box clicks show the stored descriptions in
''' message boxes, and a grid click or Enter passes the chosen row index to
''' PAL_SeleccionadoGrelhaProdutos.
''' </summary>
Public Class frmPalete

    ''' <summary>
    ''' These public fields can be reached by the PAL_ routines that receive this form as an
    ''' argument, so they carry the state of the current reading between those calls.
    ''' </summary>
    Public intAccao As Integer = 1
    Public strEstadoPalete As String = ""
    Public strTipoProduto As String = ""
    Public iPesoLiquidoEscorrido As Integer
    Public dblPercentagemAgua As Double
    Public strDescProduto1 As String
    Public strDescProduto2 As String
    Public strDescProduto3 As String
    Public strDescProduto4 As String
    Public strDescProduto5 As String
    Public strDescCaixaM As String

    Public blnTemCaixasM As Boolean = False
    Public blnTemVariasCaixasM As Boolean = False
    Public blnTemLote As Boolean = True
    Public dblQtdCaixaM As Double = 0
    Public strUnidStk As String = ""
    Public strCodBarras As String = ""
    Public boMostraPaletesEmCurso As Boolean = True
    Public blnMesmoProduto As Boolean = False
    Public blnPosto As Boolean = False
    Public strImpValidade As String = "N"
    Public intPesoVariavel As Integer = 0

    ''' <summary>
    ''' F1 and F3 both call PAL_MostraSeleccao with True, True, and F2 and F4 call it with False,
    ''' False. F5 goes back a step and Enter validates the reading. Any exception from these
    ''' routines is shown as a critical message after the cursor is reset. The method is public and
    ''' is also called directly by picSel_Click.
    ''' </summary>
    Public Sub frmPalete_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        Try
            Cursor.Current = Cursors.WaitCursor

            Select Case (e.KeyCode)
                Case Keys.F3, Keys.F1
                    Call PAL_MostraSeleccao(Me, True, True)
                Case Keys.F4, Keys.F2
                    Call PAL_MostraSeleccao(Me, False, False)
                Case Keys.F5
                    Call PAL_VoltarAtras(Me)
                Case Keys.Enter
                    Call PAL_ValidaLeitura(Me)
            End Select

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, gstrTitulo)
        End Try

    End Sub

    Private Sub frmPalete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Resultado As New wsLogisticaDortano.sttResultadoOperacao
        Dim Erro As String = ""

        Cursor.Current = Cursors.WaitCursor

        ' Sucesso is preset so that, when the in-progress query is skipped, the reset block below
        ' still runs.
        Resultado.Resultado = wsLogisticaDortano.ResultadoOperacao.Sucesso

        If boMostraPaletesEmCurso Then
            ' The flag is cleared before the call, so a later load of this instance skips the
            ' query unless the flag is set to True again.
            boMostraPaletesEmCurso = False
            Resultado = wsServicoLogisticaDortano.PAL_PesquisaPaletesEmCurso( _
                gstrUtilizador, gstrPalavraChave, Erro)

            If Resultado.Resultado = wsLogisticaDortano.ResultadoOperacao.Sucesso Then
                ' A successful result can still carry a message in Erro, which is shown only as
                ' information.
                If Erro <> "" Then
                    MsgBox(Erro, MsgBoxStyle.Information, gstrTitulo)
                End If
            ElseIf Resultado.Resultado = wsLogisticaDortano.ResultadoOperacao.Cancelado Then
                MsgBox(PreparaCancelado(Resultado.Mensagem), MsgBoxStyle.Critical, gstrTitulo)
                ' The form closes during Load. Because Resultado is not Sucesso, the reset block
                ' below is skipped.
                Me.Close()
            ElseIf Resultado.Resultado = wsLogisticaDortano.ResultadoOperacao.Excepcao Then
                MsgBox(PreparaExcepcao(Resultado.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)
                Me.Close()
            End If
        End If

        If Resultado.Resultado = wsLogisticaDortano.ResultadoOperacao.Sucesso Then
            blnPosto = False
            lblTara.Visible = False
            txtTara.Visible = False
            PAL_LimpaCampos(Me)
            PAL_MudaCorComponente(Me)
            ' Moving to tab 1 and then to tab 0 makes SelectedIndexChanged fire for tab 0 even if
            ' it was already selected, so focus ends on txtLeitura.
            Me.tabPalete.SelectedIndex = 1
            Me.tabPalete.SelectedIndex = 0
            blnMesmoProduto = False
            Me.Text = String.Empty
        End If

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub picProduto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picProduto.Click
        If Me.txtProduto.Text <> "" Then

            ' Only descriptions 1 to 3 are joined here, separated by spaces, below the product
            ' code.
            MsgBox(Me.txtProduto.Text & vbCrLf & _
                    strDescProduto1 & " " & strDescProduto2 & " " & strDescProduto3, _
                    MsgBoxStyle.Information, "Produto")
            Me.txtLeitura.Focus()
        End If
    End Sub

    Private Sub picCaixaM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCaixaM.Click
        If Me.txtCaixaM.Text <> "" Then

            MsgBox(Me.txtCaixaM.Text & vbCrLf & strDescCaixaM, _
                    MsgBoxStyle.Information, "Caixa Mestra")
            Me.txtLeitura.Focus()
        End If
    End Sub

    Private Sub picInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picInfo.Click

        MsgBox(PAL_ATALHO_VOLTAR & " - Voltar atrás" & vbCrLf & _
                PAL_ATALHO_LIMPAR & " - Limpar informação" & vbCrLf & _
                PAL_ATALHO_FIM & " - Finalizar palete" & vbCrLf & _
                PAL_ATALHO_REABRIR & " - Reabrir palete" & vbCrLf & _
                PAL_ATALHO_SAIR & " - Sair do desmanchar", MsgBoxStyle.Information, gstrTitulo)

    End Sub

    Private Sub calData_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles calData.DateChanged
        ' The picked date becomes the reading text in dd-MM-yyyy form, with a two-digit day and
        ' month and a four-digit year, and is then validated by Enter like any scanned value.
        Me.txtLeitura.Text = Format(calData.SelectionStart, "dd-MM-yyyy")
    End Sub

    Private Sub picData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picData.Click
        calData.Visible = Not calData.Visible
    End Sub

    Private Sub picSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSel.Click
        ' A synthetic F1 press takes the same path as the F1 key, with the wait cursor and error
        ' message handling.
        frmPalete_KeyDown(Nothing, New System.Windows.Forms.KeyEventArgs(Keys.F1))
    End Sub

    Private Sub tabPalete_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabPalete.SelectedIndexChanged

        ' Each tab index moves focus to that tab's main control: 0 the reading box, 1 the products
        ' grid, 2 the summary grid.
        If tabPalete.SelectedIndex = 0 Then
            txtLeitura.Focus()
        ElseIf tabPalete.SelectedIndex = 1 Then
            GrelhaProdutos.Focus()
        ElseIf tabPalete.SelectedIndex = 2 Then
            GrelhaResumo.Focus()
        End If

    End Sub

    Private Sub GrelhaProdutos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrelhaProdutos.Click

        Dim dt As New DataTable
        Dim I As Integer

        Cursor.Current = Cursors.WaitCursor

        ' The data source is treated as a DataTable. Only the first selected row found is passed
        ' on.
        dt = GrelhaProdutos.DataSource

        For I = 0 To dt.Rows.Count - 1
            If GrelhaProdutos.IsSelected(I) Then
                Call PAL_SeleccionadoGrelhaProdutos(Me, I)
                Exit For
            End If
        Next

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub GrelhaProdutos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrelhaProdutos.KeyDown

        If (e.KeyCode = Keys.Enter) Then
            Dim dgCell As DataGridCell = GrelhaProdutos.CurrentCell
            ' Enter uses the row of the current cell, which need not be a selected row.
            Call PAL_SeleccionadoGrelhaProdutos(Me, dgCell.RowNumber)
        ElseIf (e.KeyCode = Keys.Escape) Then
            ' Returning to tab 0 triggers SelectedIndexChanged, which focuses the reading box.
            tabPalete.SelectedIndex = 0
        End If

    End Sub

    Private Sub picPesquisaProduto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPesquisaProduto.Click
        Dim frmProduto As New frmProdutos

        ' The product search runs modally, and the form is disposed once it closes.
        frmProduto.ShowDialog()
        frmProduto.Dispose()
    End Sub

    Private Sub txtLeitura_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLeitura.TextChanged

    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub
End Class
