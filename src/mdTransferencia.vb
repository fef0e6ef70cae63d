' Runs a step-by-step stock transfer screen on the handheld. Each value scanned or typed into
' txtLeitura is checked against the logistics web service, according to the form's current step
' (intAccao). A valid value is copied into its field and the screen moves on to the next step.
' TRA_ValidaLeitura dispatches by step. TRA_TrataFuncao moves to a step or applies a one-letter
' shortcut, and TRA_MudaCorComponente highlights the active field. TRA_RegistarTransferencia posts
' the line, and TRA_ActualizaDadosDaTransferencia then reloads and restyles both grids. All state
' lives on the frmTransferencia passed to every routine, except strQtd and strVolumes, which hold
' label-read values until a line is registered. The forward order is transfer, source warehouse,
' optional source location, destination warehouse, optional destination location, product, lot,
' volumes, box M and quantity; TRA_VoltarAtras walks it backwards.
Imports BradaRo.Dortano.Logistica.PDA.UI.wsLogisticaDortano


Module mdTransferencia

    'Passos do ecrã (intAccao); o serviço recebe-os como iAtalho em TRA_ObtemDadosSeleccao
    Public Const TRA_ACCAO_TRANSFERENCIA As Integer = 1
    Public Const TRA_ACCAO_ARMORIGEM As Integer = 2
    Public Const TRA_ACCAO_LOCALORIGEM As Integer = 3
    Public Const TRA_ACCAO_ARMDESTINO As Integer = 4
    Public Const TRA_ACCAO_LOCALDESTINO As Integer = 5
    Public Const TRA_ACCAO_PRODUTO As Integer = 6
    Public Const TRA_ACCAO_LOTE As Integer = 7
    Public Const TRA_ACCAO_VOLUMES As Integer = 8
    Public Const TRA_ACCAO_CAIXAM As Integer = 9
    Public Const TRA_ACCAO_QTD As Integer = 10

    'Atalhos de uma letra
    Public Const TRA_ATALHO_VOLTAR As String = "V"
    Public Const TRA_ATALHO_LIMPAR As String = "L"
    Public Const TRA_ATALHO_COMETIQUETA As String = "C"
    Public Const TRA_ATALHO_SEMETIQUETA As String = "E"
    Public Const TRA_ATALHO_MESMOPRODUTO As String = "M"
    Public Const TRA_ATALHO_SAIR As String = "S"

    ''' <summary>
    ''' Quantity taken from a scanned product label. It lives at module level, so it survives
    ''' between readings: a later label read without a quantity reuses the value left here. Only
    ''' TRA_RegistarTransferencia empties it.
    ''' </summary>
    Dim strQtd As String = ""
    ''' <summary>
    ''' Volumes taken from a scanned product label, kept across readings in the same way as strQtd
    ''' and emptied only when a line is registered.
    ''' </summary>
    Dim strVolumes As String = ""

    ''' <summary>
    ''' Handles one confirmed reading. It uppercases and trims the text, treats a lone letter as a
    ''' shortcut, and otherwise validates the text for the current step. On success it stores the
    ''' value, moves the form to the next step through TRA_TrataFuncao and shows a status line. The
    ''' chain from product to quantity can end in TRA_RegistarTransferencia within a single call.
    ''' TRA_MostraSeleccao also calls this routine after a choice is made in the selection list.
    ''' </summary>
    Public Sub TRA_ValidaLeitura(ByVal oTransferencia As frmTransferencia)

        Dim blnRetorno As Boolean
        Dim oResultadoOperacao As New sttResultadoOperacao
        Dim dsProdutosTransferencia As New DataSet
        Dim dsResumoTransferencia As New DataSet
        Dim strQtdEtiqueta As String = ""
        Dim strVolumesEtiqueta As String = ""
        Dim dsLotes As DataSet
        Dim strValidadeAImprimir As String

        strValidadeAImprimir = ""
        dsLotes = New DataSet

        'pedir confirmação do produto
        oTransferencia.txtLeitura.Text = UCase(Trim(oTransferencia.txtLeitura.Text))
        ' The block runs when something was read, or at the lot step for a product that has no
        ' lots. In the second case an empty Enter still reaches the lot case below, which just
        ' empties the lot. An empty reading at any other step falls through to the Else at the
        ' end.
        If oTransferencia.txtLeitura.Text <> "" Or (oTransferencia.intAccao = TRA_ACCAO_LOTE And oTransferencia.blnTemLote = False) Then
            ' One non-digit character is read as a shortcut, while a single digit such as "3"
            ' passes on as a volume or quantity. Letters outside the list, "V" included, are
            ' simply erased. In every case no step logic runs.
            If Len(oTransferencia.txtLeitura.Text) = 1 And Not IsNumeric(oTransferencia.txtLeitura.Text) Then
                If oTransferencia.txtLeitura.Text = TRA_ATALHO_SAIR Or oTransferencia.txtLeitura.Text = TRA_ATALHO_LIMPAR Or oTransferencia.txtLeitura.Text = TRA_ATALHO_COMETIQUETA Or oTransferencia.txtLeitura.Text = TRA_ATALHO_SEMETIQUETA Or oTransferencia.txtLeitura.Text = TRA_ATALHO_MESMOPRODUTO Then
                    ' The letter itself is passed, so TRA_TrataFuncao compares it against the
                    ' shortcut constants.
                    TRA_TrataFuncao(oTransferencia.txtLeitura.Text, True, oTransferencia)
                Else
                    oTransferencia.txtLeitura.Text = ""
                End If
                oTransferencia.txtLeitura.SelectAll()
                Cursor.Current = Cursors.Default
                Exit Sub
            End If

            ' Each step case follows the same pattern: call the service, copy the reading into the
            ' step's field on success, and move on. The other results are handled at the end of
            ' each case.
            Select Case oTransferencia.intAccao
                Case TRA_ACCAO_TRANSFERENCIA
                    ' The reading is taken as a transfer number within the configured series
                    ' (gstr_TRA_SerieTransferencia). The call fills two datasets: the lines
                    ' already in the transfer and a per-product summary.
                    oResultadoOperacao = wsServicoLogisticaDortano.TRA_ValidaTransferencia(gstrUtilizador, gstrPalavraChave, gstr_TRA_SerieTransferencia, oTransferencia.txtLeitura.Text, dsProdutosTransferencia, dsResumoTransferencia)
                    If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then
                        oTransferencia.txtTransferencia.Text = oTransferencia.txtLeitura.Text
                        ' Only the first table of each dataset is bound.
                        oTransferencia.GrelhaProdutos.DataSource = dsProdutosTransferencia.Tables(0)
                        oTransferencia.grelhaResumo.DataSource = dsResumoTransferencia.Tables(0)

                        ' Styling must come after the DataSource is set, because
                        ' TRA_GrelhaProdutosAplicaEstilo takes each style's MappingName from the
                        ' bound table's TableName.
                        TRA_GrelhaProdutosAplicaEstilo(oTransferencia)

                        ' A step number is passed where a string is expected. It reaches
                        ' TRA_TrataFuncao as text and is compared there against the step
                        ' constants.
                        TRA_TrataFuncao(TRA_ACCAO_ARMORIGEM, True, oTransferencia)

                        ' An empty message clears the status line without changing its colour.
                        TRA_MostraMensagem("", enu_TIPOMSG.intSucesso, oTransferencia)

                    ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Cancelado Then

                        MsgBox(PreparaCancelado(oResultadoOperacao.Mensagem), MsgBoxStyle.Critical, gstrTitulo)

                    ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Excepcao Then

                        MsgBox(PreparaExcepcao(oResultadoOperacao.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)

                    End If

                Case TRA_ACCAO_ARMORIGEM

                    'validar armazem
                    oResultadoOperacao = wsServicoLogisticaDortano.ValidaArmazem(gstrUtilizador, gstrPalavraChave, oTransferencia.txtLeitura.Text, oTransferencia.strDescArmOrigem, oTransferencia.blnValidaLocalOrigem)
                    If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then
                        ' The field is stored before TRA_ValidaArmLocal runs, because that check
                        ' compares the stored origin and destination fields, not the reading.
                        oTransferencia.txtArmOrigem.Text = oTransferencia.txtLeitura.Text

                        'Verificar se temos de pedir local ou produto
                        oResultadoOperacao = TRA_ValidaArmLocal(oTransferencia)
                        ' When origin and destination match, TRA_ValidaArmLocal returns Cancelado
                        ' and has already shown its own error. This If simply skips moving on, and
                        ' the outer Cancelado branch does not run because the service call itself
                        ' succeeded.
                        If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then
                            ' A warehouse that uses locations asks for the source location next;
                            ' otherwise the destination warehouse is asked for directly.
                            If oTransferencia.blnValidaLocalOrigem Then
                                TRA_TrataFuncao(TRA_ACCAO_LOCALORIGEM, True, oTransferencia)
                            Else
                                TRA_TrataFuncao(TRA_ACCAO_ARMDESTINO, True, oTransferencia)
                            End If

                            ' The status line shows the code followed by the description returned
                            ' with the validation.
                            TRA_MostraMensagem(oTransferencia.txtArmOrigem.Text & " - " & oTransferencia.strDescArmOrigem, enu_TIPOMSG.intSucesso, oTransferencia)

                        End If

                    ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Cancelado Then

                        MsgBox(PreparaCancelado(oResultadoOperacao.Mensagem), MsgBoxStyle.Critical, gstrTitulo)

                    ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Excepcao Then

                        MsgBox(PreparaExcepcao(oResultadoOperacao.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)

                    End If

                Case TRA_ACCAO_LOCALORIGEM

                    ' The location is checked within the already accepted source warehouse, so the
                    ' location step always follows a valid source warehouse.
                    oResultadoOperacao = wsServicoLogisticaDortano.ValidaLocal(gstrUtilizador, gstrPalavraChave, oTransferencia.txtLeitura.Text, oTransferencia.txtArmOrigem.Text, oTransferencia.strDescLocalOrigem)
                    If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then
                        oTransferencia.txtLocalOrigem.Text = oTransferencia.txtLeitura.Text

                        'Verificar se temos de pedir produto
                        oResultadoOperacao = TRA_ValidaArmLocal(oTransferencia)
                        If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then

                            ' After a source location the next step is always the destination
                            ' warehouse.
                            TRA_TrataFuncao(TRA_ACCAO_ARMDESTINO, True, oTransferencia)
                            TRA_MostraMensagem(oTransferencia.txtLocalOrigem.Text & " - " & oTransferencia.strDescLocalOrigem, enu_TIPOMSG.intSucesso, oTransferencia)

                        End If

                    ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Cancelado Then

                        MsgBox(PreparaCancelado(oResultadoOperacao.Mensagem), MsgBoxStyle.Critical, gstrTitulo)

                    ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Excepcao Then

                        MsgBox(PreparaExcepcao(oResultadoOperacao.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)

                    End If

                Case TRA_ACCAO_ARMDESTINO

                    ' Same call as for the source, but it fills the destination description and
                    ' blnValidaLocalDestino.
                    oResultadoOperacao = wsServicoLogisticaDortano.ValidaArmazem(gstrUtilizador, gstrPalavraChave, oTransferencia.txtLeitura.Text, oTransferencia.strDescArmDestino, oTransferencia.blnValidaLocalDestino)
                    If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then
                        oTransferencia.txtArmDestino.Text = oTransferencia.txtLeitura.Text

                        'Verificar se temos de pedir local ou produto
                        oResultadoOperacao = TRA_ValidaArmLocal(oTransferencia)
                        If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then
                            ' A destination warehouse with locations leads to the destination
                            ' location step; otherwise the product is asked for next.
                            If oTransferencia.blnValidaLocalDestino Then
                                TRA_TrataFuncao(TRA_ACCAO_LOCALDESTINO, True, oTransferencia)
                            Else
                                TRA_TrataFuncao(TRA_ACCAO_PRODUTO, True, oTransferencia)
                            End If
                            TRA_MostraMensagem(oTransferencia.txtArmDestino.Text & " - " & oTransferencia.strDescArmDestino, enu_TIPOMSG.intSucesso, oTransferencia)

                        End If

                    ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Cancelado Then

                        MsgBox(PreparaCancelado(oResultadoOperacao.Mensagem), MsgBoxStyle.Critical, gstrTitulo)

                    ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Excepcao Then

                        MsgBox(PreparaExcepcao(oResultadoOperacao.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)

                    End If

                Case TRA_ACCAO_LOCALDESTINO
                    ' The destination location is validated within txtArmDestino. After it is
                    ' stored, the pair check below can reject it. For example, origin A1/L1 with
                    ' destination warehouse A1 and location L1 is refused.
                    oResultadoOperacao = wsServicoLogisticaDortano.ValidaLocal(gstrUtilizador, gstrPalavraChave, oTransferencia.txtLeitura.Text, oTransferencia.txtArmDestino.Text, oTransferencia.strDescLocalDestino)
                    If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then
                        oTransferencia.txtLocalDestino.Text = oTransferencia.txtLeitura.Text

                        'Verificar se temos de pedir produto
                        oResultadoOperacao = TRA_ValidaArmLocal(oTransferencia)
                        If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then
                            ' A destination location always leads to the product step with the
                            ' product fields cleared.
                            TRA_TrataFuncao(TRA_ACCAO_PRODUTO, True, oTransferencia)
                            TRA_MostraMensagem(oTransferencia.txtLocalDestino.Text & " - " & oTransferencia.strDescLocalDestino, enu_TIPOMSG.intSucesso, oTransferencia)

                        End If

                    ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Cancelado Then

                        MsgBox(PreparaCancelado(oResultadoOperacao.Mensagem), MsgBoxStyle.Critical, gstrTitulo)

                    ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Excepcao Then

                        MsgBox(PreparaExcepcao(oResultadoOperacao.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)

                    End If

                ' A product reading is either a barcode label, which is parsed and may complete
                ' the whole line at once, or a plain product code, which starts the
                ' lot/volumes/quantity steps.
                Case TRA_ACCAO_PRODUTO
                    'verificar se leu etiqueta
                    oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso

                    ' A reading counts as a label only if it starts with one of the known three-
                    ' or two-character prefixes (the constants) and has at least 13 characters.
                    ' Anything shorter is handled as a typed product code.
                    If (Mid(oTransferencia.txtLeitura.Text, 1, 3) = GS1_PREFIXO Or Mid(oTransferencia.txtLeitura.Text, 1, 3) = EAN13_PREFIXO Or Mid(oTransferencia.txtLeitura.Text, 1, 3) = EAN128_PREFIXO Or Mid(oTransferencia.txtLeitura.Text, 1, 2) = GS1_PREFIXO_PESOVARIAVEL Or Mid(oTransferencia.txtLeitura.Text, 1, 2) = GS1_PREFIXO_QTDVARIAVEL) And Len(oTransferencia.txtLeitura.Text) >= 13 Then
                        ' InterpretaEtiqueta splits the label. After it, txtProduto and txtLote
                        ' are read as the label's product and lot, and strQtdEtiqueta and
                        ' strVolumesEtiqueta as its quantity and volumes. An empty value means the
                        ' label did not carry it.
                        oResultadoOperacao = InterpretaEtiqueta(oTransferencia.txtLeitura.Text, oTransferencia.txtProduto.Text, oTransferencia.txtLote.Text, Nothing, Nothing, strQtdEtiqueta, strVolumesEtiqueta)
                        TRA_MostraMensagem("", enu_TIPOMSG.intSucesso, oTransferencia)

                        ' The label values are copied only when present, so a label without
                        ' quantity or volumes leaves the earlier module values in place.
                        If strQtdEtiqueta <> "" Then
                            'foi lida a quantidade na leitura da etiqueta
                            strQtd = strQtdEtiqueta
                        End If

                        If strVolumesEtiqueta <> "" Then
                            'foram lidos os volumes na leitura da etiqueta
                            strVolumes = strVolumesEtiqueta
                        End If

                        'leu etiqueta
                        'Validar codigo de produto 
                        If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then
                            ' A label with no product code stops the chain with FaltaDados. It
                            ' returns to the product step without clearing the fields, and the
                            ' reading is loaded with the empty product.
                            If oTransferencia.txtProduto.Text <> "" Then
                                ' The product is checked against the source warehouse. The call
                                ' loads the product data the later steps and label printing depend
                                ' on: stock unit, descriptions, box M flags, box M code and
                                ' quantity, barcode, lot flag and type, variable-weight flag and
                                ' presentation.
                                oResultadoOperacao = wsServicoLogisticaDortano.ValidaProdutoOrigemInterna(gstrUtilizador, gstrPalavraChave, oTransferencia.txtProduto.Text, oTransferencia.txtArmOrigem.Text, oTransferencia.strTipoProduto, oTransferencia.iPesoLiquidoEscorrido, oTransferencia.dblPercentagemAgua, 0, oTransferencia.strUnidStk, oTransferencia.strDescProduto1, oTransferencia.strDescProduto2, oTransferencia.strDescProduto3, oTransferencia.strDescProduto4, oTransferencia.strDescProduto5, oTransferencia.blnTemCaixasM, oTransferencia.blnTemVariasCaixasM, oTransferencia.txtCaixaM.Text, oTransferencia.strDescCaixaM, oTransferencia.dblQtdCaixaM, oTransferencia.strCodBarras, oTransferencia.blnTemLote, oTransferencia.iTipoLote, oTransferencia.intPesoVariavel, oTransferencia.strApresentacao)
                            Else
                                oResultadoOperacao.Resultado = ResultadoOperacao.FaltaDados
                                TRA_TrataFuncao(TRA_ACCAO_PRODUTO, False, oTransferencia)
                            End If
                        End If

                        'Validar lote
                        If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then
                            oTransferencia.lblQtd.Text = "Qtd."
                            ' For a KG product the label's quantity (a weight) is preferred and
                            ' its volumes are the fallback; for other units volumes come first.
                            ' Example: a label with quantity 12.5 and volumes 2 gives 12.5 for KG
                            ' and 2 otherwise.
                            If UCase(oTransferencia.strUnidStk) = "KG" Then
                                oTransferencia.lblQtd.Text = "Peso"
                                If strQtd <> "" Then
                                    oTransferencia.txtQtd.Text = strQtd
                                Else
                                    oTransferencia.txtQtd.Text = strVolumes
                                End If
                            Else
                                If strVolumes <> "" Then
                                    oTransferencia.txtQtd.Text = strVolumes
                                Else
                                    oTransferencia.txtQtd.Text = strQtd
                                End If
                            End If
                        End If

                        ' The lot is checked only for products that use lots. And evaluates both
                        ' operands, but both are plain reads.
                        If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso And oTransferencia.blnTemLote Then

                            If oTransferencia.txtLote.Text <> "" Then
                                ' The call returns the production and expiry dates and the expiry
                                ' print flag for the label's lot.
                                oResultadoOperacao = wsServicoLogisticaDortano.ValidaLote(gstrUtilizador, gstrPalavraChave, oTransferencia.txtProduto.Text, oTransferencia.txtLote.Text, oTransferencia.dtmDataProducao, oTransferencia.dtmDataValidade, strValidadeAImprimir)
                                If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then

                                    ' The default Date value means "no production date". The field
                                    ' is left blank instead of showing that date.
                                    If oTransferencia.dtmDataProducao = Date.MinValue Then
                                        oTransferencia.txtDataProducao.Text = ""
                                    Else
                                        oTransferencia.txtDataProducao.Text = Format(oTransferencia.dtmDataProducao, "dd-MM-yyyy")
                                    End If

                                    ' The expiry date is always formatted as day-month-year. The
                                    ' blank rule used for the production date does not apply to
                                    ' it.
                                    oTransferencia.txtDataValidade.Text = Format(oTransferencia.dtmDataValidade, "dd-MM-yyyy")
                                    ' Only "N" unticks the expiry-print box. Any other value,
                                    ' including an empty one, ticks it.
                                    If strValidadeAImprimir = "N" Then
                                        oTransferencia.chkImpValidade.Checked = False
                                    Else
                                        oTransferencia.chkImpValidade.Checked = True
                                    End If
                                Else
                                    ' An invalid lot sends the user to the lot step. FaltaDados
                                    ' then keeps the box M and quantity checks below from running.
                                    TRA_TrataFuncao(TRA_ACCAO_LOTE, False, oTransferencia)
                                    oResultadoOperacao.Resultado = ResultadoOperacao.FaltaDados
                                End If
                            Else
                                'mostrar lotes
                                TRA_TrataFuncao(TRA_ACCAO_LOTE, False, oTransferencia)
                                oResultadoOperacao.Resultado = ResultadoOperacao.FaltaDados
                            End If
                        End If

                        'Criar ou obter os volumes sempre 1
                        oTransferencia.txtVolumes.Text = "1"

                        'validar caixa M
                        If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then

                            ' A box M is needed only when the label gave no quantity. Val turns an
                            ' empty or non-numeric field into 0, so such fields count as missing.
                            If Val(oTransferencia.txtQtd.Text) = 0 Then
                                If oTransferencia.txtCaixaM.Text <> "" Then
                                    ' The box M code loaded with the product is checked again,
                                    ' which refreshes its description, quantity per box and
                                    ' barcode.
                                    oResultadoOperacao = wsServicoLogisticaDortano.ValidaCaixaM(gstrUtilizador, gstrPalavraChave, oTransferencia.txtProduto.Text, oTransferencia.txtCaixaM.Text, oTransferencia.strDescCaixaM, oTransferencia.dblQtdCaixaM, oTransferencia.strCodBarras)
                                    If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then

                                    Else
                                        'mostrar caixas M
                                        TRA_TrataFuncao(TRA_ACCAO_CAIXAM, True, oTransferencia)
                                        oResultadoOperacao.Resultado = ResultadoOperacao.FaltaDados
                                    End If
                                Else
                                    'mostrar caixas M
                                    TRA_TrataFuncao(TRA_ACCAO_CAIXAM, True, oTransferencia)
                                    oResultadoOperacao.Resultado = ResultadoOperacao.FaltaDados
                                End If
                            End If
                        End If

                        ' When every check passes and the quantity is a positive number, the line
                        ' is registered from this single scan. Otherwise the quantity step is
                        ' shown for manual entry.
                        If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso And oTransferencia.intAccao = TRA_ACCAO_PRODUTO Then

                            'Verificar se há quantidade
                            If IsNumeric(oTransferencia.txtQtd.Text) And Val(oTransferencia.txtQtd.Text) > 0 Then
                                'registar transferência
                                TRA_RegistarTransferencia(oTransferencia)
                            Else
                                TRA_TrataFuncao(TRA_ACCAO_QTD, False, oTransferencia)
                            End If
                        End If

                        ' Only Cancelado and Excepcao get a message box here. FaltaDados has
                        ' already moved the screen to the step that needs data.
                        If oResultadoOperacao.Resultado = ResultadoOperacao.Cancelado Then

                            MsgBox(PreparaCancelado(oResultadoOperacao.Mensagem), MsgBoxStyle.Critical, gstrTitulo)

                        ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Excepcao Then

                            MsgBox(PreparaExcepcao(oResultadoOperacao.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)

                        End If


                    Else
                        'não leu etiqueta
                        oResultadoOperacao = wsServicoLogisticaDortano.ValidaProdutoOrigemInterna(gstrUtilizador, gstrPalavraChave, oTransferencia.txtLeitura.Text, oTransferencia.txtArmOrigem.Text, "", 0, 0, 0, oTransferencia.strUnidStk, oTransferencia.strDescProduto1, oTransferencia.strDescProduto2, oTransferencia.strDescProduto3, "", "", oTransferencia.blnTemCaixasM, oTransferencia.blnTemVariasCaixasM, oTransferencia.txtCaixaM.Text, oTransferencia.strDescCaixaM, oTransferencia.dblQtdCaixaM, oTransferencia.strCodBarras, oTransferencia.blnTemLote, oTransferencia.iTipoLote, oTransferencia.intPesoVariavel, oTransferencia.strApresentacao)
                        ' Typed-code path: the reading itself is the product code. Literals take
                        ' the place of the type, net drained weight, water percentage and the
                        ' fourth and fifth descriptions, so this call is not given those form
                        ' fields.
                        If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then
                            ' The product field is filled only once the service accepts the code.
                            oTransferencia.txtProduto.Text = oTransferencia.txtLeitura.Text

                            oTransferencia.lblQtd.Text = "Qtd."
                            If UCase(oTransferencia.strUnidStk) = "KG" Then
                                oTransferencia.lblQtd.Text = "Peso"
                            End If
                            ' When the product fields were kept rather than cleared, a quantity is
                            ' derived from existing volumes. Example: 3 volumes with 12 per box M
                            ' gives 36.
                            If oTransferencia.txtVolumes.Text <> "" And oTransferencia.txtQtd.Text = "" Then
                                'Se existirem volumes calcula quantidade e passa a campo de puro resultado
                                oTransferencia.txtQtd.Text = oTransferencia.dblQtdCaixaM * Val(oTransferencia.txtVolumes.Text)

                            ElseIf oTransferencia.txtVolumes.Text = "" And oTransferencia.txtQtd.Text <> "" And oTransferencia.dblQtdCaixaM > 0 Then
                                ' The reverse case: a quantity of 30 with 12 per box M gives 2.5
                                ' volumes. The dblQtdCaixaM > 0 test avoids dividing by zero.
                                oTransferencia.txtVolumes.Text = Val(oTransferencia.txtQtd.Text) / (oTransferencia.dblQtdCaixaM)
                            End If

                            ' Next step order: lot if the product uses lots, otherwise volumes if
                            ' it has box M, otherwise quantity.
                            If oTransferencia.blnTemLote Then
                                TRA_TrataFuncao(TRA_ACCAO_LOTE, False, oTransferencia)
                            Else
                                If oTransferencia.blnTemCaixasM Then
                                    TRA_TrataFuncao(TRA_ACCAO_VOLUMES, False, oTransferencia)
                                Else
                                    TRA_TrataFuncao(TRA_ACCAO_QTD, False, oTransferencia)
                                End If
                            End If

                            ' The status line shows the code and the first three descriptions.
                            TRA_MostraMensagem(oTransferencia.txtProduto.Text & " - " & oTransferencia.strDescProduto1 & " " & oTransferencia.strDescProduto2 & " " & oTransferencia.strDescProduto3, enu_TIPOMSG.intSucesso, oTransferencia)

                        ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Cancelado Then

                            MsgBox(PreparaCancelado(oResultadoOperacao.Mensagem), MsgBoxStyle.Critical, gstrTitulo)

                        ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Excepcao Then

                            MsgBox(PreparaExcepcao(oResultadoOperacao.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)

                        End If
                    End If

                Case TRA_ACCAO_LOTE
                    'Validar lote
                    If oTransferencia.txtLeitura.Text <> "" Then
                        ' Nothing is passed for the expiry print flag, so on this path the
                        ' expiry-print box keeps its current state.
                        oResultadoOperacao = wsServicoLogisticaDortano.ValidaLote(gstrUtilizador, gstrPalavraChave, oTransferencia.txtProduto.Text, oTransferencia.txtLeitura.Text, oTransferencia.dtmDataProducao, oTransferencia.dtmDataValidade, Nothing)

                        If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then
                            ' The lot field is filled only after validation, so a rejected lot
                            ' leaves the previous value in place.
                            oTransferencia.txtLote.Text = oTransferencia.txtLeitura.Text

                            If oTransferencia.dtmDataProducao = Date.MinValue Then
                                oTransferencia.txtDataProducao.Text = ""
                            Else
                                oTransferencia.txtDataProducao.Text = Format(oTransferencia.dtmDataProducao, "dd-MM-yyyy")
                            End If
                            oTransferencia.txtDataValidade.Text = Format(oTransferencia.dtmDataValidade, "dd-MM-yyyy")

                            ' With box M the volume count is asked for next; otherwise the
                            ' quantity.
                            If oTransferencia.blnTemCaixasM Then
                                'pedir volumes
                                TRA_TrataFuncao(TRA_ACCAO_VOLUMES, False, oTransferencia)
                            Else
                                'vamos para a quantidade
                                TRA_TrataFuncao(TRA_ACCAO_QTD, False, oTransferencia)
                            End If

                            TRA_MostraMensagem("", enu_TIPOMSG.intSucesso, oTransferencia)

                        ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Cancelado Then

                            MsgBox(PreparaCancelado(oResultadoOperacao.Mensagem), MsgBoxStyle.Critical, gstrTitulo)

                        ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Excepcao Then

                            MsgBox(PreparaExcepcao(oResultadoOperacao.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)

                        End If
                    Else
                        ' An empty reading, which is reachable for products without lots, just
                        ' empties the lot. intAccao is not changed here, so the screen stays on
                        ' the lot step.
                        oTransferencia.txtLote.Text = ""
                        TRA_MostraMensagem("", enu_TIPOMSG.intSucesso, oTransferencia)
                    End If


                Case TRA_ACCAO_VOLUMES
                    'verificar se é número
                    If IsNumeric(oTransferencia.txtLeitura.Text) Then

                        'Validar apresentação
                        blnRetorno = True
                        ' gstr_TRA_ApresentacaoVolumes1 is a comma-separated list of
                        ' presentations, matched case-insensitively against the product's
                        ' presentation. For a listed presentation only 0 or 1 volumes are
                        ' accepted, so a reading of 2 is refused and erased. An empty setting or
                        ' presentation skips the rule.
                        If gstr_TRA_ApresentacaoVolumes1 <> "" AndAlso oTransferencia.strApresentacao <> "" Then
                            If gstr_TRA_ApresentacaoVolumes1.ToUpper.Split(New Char() {","c}).Contains(oTransferencia.strApresentacao.ToUpper) Then
                                Dim decVolumes As Decimal
                                decVolumes = Val(oTransferencia.txtLeitura.Text)
                                If decVolumes <> 0 And decVolumes <> 1 Then
                                    blnRetorno = False
                                    TRA_MostraMensagem("Só pode transferir 1 caixa de cada vez!", enu_TIPOMSG.intErro, oTransferencia)
                                    oTransferencia.txtLeitura.Text = ""
                                End If
                            End If
                        End If
                        If blnRetorno Then


                            ' The accepted count is stored and the reading cleared before the next
                            ' step loads its own field.
                            oTransferencia.txtVolumes.Text = oTransferencia.txtLeitura.Text
                            ' With several box M types and no quantity yet, the box M step
                            ' follows. Otherwise the quantity is set to box quantity × volumes,
                            ' for example 12 × 3 = 36.
                            oTransferencia.txtLeitura.Text = ""


                            'se tem caixa M e n existe quantidade passa para caixa M
                            If oTransferencia.blnTemVariasCaixasM AndAlso Val(oTransferencia.txtQtd.Text) = 0 Then
                                'pedir caixa M
                                TRA_TrataFuncao(TRA_ACCAO_CAIXAM, False, oTransferencia)
                            Else
                                'passar para quantidade
                                oTransferencia.txtQtd.Text = oTransferencia.dblQtdCaixaM * Val(oTransferencia.txtVolumes.Text)
                                ' The quantity step makes the reading read-only when there is more
                                ' than one volume, so the computed quantity stands.
                                TRA_TrataFuncao(TRA_ACCAO_QTD, False, oTransferencia)
                            End If

                            TRA_MostraMensagem("", enu_TIPOMSG.intSucesso, oTransferencia)
                        End If
                    Else
                        ' The message gives an example of the expected entry.
                        TRA_MostraMensagem("Nº de volumes incorrecto! Exemplo: 3", enu_TIPOMSG.intErro, oTransferencia)
                    End If

                Case TRA_ACCAO_CAIXAM

                    ' The reading is checked as a box M code for the current product. The call
                    ' fills the description, quantity per box and barcode used below and on the
                    ' label.
                    oResultadoOperacao = wsServicoLogisticaDortano.ValidaCaixaM(gstrUtilizador, gstrPalavraChave, oTransferencia.txtProduto.Text, oTransferencia.txtLeitura.Text, oTransferencia.strDescCaixaM, oTransferencia.dblQtdCaixaM, oTransferencia.strCodBarras)
                    If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then
                        oTransferencia.txtCaixaM.Text = oTransferencia.txtLeitura.Text


                        'passar para quantidade
                        oTransferencia.txtQtd.Text = oTransferencia.dblQtdCaixaM * Val(oTransferencia.txtVolumes.Text)
                        ' The quantity has just been set to box quantity × volumes. Empty volumes
                        ' give Val 0, so the quantity becomes 0.
                        TRA_TrataFuncao(TRA_ACCAO_QTD, False, oTransferencia)
                        TRA_MostraMensagem(oTransferencia.txtCaixaM.Text & " - " & oTransferencia.strDescCaixaM, enu_TIPOMSG.intSucesso, oTransferencia)

                    ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Cancelado Then

                        MsgBox(PreparaCancelado(oResultadoOperacao.Mensagem), MsgBoxStyle.Critical, gstrTitulo)

                    ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Excepcao Then

                        MsgBox(PreparaExcepcao(oResultadoOperacao.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)

                    End If

                Case TRA_ACCAO_QTD

                    'Verificar se leu etiqueta de peso variável
                    If (Mid(oTransferencia.txtLeitura.Text, 1, 2) = GS1_PREFIXO_PESOVARIAVEL Or Mid(oTransferencia.txtLeitura.Text, 1, 2) = GS1_PREFIXO_PESOVARIAVEL2 Or Mid(oTransferencia.txtLeitura.Text, 1, 2) = GS1_PREFIXO_QTDVARIAVEL) And Len(oTransferencia.txtLeitura.Text) >= 13 Then
                        ' A variable-weight or variable-quantity label carries its value in the
                        ' five characters starting at position 8. Those characters must be digits
                        ' for the implicit conversion to Double.
                        Dim dblPesoVariavel As Double
                        dblPesoVariavel = Mid(oTransferencia.txtLeitura.Text, 8, 5)
                        ' Weight prefixes divide by 1000 and the quantity prefix by 100, both
                        ' rounded to three places. Example: "12345" becomes 12.345 as a weight or
                        ' 123.45 as a quantity.
                        If Mid(oTransferencia.txtLeitura.Text, 1, 2) = GS1_PREFIXO_PESOVARIAVEL Or Mid(oTransferencia.txtLeitura.Text, 1, 2) = GS1_PREFIXO_PESOVARIAVEL2 Then
                            dblPesoVariavel = dblPesoVariavel / 1000
                            dblPesoVariavel = Math.Round(dblPesoVariavel, 3)
                        Else
                            dblPesoVariavel = dblPesoVariavel / 100
                            dblPesoVariavel = Math.Round(dblPesoVariavel, 3)
                        End If
                        ' A zero value is refused. Any other value replaces both the quantity and
                        ' the reading, and the line is registered straight away.
                        If dblPesoVariavel <> 0 Then
                            oTransferencia.txtQtd.Text = dblPesoVariavel
                            oTransferencia.txtLeitura.Text = dblPesoVariavel
                            'registar transferência
                            TRA_RegistarTransferencia(oTransferencia)
                        Else
                            TRA_MostraMensagem("Quantidade incorrecta! ", enu_TIPOMSG.intErro, oTransferencia)
                        End If
                    Else

                        'verificar se é número
                        If IsNumeric(oTransferencia.txtLeitura.Text) And Val(oTransferencia.txtLeitura.Text) > 0 Then

                            'Validar apresentação
                            blnRetorno = True
                            ' For presentations listed in gstr_TRA_ApresentacaoVolumes0, at least
                            ' one full box with no volumes is refused and the user is told to go
                            ' back and fill them in. Example: 12 per box M and empty volumes: 12
                            ' is refused and 11 is accepted.
                            If gstr_TRA_ApresentacaoVolumes0 <> "" AndAlso oTransferencia.strApresentacao <> "" Then
                                If gstr_TRA_ApresentacaoVolumes0.ToUpper.Split(New Char() {","c}).Contains(oTransferencia.strApresentacao.ToUpper) Then
                                    Dim decQtd As Decimal
                                    Dim decVol As Decimal
                                    decVol = Val(oTransferencia.txtVolumes.Text)
                                    decQtd = Val(oTransferencia.txtLeitura.Text)
                                    If decVol = 0 And decQtd >= oTransferencia.dblQtdCaixaM Then
                                        blnRetorno = False
                                        TRA_MostraMensagem("Falta preencher os volumes, volte atrás (F5)", enu_TIPOMSG.intErro, oTransferencia)
                                        oTransferencia.txtLeitura.Text = ""
                                    End If
                                End If
                            End If

                            'Validar apresentação
                            If gstr_TRA_ApresentacaoCxM2 <> "" AndAlso oTransferencia.strApresentacao <> "" Then
                                ' For presentations listed in gstr_TRA_ApresentacaoCxM2, a single
                                ' volume may not carry two boxes' worth or more. Example: 12 per
                                ' box M and 1 volume: 24 is refused and 23 passes. Both rules can
                                ' run on the same reading.
                                If gstr_TRA_ApresentacaoCxM2.ToUpper.Split(New Char() {","c}).Contains(oTransferencia.strApresentacao.ToUpper) Then
                                    Dim decQtd As Decimal
                                    Dim decVol As Decimal
                                    decVol = Val(oTransferencia.txtVolumes.Text)
                                    decQtd = Val(oTransferencia.txtLeitura.Text)
                                    If decVol = 1 And decQtd >= oTransferencia.dblQtdCaixaM * 2 Then
                                        blnRetorno = False
                                        TRA_MostraMensagem("Só pode transferir 1 caixa de cada vez!", enu_TIPOMSG.intErro, oTransferencia)
                                        oTransferencia.txtLeitura.Text = ""
                                    End If
                                End If
                            End If

                            ' blnRetorno is false if either presentation rule refused the reading;
                            ' the quantity is then left unchanged and nothing is registered.
                            If blnRetorno Then
                                oTransferencia.txtQtd.Text = oTransferencia.txtLeitura.Text
                                'registar transferência
                                TRA_RegistarTransferencia(oTransferencia)
                            End If
                        Else
                            ' The message gives an example of the expected format.
                            TRA_MostraMensagem("Quantidade incorrecta! Exemplo: 2345.67", enu_TIPOMSG.intErro, oTransferencia)
                        End If
                    End If
            End Select

            ' Selecting the reading lets the next scan overwrite it instead of appending to it.
            oTransferencia.txtLeitura.SelectAll()
        Else
            'leitura vazia
            Select Case oTransferencia.intAccao
                ' An empty Enter at the transfer step starts a new transfer. The whole form is
                ' cleared, and TRA_TrataFuncao then loads the empty source warehouse and recolours
                ' the fields. An empty Enter at any other step does nothing.
                Case TRA_ACCAO_TRANSFERENCIA
                    TRA_LimpaCampos(oTransferencia)
                    TRA_TrataFuncao(TRA_ACCAO_ARMORIGEM, True, oTransferencia)

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Posts the current line from the form fields. On success it records the returned transfer
    ''' number, optionally prints a label, and reloads the grids, which also chooses the next step.
    ''' </summary>
    Public Sub TRA_RegistarTransferencia(ByVal oTransferencia As frmTransferencia)
        Dim oResultadoOperacao As New sttResultadoOperacao
        Dim strValidadeAImprimir As String
        ' Both module values are emptied before posting, so a label's quantity and volumes are not
        ' carried over even when the post fails.
        strQtd = "" 'limpa a quantidade
        strVolumes = "" 'limpa os volumes
        strValidadeAImprimir = ""

        ' The expiry print flag is sent as "S" or "N" only when the check box is visible;
        ' otherwise an empty string is passed.
        If oTransferencia.chkImpValidade.Visible Then
            If oTransferencia.chkImpValidade.CheckState = CheckState.Checked Then
                strValidadeAImprimir = "S"
            Else
                strValidadeAImprimir = "N"
            End If
        End If

        oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso
        ' The transfer number may still be empty for the first line of a new transfer. Quantity
        ' and volumes go through Val, so empty fields are sent as 0.
        oResultadoOperacao = wsServicoLogisticaDortano.TRA_Transferencia(gstrUtilizador, gstrPalavraChave, oTransferencia.txtTransferencia.Text, oTransferencia.txtProduto.Text, oTransferencia.iTipoLote, oTransferencia.txtArmOrigem.Text, oTransferencia.txtLote.Text, Val(oTransferencia.txtQtd.Text), Val(oTransferencia.txtVolumes.Text), oTransferencia.txtLocalOrigem.Text, gstr_TRA_SerieTransferencia, oTransferencia.txtCaixaM.Text, oTransferencia.txtArmDestino.Text, oTransferencia.txtLocalDestino.Text)
        If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then
            ' The returned value becomes the transfer number that later lines and the grid reload
            ' use.
            oTransferencia.txtTransferencia.Text = oResultadoOperacao.ValorRetorno

            ' In "with label" mode (strModo "C") a label is printed for the line just posted. It
            ' uses the form's dates, the posted quantity and the expiry flag, with an empty
            ' production print flag.
            If oTransferencia.strModo = TRA_ATALHO_COMETIQUETA Then


                'imprimir a etiqueta
                oResultadoOperacao = TRA_ImprimeEtiqueta(oTransferencia, oTransferencia.dtmDataProducao, oTransferencia.dtmDataValidade, Val(oTransferencia.txtQtd.Text), strValidadeAImprimir, "")
                If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then
                    TRA_MostraMensagem("Registo introduzido com sucesso! Etiqueta impressa com sucesso!", enu_TIPOMSG.intSucesso, oTransferencia)

                ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Cancelado Then

                    MsgBox(PreparaCancelado(oResultadoOperacao.Mensagem), MsgBoxStyle.Critical, gstrTitulo)

                ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Excepcao Then

                    MsgBox(PreparaExcepcao(oResultadoOperacao.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)

                End If

                ' The grids are reloaded whether or not printing succeeded, since the line is
                ' already registered.
                TRA_ActualizaDadosDaTransferencia(oTransferencia)

            Else
                'Actualizar dados
                TRA_ActualizaDadosDaTransferencia(oTransferencia)

                ' Without printing, the success message is set after the reload, so it replaces
                ' the blank status left by TRA_TrataFuncao.
                TRA_MostraMensagem("Registo introduzido com sucesso!", enu_TIPOMSG.intSucesso, oTransferencia)
            End If

        ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.FaltaDados Then
            'Mensagem

            MsgBox(PreparaFaltaDados(oResultadoOperacao.Mensagem, oResultadoOperacao.Campo), MsgBoxStyle.Critical, gstrTitulo)

        ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Cancelado Then

            MsgBox(PreparaCancelado(oResultadoOperacao.Mensagem), MsgBoxStyle.Critical, gstrTitulo)

        ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Excepcao Then

            MsgBox(PreparaExcepcao(oResultadoOperacao.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)

        End If

    End Sub


    ''' <summary>
    ''' Prints the label of the line just registered on the label printer of the settings.
    ''' </summary>
    Public Function TRA_ImprimeEtiqueta(ByVal oTransferencia As frmTransferencia, ByVal dtmDataProducao As Date, ByVal dtmDataValidade As Date, ByVal dblQtd As Double, ByVal strImpValidade As String, ByVal strImpProducao As String) As sttResultadoOperacao
        ' The printer and company come from the global settings, the product data from the form
        ' fields loaded at validation, and the volumes and transfer number from their text boxes.
        ' The remaining literal arguments are fixed.
        Return wsServicoLogisticaDortano.ImprimeEtiqueta(gstrUtilizador, gstrPalavraChave, gstrImpressoraEtiquetas, gintNumEmpresa, oTransferencia.txtProduto.Text, oTransferencia.strTipoProduto, oTransferencia.iPesoLiquidoEscorrido, oTransferencia.dblPercentagemAgua, oTransferencia.strUnidStk, oTransferencia.strDescProduto1, oTransferencia.strDescProduto2, oTransferencia.strDescProduto3, oTransferencia.strDescProduto4, oTransferencia.strDescProduto5, dblQtd, oTransferencia.txtLote.Text, dtmDataProducao, dtmDataValidade, Val(oTransferencia.txtVolumes.Text), oTransferencia.txtCaixaM.Text, oTransferencia.strDescCaixaM, False, "", oTransferencia.strCodBarras, oTransferencia.txtTransferencia.Text, Nothing, strImpValidade, strImpProducao, "", "", "")
    End Function

    ''' <summary>
    ''' Re-reads the current transfer from the service, rebinds and restyles both grids, then
    ''' returns to the product or quantity step.
    ''' </summary>
    Private Sub TRA_ActualizaDadosDaTransferencia(ByVal oTransferencia As frmTransferencia)

        Dim oResultadoOperacao As New sttResultadoOperacao
        Dim dsProdutosTransferencia As New DataSet
        Dim dsResumoTransferencia As New DataSet

        'Caso se trate da mesma transferencia,
        'Podemos perder as definições da grelha ao recarregá-la
        oTransferencia.GrelhaProdutos.DataSource = New DataTable
        oTransferencia.grelhaResumo.DataSource = New DataTable

        ' The same service call as the transfer step, using the transfer number now on the form.
        oResultadoOperacao = wsServicoLogisticaDortano.TRA_ValidaTransferencia(gstrUtilizador, gstrPalavraChave, gstr_TRA_SerieTransferencia, oTransferencia.txtTransferencia.Text, dsProdutosTransferencia, dsResumoTransferencia)
        If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then
            oTransferencia.GrelhaProdutos.DataSource = dsProdutosTransferencia.Tables(0)
            oTransferencia.grelhaResumo.DataSource = dsResumoTransferencia.Tables(0)

            TRA_GrelhaProdutosAplicaEstilo(oTransferencia)

            ' In same-product mode the quantity step follows. The product, lot and box M are kept
            ' and the previous quantity is offered again. Otherwise the product step follows with
            ' all product fields cleared.
            If oTransferencia.blnMesmoProduto Then
                TRA_TrataFuncao(TRA_ACCAO_QTD, True, oTransferencia)
            Else
                TRA_TrataFuncao(TRA_ACCAO_PRODUTO, True, oTransferencia)
            End If


        ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Cancelado Then

            MsgBox(PreparaCancelado(oResultadoOperacao.Mensagem), MsgBoxStyle.Critical, gstrTitulo)

        ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Excepcao Then

            MsgBox(PreparaExcepcao(oResultadoOperacao.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)

        End If
    End Sub


    ''' <summary>
    ''' Shows a status message. An empty message clears the label and keeps its colour. An error
    ''' turns it red and also opens a message box, an alert turns it yellow and success turns it
    ''' green.
    ''' </summary>
    Public Sub TRA_MostraMensagem(ByVal strMsg As String, ByVal intTipoMsg As enu_TIPOMSG, ByVal oTransferencia As frmTransferencia)
        oTransferencia.lblMensagem.Text = strMsg
        If strMsg <> "" Then
            If intTipoMsg = enu_TIPOMSG.intErro Then
                oTransferencia.lblMensagem.ForeColor = Color.Red
                MsgBox(strMsg, MsgBoxStyle.Critical, gstrTitulo)
            ElseIf intTipoMsg = enu_TIPOMSG.intAlerta Then
                oTransferencia.lblMensagem.ForeColor = Color.Yellow
            ElseIf intTipoMsg = enu_TIPOMSG.intSucesso Then
                oTransferencia.lblMensagem.ForeColor = Color.Green
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes either a shortcut letter or a step number as text. Shortcuts act on the form; a step
    ''' number preloads the reading with that step's field, sets the caption and intAccao, and shows
    ''' picSel only for steps that TRA_MostraSeleccao offers a list for. Every call ends by
    ''' recolouring the fields.
    ''' </summary>
    Public Sub TRA_TrataFuncao(ByVal strFuncao As String, ByVal blnLimpaCamposProduto As Boolean, ByVal oTransferencia As frmTransferencia)

        ' Read-only is cleared on every call. Only the quantity branch below can set it again.
        oTransferencia.txtLeitura.ReadOnly = False

        ' Shortcut letters are tested first, so the step-number comparisons further down only see
        ' numbers.
        If strFuncao = TRA_ATALHO_SAIR Then
            oTransferencia.Close()
        ElseIf strFuncao = TRA_ATALHO_LIMPAR Then
            TRA_LimpaCampos(oTransferencia)
        ElseIf strFuncao = TRA_ATALHO_COMETIQUETA Then
            ' strModo decides in TRA_RegistarTransferencia whether a label is printed after each
            ' line.
            oTransferencia.strModo = TRA_ATALHO_COMETIQUETA
            oTransferencia.lblModo.Text = "Com etiqueta"
            oTransferencia.lblModo.ForeColor = Color.DarkGreen
            oTransferencia.txtLeitura.Text = ""
        ElseIf strFuncao = TRA_ATALHO_SEMETIQUETA Then
            oTransferencia.strModo = TRA_ATALHO_SEMETIQUETA
            oTransferencia.lblModo.Text = "Sem etiqueta"
            oTransferencia.lblModo.ForeColor = Color.OrangeRed
            oTransferencia.txtLeitura.Text = ""
        ElseIf strFuncao = TRA_ATALHO_MESMOPRODUTO Then
            ' "M" toggles same-product mode, which TRA_ActualizaDadosDaTransferencia reads after
            ' each registered line.
            If Not oTransferencia.blnMesmoProduto Then
                oTransferencia.blnMesmoProduto = True
                oTransferencia.lblMesmoProduto.Visible = True
            Else
                oTransferencia.blnMesmoProduto = False
                oTransferencia.lblMesmoProduto.Visible = False
            End If
            oTransferencia.txtLeitura.Text = ""

        ElseIf strFuncao = TRA_ACCAO_TRANSFERENCIA Then
            ' Preloading the reading with the stored value and selecting it lets Enter confirm
            ' that value as it stands, while a scan overwrites it.
            oTransferencia.txtLeitura.Text = oTransferencia.txtTransferencia.Text
            oTransferencia.txtLeitura.SelectAll()
            oTransferencia.lblLeitura.Text = "Transf."
            oTransferencia.intAccao = TRA_ACCAO_TRANSFERENCIA
            oTransferencia.picSel.Visible = True

        ElseIf strFuncao = TRA_ACCAO_ARMORIGEM Then
            oTransferencia.txtLeitura.Text = oTransferencia.txtArmOrigem.Text
            oTransferencia.txtLeitura.SelectAll()
            oTransferencia.lblLeitura.Text = "Arm. Origem"
            oTransferencia.intAccao = TRA_ACCAO_ARMORIGEM
            oTransferencia.picSel.Visible = True

        ElseIf strFuncao = TRA_ACCAO_LOCALORIGEM Then
            oTransferencia.txtLeitura.Text = oTransferencia.txtLocalOrigem.Text
            oTransferencia.txtLeitura.SelectAll()
            oTransferencia.lblLeitura.Text = "Local Origem"
            oTransferencia.intAccao = TRA_ACCAO_LOCALORIGEM
            oTransferencia.picSel.Visible = True

        ElseIf strFuncao = TRA_ACCAO_ARMDESTINO Then
            oTransferencia.txtLeitura.Text = oTransferencia.txtArmDestino.Text
            oTransferencia.txtLeitura.SelectAll()
            oTransferencia.lblLeitura.Text = "Arm. Destino"
            oTransferencia.intAccao = TRA_ACCAO_ARMDESTINO
            oTransferencia.picSel.Visible = True

        ElseIf strFuncao = TRA_ACCAO_LOCALDESTINO Then
            oTransferencia.txtLeitura.Text = oTransferencia.txtLocalDestino.Text
            oTransferencia.txtLeitura.SelectAll()
            oTransferencia.lblLeitura.Text = "Local Dest."
            oTransferencia.intAccao = TRA_ACCAO_LOCALDESTINO
            oTransferencia.picSel.Visible = True

        ElseIf strFuncao = TRA_ACCAO_PRODUTO Then
            ' With clearing, every product-line field is emptied and blnTemLote goes back to True
            ' until a product says otherwise. Without clearing, the reading is loaded with the
            ' current product. This branch does not select the text.
            oTransferencia.txtLeitura.Text = oTransferencia.txtProduto.Text
            If blnLimpaCamposProduto Then
                oTransferencia.txtProduto.Text = ""
                oTransferencia.txtLote.Text = ""
                oTransferencia.txtVolumes.Text = ""
                oTransferencia.txtCaixaM.Text = ""
                oTransferencia.txtDataValidade.Text = ""
                oTransferencia.txtDataProducao.Text = ""
                oTransferencia.txtQtd.Text = ""
                oTransferencia.txtLeitura.Text = ""
                oTransferencia.blnTemLote = True
            End If
            oTransferencia.lblLeitura.Text = "Produto"
            oTransferencia.intAccao = TRA_ACCAO_PRODUTO
            oTransferencia.picSel.Visible = True

        ElseIf strFuncao = TRA_ACCAO_LOTE Then
            oTransferencia.txtLeitura.Text = oTransferencia.txtLote.Text
            oTransferencia.txtLeitura.SelectAll()
            oTransferencia.lblLeitura.Text = "Lote"
            oTransferencia.intAccao = TRA_ACCAO_LOTE
            oTransferencia.picSel.Visible = True
        
        ElseIf strFuncao = TRA_ACCAO_VOLUMES Then
            oTransferencia.txtLeitura.Text = oTransferencia.txtVolumes.Text
            oTransferencia.txtLeitura.SelectAll()
            oTransferencia.lblLeitura.Text = "Volumes"
            oTransferencia.intAccao = TRA_ACCAO_VOLUMES
            oTransferencia.picSel.Visible = False

        ElseIf strFuncao = TRA_ACCAO_CAIXAM Then

            ' With a single box M type, the reading is loaded with the product's box. With several
            ' types and no quantity, the selection list opens straight away. With several types
            ' and a quantity, the reading keeps its current text.
            If Not (oTransferencia.blnTemVariasCaixasM) Then
                oTransferencia.txtLeitura.Text = oTransferencia.txtCaixaM.Text
            Else
                If Val(oTransferencia.txtQtd.Text) = 0 Then
                    Dim oResultadoOperacao As sttResultadoOperacao
                    Dim dsSeleccao As Data.DataSet = Nothing
                    ' The step number CAIXAM is passed to the service, with the current product,
                    ' origin, destination and lot as context, and an empty search text.
                    oResultadoOperacao = wsServicoLogisticaDortano.TRA_ObtemDadosSeleccao(gstrUtilizador, gstrPalavraChave, TRA_ACCAO_CAIXAM, gstr_TRA_SerieTransferencia, oTransferencia.txtProduto.Text, oTransferencia.txtArmOrigem.Text, oTransferencia.txtLocalOrigem.Text, oTransferencia.txtArmDestino.Text, oTransferencia.txtLote.Text, "", False, True, dsSeleccao)

                    If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then

                        Dim frmSel As New frmSel
                        frmSel.dtSeleccao = dsSeleccao.Tables(0)
                        ' The dialog is modal; its choice is read from strRetorna after it closes.
                        frmSel.ShowDialog()
                        frmSel.Dispose()

                        ' The chosen box is only placed in the reading. Unlike TRA_MostraSeleccao,
                        ' it is not validated here, so the user still confirms it with Enter.
                        If strRetorna <> "" Then
                            'user seleccionou produto
                            oTransferencia.txtLeitura.Text = Trim(strRetorna)
                            oTransferencia.Show()
                            oTransferencia.Focus()
                            oTransferencia.txtLeitura.Focus()
                        Else
                            'user cancelou
                            oTransferencia.txtLeitura.Text = ""
                            oTransferencia.Show()
                            oTransferencia.Focus()
                            oTransferencia.txtLeitura.Focus()
                        End If

                    ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Cancelado Then

                        MsgBox(PreparaCancelado(oResultadoOperacao.Mensagem), MsgBoxStyle.Critical, gstrTitulo)

                    ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Excepcao Then

                        MsgBox(PreparaExcepcao(oResultadoOperacao.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)

                    End If

                End If

            End If

            oTransferencia.txtLeitura.SelectAll()
            oTransferencia.lblLeitura.Text = "Caixa M."
            oTransferencia.intAccao = TRA_ACCAO_CAIXAM
            oTransferencia.picSel.Visible = True

        ElseIf strFuncao = TRA_ACCAO_QTD Then
            ' The quantity step offers the current quantity and labels it "Peso" for KG products.
            oTransferencia.txtLeitura.Text = oTransferencia.txtQtd.Text
            oTransferencia.txtLeitura.SelectAll()
            oTransferencia.lblLeitura.Text = "Qtd."
            If UCase(oTransferencia.strUnidStk) = "KG" Then
                oTransferencia.lblLeitura.Text = "Peso"
            End If
            oTransferencia.intAccao = TRA_ACCAO_QTD
            oTransferencia.picSel.Visible = False
            ' More than one volume makes the reading read-only, because the quantity was derived
            ' from the volumes. For example "3" locks it and "1" keeps it editable.
            If IsNumeric(oTransferencia.txtVolumes.Text) And Val(oTransferencia.txtVolumes.Text) > 1 Then
                oTransferencia.txtLeitura.ReadOnly = True
            End If
        End If
        ' Recolouring happens after shortcuts too, so the highlight always matches intAccao.
        TRA_MudaCorComponente(oTransferencia)
    End Sub

    ''' <summary>
    ''' Resets every field to the normal background, greys out box M for products without several
    ''' box M types, then highlights the field for the current step. The highlight is applied last,
    ''' so it wins over the grey.
    ''' </summary>
    Public Sub TRA_MudaCorComponente(ByVal oTransferencia As frmTransferencia)
        oTransferencia.txtTransferencia.BackColor = CORFUNDO_NORMAL
        oTransferencia.txtArmOrigem.BackColor = CORFUNDO_NORMAL
        oTransferencia.txtLocalOrigem.BackColor = CORFUNDO_NORMAL
        oTransferencia.txtArmDestino.BackColor = CORFUNDO_NORMAL
        oTransferencia.txtLocalDestino.BackColor = CORFUNDO_NORMAL
        oTransferencia.txtProduto.BackColor = CORFUNDO_NORMAL
        oTransferencia.txtLote.BackColor = CORFUNDO_NORMAL
        oTransferencia.txtVolumes.BackColor = CORFUNDO_NORMAL
        oTransferencia.txtCaixaM.BackColor = CORFUNDO_NORMAL
        If Not (oTransferencia.blnTemVariasCaixasM) Then oTransferencia.txtCaixaM.BackColor = CORFUNDO_INDISPONIVEL
        oTransferencia.txtQtd.BackColor = CORFUNDO_NORMAL

        If oTransferencia.intAccao = TRA_ACCAO_TRANSFERENCIA Then
            oTransferencia.txtTransferencia.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oTransferencia.intAccao = TRA_ACCAO_ARMORIGEM Then
            oTransferencia.txtArmOrigem.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oTransferencia.intAccao = TRA_ACCAO_LOCALORIGEM Then
            oTransferencia.txtLocalOrigem.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oTransferencia.intAccao = TRA_ACCAO_ARMDESTINO Then
            oTransferencia.txtArmDestino.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oTransferencia.intAccao = TRA_ACCAO_LOCALDESTINO Then
            oTransferencia.txtLocalDestino.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oTransferencia.intAccao = TRA_ACCAO_PRODUTO Then
            oTransferencia.txtProduto.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oTransferencia.intAccao = TRA_ACCAO_LOTE Then
            oTransferencia.txtLote.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oTransferencia.intAccao = TRA_ACCAO_VOLUMES Then
            oTransferencia.txtVolumes.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oTransferencia.intAccao = TRA_ACCAO_CAIXAM Then
            oTransferencia.txtCaixaM.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oTransferencia.intAccao = TRA_ACCAO_QTD Then
            oTransferencia.txtQtd.BackColor = CORFUNDO_SELECCIONADO
        End If


    End Sub

    ''' <summary>
    ''' Empties every field and product flag and starts again at the source warehouse step. strModo
    ''' and blnMesmoProduto are not touched, so label mode and same-product mode carry over.
    ''' </summary>
    Public Sub TRA_LimpaCampos(ByVal oTransferencia As frmTransferencia)

        oTransferencia.txtTransferencia.Text = ""
        oTransferencia.txtArmOrigem.Text = ""
        oTransferencia.txtLocalOrigem.Text = ""
        oTransferencia.txtArmDestino.Text = ""
        oTransferencia.txtLocalDestino.Text = ""
        oTransferencia.txtProduto.Text = ""
        oTransferencia.txtLote.Text = ""
        oTransferencia.txtVolumes.Text = ""
        oTransferencia.txtCaixaM.Text = ""
        oTransferencia.txtDataProducao.Text = ""
        oTransferencia.txtDataValidade.Text = ""
        oTransferencia.txtQtd.Text = ""
        oTransferencia.blnTemCaixasM = False
        oTransferencia.blnTemVariasCaixasM = False
        ' blnTemLote returns to its default of True, as in the product step of TRA_TrataFuncao.
        oTransferencia.blnTemLote = True

        ' Empty tables: a click on the products grid reads its DataSource as a DataTable, and
        ' Mono's DataGrid fails when the focus leaves it unbound.
        oTransferencia.GrelhaProdutos.DataSource = New DataTable
        oTransferencia.grelhaResumo.DataSource = New DataTable

        oTransferencia.txtLeitura.Text = ""
        oTransferencia.lblLeitura.Text = "Arm. Origem"
        ' The step is set directly rather than through TRA_TrataFuncao, so callers that need the
        ' highlight must recolour afterwards.
        oTransferencia.intAccao = TRA_ACCAO_ARMORIGEM
        oTransferencia.picSel.Visible = True
        oTransferencia.lblMensagem.Text = ""

    End Sub

    ''' <summary>
    ''' Opens the selection list for the current step and feeds the chosen value back through normal
    ''' validation. Fx is the function key that opened it, and blnValidadeNaoUltrapassada is passed
    ''' to the service unchanged.
    ''' </summary>
    Public Sub TRA_MostraSeleccao(ByVal oTransferencia As frmTransferencia, ByVal blnValidadeNaoUltrapassada As Boolean, Optional ByVal Fx As Keys = Nothing)

        Dim oResultadoOperacao As New sttResultadoOperacao
        Dim dsSeleccao As New DataSet

        ' Volumes and quantity have no list, matching the steps where TRA_TrataFuncao hides
        ' picSel.
        If oTransferencia.intAccao = TRA_ACCAO_TRANSFERENCIA Or oTransferencia.intAccao = TRA_ACCAO_ARMORIGEM Or oTransferencia.intAccao = TRA_ACCAO_LOCALORIGEM Or oTransferencia.intAccao = TRA_ACCAO_ARMDESTINO Or oTransferencia.intAccao = TRA_ACCAO_LOCALDESTINO Or oTransferencia.intAccao = TRA_ACCAO_PRODUTO Or oTransferencia.intAccao = TRA_ACCAO_LOTE Or oTransferencia.intAccao = TRA_ACCAO_CAIXAM Then

            ' At the product step the reading is a search text and must have at least three
            ' characters, so "AB" is refused before any call is made.
            If oTransferencia.txtLeitura.Text.Length < 3 And oTransferencia.intAccao = TRA_ACCAO_PRODUTO Then
                MsgBox("Deve inserir um critério de pesquisa com pelo menos três caracteres!", MsgBoxStyle.Information, gstrTitulo)
            Else
                ' intAccao tells the service which list to build. The stored transfer context is
                ' passed together with the reading as a filter.
                oResultadoOperacao = wsServicoLogisticaDortano.TRA_ObtemDadosSeleccao(gstrUtilizador, gstrPalavraChave, oTransferencia.intAccao, gstr_TRA_SerieTransferencia, oTransferencia.txtProduto.Text, oTransferencia.txtArmOrigem.Text, oTransferencia.txtLocalOrigem.Text, oTransferencia.txtArmDestino.Text, oTransferencia.txtLote.Text, oTransferencia.txtLeitura.Text, blnValidadeNaoUltrapassada, True, dsSeleccao)
                If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then

                    ' A lot list opened with F1 drops its Qtd column, if the table has one.
                    If oTransferencia.intAccao = TRA_ACCAO_LOTE AndAlso Fx = Keys.F1 Then
                        If dsSeleccao.Tables(0).Columns.Contains("Qtd") Then
                            dsSeleccao.Tables(0).Columns.Remove("Qtd")
                        End If
                    End If

                    Dim frmSel As New frmSel
                    frmSel.dtSeleccao = dsSeleccao.Tables(0)
                    frmSel.ShowDialog()
                    ' The form is disposed once closed; the choice survives in strRetorna.
                    frmSel.Dispose()

                    If strRetorna <> "" Then
                        'user seleccionou produto
                        oTransferencia.txtLeitura.Text = Trim(strRetorna)
                        ' The chosen value is fed to TRA_ValidaLeitura, the form's Enter handling
                        ' (its KeyPress), so it goes through the same validation as a scanned value.
                        TRA_ValidaLeitura(oTransferencia)
                        ' The form is shown and focused again after the modal dialog, so the next
                        ' scan lands in the reading.
                        oTransferencia.Show()
                        oTransferencia.Focus()
                        oTransferencia.txtLeitura.Focus()
                    Else
                        'user cancelou
                        oTransferencia.txtLeitura.Text = ""
                        oTransferencia.Show()
                        oTransferencia.Focus()
                        oTransferencia.txtLeitura.Focus()
                    End If

                ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Cancelado Then

                    MsgBox(PreparaCancelado(oResultadoOperacao.Mensagem), MsgBoxStyle.Critical, gstrTitulo)

                ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Excepcao Then

                    MsgBox(PreparaExcepcao(oResultadoOperacao.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)

                End If

            End If
        End If

        ' The reading is selected even when no list was shown.
        oTransferencia.txtLeitura.SelectAll()
    End Sub
    ''' <summary>
    ''' Moves to the previous step and clears the status line. It uses the same location flags as
    ''' the forward flow, so steps that were skipped are skipped again. At the transfer step nothing
    ''' changes.
    ''' </summary>
    Public Sub TRA_VoltarAtras(ByVal oTransferencia As frmTransferencia)

        TRA_MostraMensagem("", enu_TIPOMSG.intSucesso, oTransferencia)

        If oTransferencia.intAccao = TRA_ACCAO_ARMORIGEM Then
            TRA_TrataFuncao(TRA_ACCAO_TRANSFERENCIA, True, oTransferencia)
        ElseIf oTransferencia.intAccao = TRA_ACCAO_LOCALORIGEM Then
            'Voltar para validação do armazém
            TRA_TrataFuncao(TRA_ACCAO_ARMORIGEM, True, oTransferencia)
        ElseIf oTransferencia.intAccao = TRA_ACCAO_ARMDESTINO Then
            'Se existir partir para o local ela origem
            If oTransferencia.blnValidaLocalOrigem Then
                TRA_TrataFuncao(TRA_ACCAO_LOCALORIGEM, True, oTransferencia)
            Else
                TRA_TrataFuncao(TRA_ACCAO_ARMORIGEM, True, oTransferencia)
            End If
        ElseIf oTransferencia.intAccao = TRA_ACCAO_LOCALDESTINO Then
            'Voltar para validação do armazém
            TRA_TrataFuncao(TRA_ACCAO_ARMDESTINO, True, oTransferencia)
        ElseIf oTransferencia.intAccao = TRA_ACCAO_PRODUTO Then
            'Se existir partir para o local de destino
            If oTransferencia.blnValidaLocalDestino Then
                TRA_TrataFuncao(TRA_ACCAO_LOCALDESTINO, True, oTransferencia)
            Else
                TRA_TrataFuncao(TRA_ACCAO_ARMDESTINO, True, oTransferencia)
            End If
        ElseIf oTransferencia.intAccao = TRA_ACCAO_LOTE Then
            ' Every target is opened with clearing on, so going back to the product empties the
            ' whole product line.
            TRA_TrataFuncao(TRA_ACCAO_PRODUTO, True, oTransferencia)
        ElseIf oTransferencia.intAccao = TRA_ACCAO_VOLUMES Then
            ' From volumes the lot step is always shown, whether or not the product uses lots.
            TRA_TrataFuncao(TRA_ACCAO_LOTE, True, oTransferencia)
        ElseIf oTransferencia.intAccao = TRA_ACCAO_CAIXAM Then
            TRA_TrataFuncao(TRA_ACCAO_VOLUMES, True, oTransferencia)
        ElseIf oTransferencia.intAccao = TRA_ACCAO_QTD Then
            ' From quantity the path mirrors how it was reached: box M or volumes for box M
            ' products, otherwise lot or product.
            If oTransferencia.blnTemCaixasM Then
                If oTransferencia.blnTemVariasCaixasM AndAlso Val(oTransferencia.txtQtd.Text) = 0 Then
                    TRA_TrataFuncao(TRA_ACCAO_CAIXAM, True, oTransferencia)
                Else
                    TRA_TrataFuncao(TRA_ACCAO_VOLUMES, True, oTransferencia)
                End If
            Else
                If oTransferencia.blnTemLote Then
                    TRA_TrataFuncao(TRA_ACCAO_LOTE, True, oTransferencia)
                Else
                    TRA_TrataFuncao(TRA_ACCAO_PRODUTO, True, oTransferencia)
                End If
            End If
        End If
        oTransferencia.txtLeitura.SelectAll()
    End Sub

    ''' <summary>
    ''' Rebuilds the column layout of both grids. It must run after their DataSource has been set to
    ''' a DataTable.
    ''' </summary>
    Public Sub TRA_GrelhaProdutosAplicaEstilo(ByVal oTransferencia As frmTransferencia)

        Dim oGrafico As Graphics = oTransferencia.GrelhaProdutos.CreateGraphics

        Dim dtProdutosTransferencia As DataTable = Nothing
        Dim dtResumoTransferencia As DataTable = Nothing

        Dim colLinha As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colArmOri As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colArmDes As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colLocOri As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colLocDes As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colProduto As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colLotes As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colQtd As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colVol As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colCaixasM As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colDescricao As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colunid As DataGridTextBoxColumn = New DataGridTextBoxColumn

        Dim colArmOri1 As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colArmDes1 As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colLocOri1 As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colLocDes1 As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colProduto1 As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colLotes1 As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colQtd1 As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colVol1 As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colDescricao1 As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim colunid1 As DataGridTextBoxColumn = New DataGridTextBoxColumn

        ' The cast needs a DataTable as DataSource, which is why the other routines bind empty
        ' DataTables rather than leaving the grids unbound.
        dtProdutosTransferencia = CType(oTransferencia.GrelhaProdutos.DataSource, DataTable)

        ' Old styles are removed first, so repeated reloads do not pile up table styles.
        oTransferencia.GrelhaProdutos.TableStyles.Clear()

        Dim tableGrelhaProdutos As New DataGridTableStyle
        ' A table style applies only when its MappingName equals the bound table's name.
        tableGrelhaProdutos.MappingName = dtProdutosTransferencia.TableName

        colLinha.HeaderText = "Linha"
        colLinha.MappingName = "Linha"
        colLinha.Width = -1

        colArmOri.HeaderText = "Arm. Ori."
        colArmOri.MappingName = "ArmOrigem"
        colArmOri.Width = 35

        colLocOri.HeaderText = "Loc. Ori."
        colLocOri.MappingName = "Local"
        colLocOri.Width = 35

        colArmDes.HeaderText = "Arm. Des."
        colArmDes.MappingName = "ArmDest"
        colArmDes.Width = 35

        colLocDes.HeaderText = "Loc. Des."
        colLocDes.MappingName = "LocalDest"
        colLocDes.Width = 35

        colProduto.HeaderText = "Produto"
        colProduto.MappingName = "CodProdOrigem"
        colProduto.Width = 40

        colDescricao.HeaderText = "Descrição"
        colDescricao.MappingName = "DescProduto"
        colDescricao.Width = 100

        colLotes.HeaderText = "Lote"
        colLotes.MappingName = "LoteOrigem"
        colLotes.Width = 70

        colVol.HeaderText = "Vol."
        colVol.MappingName = "Volumes"
        colVol.Width = 40

        colCaixasM.HeaderText = "Cx M."
        colCaixasM.MappingName = "CaixasM"
        colCaixasM.Width = 40

        colQtd.HeaderText = "Qtd."
        colQtd.MappingName = "QtdOrigem"
        colQtd.Width = 40

        colunid.HeaderText = "U.M."
        colunid.MappingName = "UnidStk"
        colunid.Width = 40

        ' The order added here is the display order. Line is index 0, product index 2 and quantity
        ' index 6, the positions TRA_SeleccionadoGrelhaProdutos reads.
        tableGrelhaProdutos.GridColumnStyles.Add(colLinha)
        tableGrelhaProdutos.GridColumnStyles.Add(colDescricao)
        tableGrelhaProdutos.GridColumnStyles.Add(colProduto)
        tableGrelhaProdutos.GridColumnStyles.Add(colLotes)
        tableGrelhaProdutos.GridColumnStyles.Add(colVol)
        tableGrelhaProdutos.GridColumnStyles.Add(colCaixasM)
        tableGrelhaProdutos.GridColumnStyles.Add(colQtd)
        tableGrelhaProdutos.GridColumnStyles.Add(colunid)
        tableGrelhaProdutos.GridColumnStyles.Add(colArmOri)
        tableGrelhaProdutos.GridColumnStyles.Add(colLocOri)
        tableGrelhaProdutos.GridColumnStyles.Add(colArmDes)
        tableGrelhaProdutos.GridColumnStyles.Add(colLocDes)

        oTransferencia.GrelhaProdutos.TableStyles.Add(tableGrelhaProdutos)

        ' The summary grid gets its own column objects with shorter warehouse headers, and it has
        ' no line or box M column.
        colArmOri1.HeaderText = "A.Ori."
        colArmOri1.MappingName = "ArmOrigem"
        colArmOri1.Width = 35
        colArmDes1.HeaderText = "A.Des."
        colArmDes1.MappingName = "ArmDest"
        colArmDes1.Width = 35
        colProduto1.HeaderText = "Produto"
        colProduto1.MappingName = "CodProdOrigem"
        colProduto1.Width = 40
        colDescricao1.HeaderText = "Descrição"
        colDescricao1.MappingName = "DescProduto"
        colDescricao1.Width = 100
        colLotes1.HeaderText = "Lote"
        colLotes1.MappingName = "LoteOrigem"
        colLotes1.Width = 70
        colVol1.HeaderText = "Vol."
        colVol1.MappingName = "Volumes"
        colVol1.Width = 40
        colQtd1.HeaderText = "Qtd."
        colQtd1.MappingName = "QtdOrigem"
        colQtd1.Width = 40
        colunid1.HeaderText = "U.M."
        colunid1.MappingName = "UnidStk"
        colunid1.Width = 40
        colLocOri1.HeaderText = "Loc. Ori."
        colLocOri1.MappingName = "Local"
        colLocOri1.Width = 35
        colLocDes1.HeaderText = "Loc. Des."
        colLocDes1.MappingName = "LocalDest"
        colLocDes1.Width = 35

        dtResumoTransferencia = CType(oTransferencia.grelhaResumo.DataSource, DataTable)

        oTransferencia.grelhaResumo.TableStyles.Clear()

        Dim tableResumo As New DataGridTableStyle
        ' The mapping follows the summary table's own name, which can differ from the products
        ' table's name.
        tableResumo.MappingName = dtResumoTransferencia.TableName

        tableResumo.GridColumnStyles.Add(colDescricao1)
        tableResumo.GridColumnStyles.Add(colProduto1)
        tableResumo.GridColumnStyles.Add(colLotes1)
        tableResumo.GridColumnStyles.Add(colVol1)
        tableResumo.GridColumnStyles.Add(colQtd1)
        tableResumo.GridColumnStyles.Add(colunid1)
        tableResumo.GridColumnStyles.Add(colArmOri1)
        tableResumo.GridColumnStyles.Add(colArmDes1)
        tableResumo.GridColumnStyles.Add(colLocOri1)
        tableResumo.GridColumnStyles.Add(colLocDes1)

        oTransferencia.grelhaResumo.TableStyles.Add(tableResumo)
        ' The graphics object created at the start is released here.
        oGrafico.Dispose()

    End Sub

    ''' <summary>
    ''' Handles a tap on a product line. It asks for confirmation, cancels that line of the transfer
    ''' by its line number, and reloads the grids.
    ''' </summary>
    Public Sub TRA_SeleccionadoGrelhaProdutos(ByVal oTransferencia As frmTransferencia, ByVal iPos As Integer)

        Dim dblQtd As Double
        Dim dtSeleccao As DataTable = Nothing
        Dim oResultadoOperacao As New sttResultadoOperacao

        dtSeleccao = CType(oTransferencia.GrelhaProdutos.DataSource, DataTable)
        ' A negative position or an empty table does nothing.
        If iPos >= 0 And dtSeleccao.Rows.Count > 0 Then

            Dim strProduto As String
            Dim iLinha As Integer

            ' Cells are read by position (0, 2 and 6), so the values depend on the column order
            ' set in TRA_GrelhaProdutosAplicaEstilo. Appending "" lets an empty cell read as 0 or
            ' an empty string.
            iLinha = CInt(Val(oTransferencia.GrelhaProdutos(iPos, 0) & ""))
            strProduto = Trim(oTransferencia.GrelhaProdutos(iPos, 2) & "")
            dblQtd = Val(oTransferencia.GrelhaProdutos(iPos, 6) & "")

            ' Only an explicit Yes cancels the line.
            If MsgBox("Deseja anular a linha de transferência do produto " & strProduto & " com quantidade " & dblQtd & "?", MsgBoxStyle.YesNo, gstrTitulo) = MsgBoxResult.Yes Then
                'anular linha
                oResultadoOperacao = wsServicoLogisticaDortano.TRA_AnularLinhaTransferencia(gstrUtilizador, gstrPalavraChave, oTransferencia.txtTransferencia.Text, iLinha)
                If oResultadoOperacao.Resultado = ResultadoOperacao.Sucesso Then
                    ' The reload also moves the form to the product or quantity step, as after a
                    ' registration.
                    TRA_ActualizaDadosDaTransferencia(oTransferencia)

                ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Cancelado Then

                    MsgBox(PreparaCancelado(oResultadoOperacao.Mensagem), MsgBoxStyle.Critical, gstrTitulo)

                ElseIf oResultadoOperacao.Resultado = ResultadoOperacao.Excepcao Then

                    MsgBox(PreparaExcepcao(oResultadoOperacao.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Refuses a transfer whose origin and destination are the same warehouse and location pair.
    ''' Returns Cancelado after showing the error, or Sucesso otherwise.
    ''' </summary>
    Private Function TRA_ValidaArmLocal(ByVal oTransferencia As frmTransferencia) As sttResultadoOperacao

        ' The function's result is built through its own name, starting as Sucesso.
        TRA_ValidaArmLocal = New wsLogisticaDortano.sttResultadoOperacao
        TRA_ValidaArmLocal.Resultado = ResultadoOperacao.Sucesso

        'Pedir produto
        'Verificar se o arm/local de destino é igual ao arm/Local de Origem
        If oTransferencia.txtArmOrigem.Text = oTransferencia.txtArmDestino.Text And oTransferencia.txtLocalOrigem.Text = oTransferencia.txtLocalDestino.Text And (oTransferencia.txtArmOrigem.Text <> "" Or oTransferencia.txtArmDestino.Text <> "" Or oTransferencia.txtLocalOrigem.Text <> "" Or oTransferencia.txtLocalDestino.Text <> "") Then
            TRA_ValidaArmLocal.Resultado = ResultadoOperacao.Cancelado
            TRA_MostraMensagem("O armazém/local de origem não pode ser igual ao armazém/local de destino!", enu_TIPOMSG.intErro, oTransferencia)
        End If

    End Function


End Module
