''' <summary>
''' A handheld-style Windows Forms screen for transferring stock from an origin warehouse and
''' location to a destination. It passes itself to the TRA_ routines that do the actual work: Enter
''' sends a scanned reading to TRA_ValidaLeitura, F1 to F4 open a selection with or without a label,
''' and F5 steps back. The public fields are readable by any code holding the form, such as those
''' routines. Within this class only the description strings and blnMesmoProduto and blnPosto are
''' used. Load must run first, because it clears the fields, sets the colours and starts the
''' no-label mode before focus goes to txtLeitura, where all scans are read.
''' </summary>
Public Class frmTransferencia
#Region " DECLARAÇÃO DE VARIÁVEIS GLOBAIS"

    Public intAccao As Integer = 1
    Public strDescArmOrigem As String
    ''' <summary>
    ''' Starts False, and so does blnValidaLocalDestino. blnTemLote below is the only flag that
    ''' starts True.
    ''' </summary>
    Public blnValidaLocalOrigem As Boolean = False
    Public strDescLocalOrigem As String
    Public strDescArmDestino As String
    Public strDescLocalDestino As String
    Public blnValidaLocalDestino As Boolean = False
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
    Public iTipoLote As Integer
    ''' <summary>
    ''' Holds a one-letter code with "N" as its default, not a Boolean.
    ''' </summary>
    Public strImpValidade As String = "N"
    Public intPesoVariavel As Integer = 0
    Public strModo As String = ""
    Public dtmDataProducao As Date
    Public dtmDataValidade As Date
    Public strTipoProduto As String
    Public iPesoLiquidoEscorrido As Integer
    Public dblPercentagemAgua As Double
    Public blnMesmoProduto As Boolean = False
    Public strApresentacao As String
    Public blnPosto As Boolean = False


#End Region
#Region " PROCESSA AS SELECÇÕES DO MENU"


    ''' <summary>
    ''' Public because picSel_Click calls it directly with a Nothing sender, so nothing here may
    ''' rely on sender. F1 and F3 pass True and F2 and F4 pass False as the second argument, and all
    ''' of them pass 0 as the third. Any other key only toggles the wait cursor.
    ''' </summary>
    Public Sub frmTransferencia_KeyDown(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim Err As Exception

        Try
            Cursor.Current = Cursors.WaitCursor

            Select Case e.KeyCode
                Case Keys.F1, Keys.F3
                    ' Sem etiqueta
                    TRA_MostraSeleccao(Me, True, 0)

                Case Keys.F2, Keys.F4
                    ' Com Etiqueta
                    TRA_MostraSeleccao(Me, False, 0)

                Case Keys.F5
                    ' Voltar atrás
                    TRA_VoltarAtras(Me)
            End Select

            Cursor.Current = Cursors.Default

        Catch Err
            ' Restores the cursor on the error path as well. Without it, an exception from a TRA_
            ' routine would leave the wait cursor showing after the message box.
            Cursor.Current = Cursors.Default
            MsgBox(Err.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, gstrTitulo)
        End Try
    End Sub

#End Region
#Region " PROCEDIMENTOS GLOBAIS DO FORMULÁRIO"

    Private Sub frmTransferencia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        Dim Err As Exception

        Try
            Cursor.Current = Cursors.WaitCursor

            Select Case e.KeyChar
                ' Keys.Enter converts to the carriage-return character, which is what a keyboard
                ' or scanner Enter produces in KeyPress.
                Case Convert.ToChar(Keys.Enter)
                    ' Enter-Confirmar

                    'chamar a função TRA_ValidaLeitura()
                    TRA_ValidaLeitura(Me)
                    ' Runs only if the validation returned without throwing. Marking the key as
                    ' handled stops the form's controls from also processing the Enter character.
                    e.Handled = True
            End Select

            Cursor.Current = Cursors.Default

        Catch Err
            Cursor.Current = Cursors.Default
            MsgBox(Err.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, gstrTitulo)
        End Try

    End Sub

    Private Sub frmTransferencia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Reset before the fields are cleared, so a reopened form does not keep the previous
        ' posting state.
        blnPosto = False

        'Inicializar os campos
        TRA_LimpaCampos(Me)

        TRA_MudaCorComponente(Me)

        'Iniciar em modo sem etiqueta
        TRA_TrataFuncao(TRA_ATALHO_SEMETIQUETA, True, Me)

        blnMesmoProduto = False
        ' Hidden to match blnMesmoProduto being False, so the label and the flag start in
        ' agreement.
        lblMesmoProduto.Visible = False

        txtLeitura.Focus()

    End Sub

    Private Sub picArmOrigem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picArmOrigem.Click
        'Mostrar a descrição do armazem de Origem
        If txtArmOrigem.Text <> "" Then
            ' The icon shows the code with its stored description underneath, but only when a code
            ' is present. Focus then returns to txtLeitura so the next scan goes to the reading
            ' field. The other icon handlers below follow the same pattern.
            MsgBox(txtArmOrigem.Text & vbCrLf & strDescArmOrigem, vbInformation, "Arm. Origem")
            txtLeitura.Focus()
        End If
    End Sub

    Private Sub picLocalOrigem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLocalOrigem.Click
        'Mostrar a descrição do Local de Origem
        If txtLocalOrigem.Text <> "" Then
            MsgBox(txtLocalOrigem.Text & vbCrLf & strDescLocalOrigem, vbInformation, "Local Origem")
            txtLeitura.Focus()
        End If
    End Sub

    Private Sub picArmDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picArmDestino.Click
        'Mostrar a descrição do armazem destino

        If txtArmDestino.Text <> "" Then
            MsgBox(txtArmDestino.Text & vbCrLf & strDescArmDestino, vbInformation, "Arm. Destino")
            txtLeitura.Focus()
        End If
    End Sub

    Private Sub picLocalDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLocalDestino.Click
        'Mostrar a descrição do Local Destino
        If txtLocalDestino.Text <> "" Then
            MsgBox(txtLocalDestino.Text & vbCrLf & strDescLocalDestino, vbInformation, "Local Destino")
            txtLeitura.Focus()
        End If
    End Sub

    Private Sub picProduto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picProduto.Click
        If txtProduto.Text <> "" Then
            ' Only the first three description parts are shown, joined by spaces. strDescProduto4
            ' and strDescProduto5 are not part of this message.
            MsgBox(txtProduto.Text & vbCrLf & strDescProduto1 & " " & strDescProduto2 & " " & strDescProduto3, vbInformation, "Produto")
            txtLeitura.Focus()
        End If

    End Sub

    Private Sub picCaixaM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCaixaM.Click
        'Mostrar a descrição da caixa Mestra
        If txtCaixaM.Text <> "" Then
            MsgBox(txtCaixaM.Text & vbCrLf & strDescCaixaM, vbInformation, "Caixa Mestra")
            txtLeitura.Focus()
        End If
    End Sub

    Private Sub picInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picInfo.Click
        'Caixa de texto com os atalhos
        MsgBox(TRA_ATALHO_VOLTAR & " - Voltar atrás" + vbCrLf + _
                TRA_ATALHO_LIMPAR & " - Limpar informação" + vbCrLf + _
                TRA_ATALHO_COMETIQUETA & " - Com etiqueta" + vbCrLf + _
                TRA_ATALHO_SEMETIQUETA & " - Sem etiqueta" + vbCrLf + _
                TRA_ATALHO_MESMOPRODUTO & " - Mesmo produto" + vbCrLf + _
                TRA_ATALHO_SAIR & " - Sair da transferência", vbInformation, gstrTitulo)
    End Sub

    Private Sub picSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSel.Click
        ' Reuses the F1 path, so this icon opens the same no-label selection as pressing F1.
        frmTransferencia_KeyDown(Nothing, New System.Windows.Forms.KeyEventArgs(Keys.F1))
    End Sub

    Private Sub picPesquisaProduto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPesquisaProduto.Click
        'mostrar o grid de produtos
        Dim oFrmProdutos As New frmProdutos
        oFrmProdutos.ShowDialog()
        ' The search form is modal, so disposal happens only after it closes. No result is read
        ' from it here.
        oFrmProdutos.Dispose()
    End Sub

    Private Sub GrelhaProdutos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrelhaProdutos.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Executar o ENTER
            ' Enter selects the row of the current cell, whatever column it is in.
            TRA_SeleccionadoGrelhaProdutos(Me, GrelhaProdutos.CurrentCell.RowNumber)
        ElseIf e.KeyCode = Keys.Escape Then
            ' Going back to tab 0 fires SelectedIndexChanged, which moves focus to txtLeitura. It
            ' does so only when the index actually changes.
            tabTransferencia.SelectedIndex = 0
        End If

    End Sub

    Private Sub GrelhaProdutos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrelhaProdutos.Click

        Dim Dt As New DataTable
        Dim i As Integer

        Cursor.Current = Cursors.WaitCursor

        ' Obtém o DataTable da grelha
        Dt = GrelhaProdutos.DataSource

        ' Stops at the first selected row, so with several rows selected only the lowest index is
        ' used. If no row is selected, nothing is chosen.
        For i = 0 To (Dt.Rows.Count - 1)
            If GrelhaProdutos.IsSelected(i) = True Then
                TRA_SeleccionadoGrelhaProdutos(Me, i)
                Exit For
            End If
        Next

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub tabTransferencia_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabTransferencia.SelectedIndexChanged
        ' Each tab gets the control that should receive keys: the reading field, the product grid
        ' or the summary grid. Any other index leaves focus where it is.
        If tabTransferencia.SelectedIndex = 0 Then
            txtLeitura.Focus()
        ElseIf tabTransferencia.SelectedIndex = 1 Then
            GrelhaProdutos.Focus()
        ElseIf tabTransferencia.SelectedIndex = 2 Then
            grelhaResumo.Focus()
        End If

    End Sub

    Private Sub txtLeitura_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLeitura.TextChanged

    End Sub

    Private Sub tabTransf_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabTransf.Click

    End Sub

    Private Sub txtLote_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLote.TextChanged

    End Sub

    Private Sub txtProduto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProduto.TextChanged

    End Sub

    Private Sub Label14_ParentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.ParentChanged

    End Sub

    Private Sub grdDetalhe_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub grdDetalhe_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub GrelhaProdutos_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrelhaProdutos.CurrentCellChanged

    End Sub
#End Region
End Class
