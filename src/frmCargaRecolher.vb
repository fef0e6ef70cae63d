''' <summary>
''' Handles input for a load-collection screen and passes the real work to module-level CAR_REC_
''' procedures. Each of those procedures receives the form itself, so the public fields declared
''' here act as shared state between the form and those procedures. On its first load, the form asks
''' the web service for loads in progress, then resets the fields and focuses the reading box.
''' Function keys and Enter drive selection, going back and validation, and taps on the icons show
''' stored descriptions. The product grid, the refresh buttons and the test-invoice button also pass
''' the form to their matching procedure.
''' </summary>
Public Class frmCargaRecolher

    Public intAccao As Integer = 1 '1 -> Inserção 2->Alteração
    Public strEstadoCarga As String = ""

    ''' <summary>
    ''' The icon click handlers below only read these descriptions and show them under the code in
    ''' the matching text box.
    ''' </summary>
    Public strDescViatura As String
    Public strDescDistribuidor As String
    Public strDescArmazem As String
    Public blnValidaLocal As Boolean = True
    Public strDescLocal As String

    Public iPesoLiquidoEscorrido As Integer
    Public dblPercentagemAgua As Double

    'descritivos
    Public strDescProduto1 As String
    Public strDescProduto2 As String
    Public strDescProduto3 As String
    Public strDescCaixaM As String

    Public blnTemCaixasM As Boolean = False
    Public blnTemVariasCaixasM As Boolean = False

    Public blnTemLote As Boolean = True

    Public dblQtdCaixaM As Double = 0
    Public strUnidStk As String = ""
    Public strCodBarras As String = ""
    Public intPesoVariavel As Integer = 0

    ''' <summary>
    ''' Checked and cleared in Load, so the in-progress query runs at most once per form instance.
    ''' Setting it to False before the form loads skips that query entirely.
    ''' </summary>
    Public boMostraCargasEmCurso As Boolean = True

    Public strIdTransaccao As String = ""

    ''' <summary>
    ''' Routes function keys to the CAR_REC_ procedures. F1 and F3 pass True for all three flags,
    ''' while F2 and F4 pass False. The key code is passed too, so the procedure can tell the two
    ''' keys of each pair apart. Any exception restores the cursor and is shown as a critical
    ''' message instead of propagating.
    ''' </summary>
    Public Sub frmCargaRecolher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Cursor.Current = Cursors.WaitCursor
            Select Case e.KeyCode
                '------------------------------------------------------------------------------------------------------
                'Mostrar indicadores de selecção
                '------------------------------------------------------------------------------------------------------
                Case Keys.F1, Keys.F3
                    Call CAR_REC_MostraSeleccao(Me, True, True, True, e.KeyCode) 'mostrar todos os indicadores de info
                Case Keys.F2, Keys.F4
                    Call CAR_REC_MostraSeleccao(Me, False, False, False, e.KeyCode) 'mostrar apenas alguns indicadores de info
                Case Keys.F5
                    Call CAR_REC_VoltarAtras(Me)
                Case Else
            End Select
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, gstrTitulo)
        End Try
    End Sub

    ''' <summary>
    ''' Keys.Enter converted to a Char is the carriage return, so an Enter key press, such as one
    ''' from a scanner, triggers validation of the current reading. Other characters only toggle the
    ''' cursor.
    ''' </summary>
    Public Sub frmCargaRecolher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Try
            Cursor.Current = Cursors.WaitCursor
            Select Case e.KeyChar
                Case Convert.ToChar(Keys.Enter)
                    Call CAR_REC_ValidaLeitura(Me)
            End Select
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, gstrTitulo)
        End Try
    End Sub

    Private Sub frmCarga_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim resultado As New wsLogisticaDortano.sttResultadoOperacao
        Dim strMensagem As String = ""

        resultado.Resultado = wsLogisticaDortano.ResultadoOperacao.Sucesso

        If boMostraCargasEmCurso = True Then
            ' Cleared before the service call, so even a failed or cancelled query is not repeated
            ' on a later Load.
            boMostraCargasEmCurso = False 'só apresenta uma vez

            ' strMensagem goes in empty and is checked afterwards. When the call succeeds, a
            ' non-empty value is shown as an information message and the screen continues.
            resultado = wsServicoLogisticaDortano.CAR_REC_PesquisaCargasEmCurso(gstrUtilizador, gstrPalavraChave, strMensagem, gstr_CAR_SerieCarga)
            If resultado.Resultado = wsLogisticaDortano.ResultadoOperacao.Sucesso Then
                ' devolve a lista de cargas em curso
                If strMensagem <> "" Then
                    MsgBox(strMensagem, MsgBoxStyle.Information, gstrTitulo)
                End If
            ElseIf resultado.Resultado = wsLogisticaDortano.ResultadoOperacao.Cancelado Then
                MsgBox(PreparaCancelado(resultado.Mensagem), MsgBoxStyle.Critical, gstrTitulo)
                ' Close does not leave this method, so the field reset, the colour change and the
                ' focus below still run after a cancelled or failed query.
                Me.Close()
            ElseIf resultado.Resultado = wsLogisticaDortano.ResultadoOperacao.Excepcao Then
                MsgBox(PreparaExcepcao(resultado.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)
                Me.Close()
            End If
        End If

        '   colocar campos ecrã a nivel inicial
        Call CAR_REC_LimpaCampos(Me)

        'muda a cor de fundo dos componentes do ecrã
        Call CAR_REC_MudaCorComponente(Me)

        'colocar o foco no campo leitura
        txtLeitura.Focus()
    End Sub

    ''' <summary>
    ''' Each icon handler follows the same pattern. When its text box is empty, nothing happens.
    ''' Otherwise it shows the code and its description, then returns focus to txtLeitura so the
    ''' next scan lands there.
    ''' </summary>
    Private Sub picArmazem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picArmazem.Click
        If txtArmazem.Text <> "" Then
            MsgBox(txtArmazem.Text & vbNewLine & strDescArmazem, MsgBoxStyle.Information, "Armazém")
            txtLeitura.Focus()
        End If
    End Sub

    Private Sub picLocal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picLocal.Click
        If txtLocal.Text <> "" Then
            MsgBox(txtLocal.Text & vbNewLine & strDescLocal, MsgBoxStyle.Information, "Local")
            txtLeitura.Focus()
        End If
    End Sub

    Private Sub picProduto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picProduto.Click
        If txtProduto.Text <> "" Then
            ' The three product description parts are joined with single spaces, so any empty part
            ' leaves an extra space.
            MsgBox(txtProduto.Text & vbNewLine & strDescProduto1 & " " & strDescProduto2 & " " & strDescProduto3, MsgBoxStyle.Information, "Produto")
            txtLeitura.Focus()
        End If
    End Sub

    Private Sub picCaixaM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCaixaM.Click
        If txtCaixaM.Text <> "" Then
            MsgBox(txtCaixaM.Text & vbNewLine & strDescCaixaM, MsgBoxStyle.Information, "Caixa Mestra")
            txtLeitura.Focus()
        End If
    End Sub

    Private Sub picInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picInfo.Click
        ' Builds the help text from the shortcut constants, so changing a constant updates this
        ' list as well.
        MsgBox(CAR_REC_ATALHO_VOLTAR & " - Voltar atrás" & vbNewLine & CAR_REC_ATALHO_LIMPAR & " - Limpar informação" & vbNewLine & CAR_REC_ATALHO_FINALIZAR & " - Finalizar carga" & vbNewLine & CAR_REC_ATALHO_REABRIR & " - Reabrir carga" & vbNewLine & CAR_REC_ATALHO_SAIR & " - Sair", MsgBoxStyle.Information, gstrTitulo)
    End Sub

    Private Sub picSel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSel.Click
        ' Reuses the form's key handler as if F1 were pressed, so the tap shows all indicators and
        ' gets the same error handling.
        Call frmCargaRecolher_KeyDown(Nothing, New KeyEventArgs(Keys.F1))
    End Sub

    Private Sub picViatura_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picViatura.Click
        If txtViatura.Text <> "" Then
            MsgBox(txtViatura.Text & vbNewLine & strDescViatura, MsgBoxStyle.Information, "Viatura")
            txtLeitura.Focus()
        End If
    End Sub

    Private Sub picDistribuidor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picDistribuidor.Click
        If txtDistribuidor.Text <> "" Then
            MsgBox(txtDistribuidor.Text & vbNewLine & strDescDistribuidor, MsgBoxStyle.Information, "Distribuidor")
            txtLeitura.Focus()
        End If
    End Sub

    Private Sub tabCarga_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabCarga.SelectedIndexChanged
        ' Index 0 focuses the reading box and index 1 focuses the product grid. Any other index
        ' leaves the focus where it is.
        If tabCarga.SelectedIndex = 0 Then
            txtLeitura.Focus()
        ElseIf tabCarga.SelectedIndex = 1 Then
            GrelhaProdutos.Focus()
        End If
    End Sub

    Private Sub GrelhaProdutos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrelhaProdutos.Click
        Dim dtProdutos As System.Data.DataTable = New System.Data.DataTable

        Cursor.Current = Cursors.WaitCursor

        ' With no DataSource nothing is selected. If the source is not a DataTable, CType throws,
        ' and this handler has no Try to catch it.
        If Not GrelhaProdutos.DataSource Is Nothing Then
            dtProdutos = CType(GrelhaProdutos.DataSource, System.Data.DataTable)

            ' Only the first selected row in table order is passed on. If no row is selected, no
            ' procedure is called.
            For intLinha As Integer = 0 To dtProdutos.Rows.Count - 1
                If GrelhaProdutos.IsSelected(intLinha) = True Then
                    Call CAR_REC_SeleccionadoGrelhaProdutos(Me, intLinha)
                    Exit For
                End If
            Next
        End If

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub GrelhaProdutos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrelhaProdutos.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter uses the grid's current cell, not the selection, so the row passed is the one
            ' holding the cursor.
            Dim myCell As DataGridCell = GrelhaProdutos.CurrentCell
            Call CAR_REC_SeleccionadoGrelhaProdutos(Me, myCell.RowNumber)
        ElseIf e.KeyCode = Keys.Escape Then
            ' Switching to tab 0 fires SelectedIndexChanged, which moves focus back to txtLeitura.
            tabCarga.SelectedIndex = 0
        End If
    End Sub

    Private Sub picPesquisaProduto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPesquisaProduto.Click
        Dim frmProdutos As New frmProdutos

        ' ShowDialog blocks until the search form closes. A form shown this way is not disposed
        ' automatically, hence the Dispose call that follows.
        frmProdutos.ShowDialog()
        frmProdutos.Dispose()
    End Sub

    Private Sub btnRefrescarResumo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefrescarResumo.Click
        ' Yellow marks the refresh in progress. DoEvents lets the new colour paint before
        ' CAR_REC_RefrescaCarga blocks the UI thread, and the colour then returns to the buttons'
        ' normal blue.
        btnRefrescarResumo.BackColor = Color.Yellow
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Call CAR_REC_RefrescaCarga(Me)
        Cursor.Current = Cursors.Default
        btnRefrescarResumo.BackColor = Color.FromArgb(189, 208, 248)
    End Sub

    ''' <summary>
    ''' Does the same as the summary button: all three refresh buttons reload the whole load through
    ''' the same procedure.
    ''' </summary>
    Private Sub btnRefrescarEncomendas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefrescarEncomendas.Click
        btnRefrescarEncomendas.BackColor = Color.Yellow
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Call CAR_REC_RefrescaCarga(Me)
        Cursor.Current = Cursors.Default
        btnRefrescarEncomendas.BackColor = Color.FromArgb(189, 208, 248)
    End Sub

    Private Sub btnRefrescarCarga_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefrescarCarga.Click
        btnRefrescarCarga.BackColor = Color.Yellow
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Call CAR_REC_RefrescaCarga(Me)
        Cursor.Current = Cursors.Default
        btnRefrescarCarga.BackColor = Color.FromArgb(189, 208, 248)
    End Sub

    Private Sub btnImpressaoFaturaTeste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImpressaoFaturaTeste.Click
        ' Unlike the refresh buttons, this handler has no colour feedback and no error handling,
        ' so an exception from the print routine leaves the wait cursor set.
        Cursor.Current = Cursors.WaitCursor
        Call CAR_REC_ImpressaoFaturaTeste(Me)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub GrelhaProdutos_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrelhaProdutos.CurrentCellChanged

    End Sub
End Class
