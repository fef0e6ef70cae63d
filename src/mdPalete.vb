''' <summary>
''' The step logic of the screen that breaks down pallets: the form's intAccao holds the current
''' step, and each reading is validated before the step moves on; a complete line is registered in
''' the pallet document.
''' </summary>
Module mdPalete

    'Passos do ecrã (intAccao); o serviço recebe-os como iAtalho em PAL_ObtemDadosSeleccao
    Public Const PAL_ACCAO_DATA As Integer = 1
    Public Const PAL_ACCAO_PALETE As Integer = 2
    Public Const PAL_ACCAO_PRODUTO As Integer = 3
    Public Const PAL_ACCAO_LOTE As Integer = 4
    Public Const PAL_ACCAO_VOLUMES As Integer = 5
    Public Const PAL_ACCAO_CAIXAM As Integer = 6
    Public Const PAL_ACCAO_QTD As Integer = 7

    'Atalhos de uma letra
    Public Const PAL_ATALHO_VOLTAR As String = "V"
    Public Const PAL_ATALHO_LIMPAR As String = "L"
    Public Const PAL_ATALHO_FIM As String = "F"
    Public Const PAL_ATALHO_REABRIR As String = "R"
    Public Const PAL_ATALHO_SAIR As String = "S"

    ''' <summary>
    ''' Processes one reading for the current step: on success it fills the step's field and moves
    ''' on; a refused reading leaves the step as it was. A single letter is a shortcut; an empty
    ''' document opens a new one.
    ''' </summary>
    Public Sub PAL_ValidaLeitura(ByVal oPalete As frmPalete)
        Dim oResultado As New sttResultadoOperacao
        oResultado.Resultado = ResultadoOperacao.Sucesso

        oPalete.txtLeitura.Text = UCase(Trim(oPalete.txtLeitura.Text))
        If Len(oPalete.txtLeitura.Text) = 1 And Not IsNumeric(oPalete.txtLeitura.Text) Then
            PAL_TrataFuncao(oPalete.txtLeitura.Text, oPalete)
            If Not oPalete.IsDisposed Then oPalete.txtLeitura.SelectAll()
            Exit Sub
        End If
        If oPalete.txtLeitura.Text = "" And oPalete.intAccao <> PAL_ACCAO_PALETE Then Exit Sub

        Select Case oPalete.intAccao
            Case PAL_ACCAO_DATA
                If DataDoEcra(oPalete.txtLeitura.Text, "dd-MM-yyyy") <> Nothing Then
                    oPalete.txtData.Text = oPalete.txtLeitura.Text
                    oPalete.calData.Visible = False
                    PAL_TrataFuncao(PAL_ACCAO_PALETE, oPalete)
                    MostraMensagem(oPalete.lblMensagem, "", enu_TIPOMSG.intSucesso)
                Else
                    MostraMensagem(oPalete.lblMensagem, "Data incorrecta! Exemplo: 31-12-2026", enu_TIPOMSG.intErro)
                End If

            Case PAL_ACCAO_PALETE
                oResultado = PAL_CarregaPalete(oPalete, oPalete.txtLeitura.Text)
                If oResultado.Resultado = ResultadoOperacao.Sucesso Then PAL_TrataFuncao(PAL_ACCAO_PRODUTO, oPalete)

            Case PAL_ACCAO_PRODUTO
                oResultado = PAL_ValidaProduto(oPalete)

            Case PAL_ACCAO_LOTE
                oResultado = PAL_ValidaLote(oPalete, oPalete.txtLeitura.Text)
                If oResultado.Resultado = ResultadoOperacao.Sucesso Then PAL_Seguinte(oPalete)

            Case PAL_ACCAO_VOLUMES
                If IsNumeric(oPalete.txtLeitura.Text) Then
                    oPalete.txtVolumes.Text = oPalete.txtLeitura.Text
                    If oPalete.blnTemVariasCaixasM And oPalete.txtCaixaM.Text = "" Then
                        PAL_TrataFuncao(PAL_ACCAO_CAIXAM, oPalete)
                    Else
                        ' Quantity is the box's quantity times the volumes: 12 × 3 = 36.
                        oPalete.txtQtd.Text = oPalete.dblQtdCaixaM * Val(oPalete.txtVolumes.Text)
                        PAL_TrataFuncao(PAL_ACCAO_QTD, oPalete)
                    End If
                    MostraMensagem(oPalete.lblMensagem, "", enu_TIPOMSG.intSucesso)
                Else
                    MostraMensagem(oPalete.lblMensagem, "Nº de volumes incorrecto! Exemplo: 3", enu_TIPOMSG.intErro)
                End If

            Case PAL_ACCAO_CAIXAM
                Dim strCaixaM As String = oPalete.txtLeitura.Text
                oResultado = wsServicoLogisticaDortano.ValidaCaixaM(gstrUtilizador, gstrPalavraChave, oPalete.txtProduto.Text, strCaixaM, oPalete.strDescCaixaM, oPalete.dblQtdCaixaM, oPalete.strCodBarras)
                If oResultado.Resultado = ResultadoOperacao.Sucesso Then
                    oPalete.txtCaixaM.Text = strCaixaM
                    oPalete.txtQtd.Text = oPalete.dblQtdCaixaM * Val(oPalete.txtVolumes.Text)
                    PAL_TrataFuncao(PAL_ACCAO_QTD, oPalete)
                End If

            Case PAL_ACCAO_QTD
                If IsNumeric(oPalete.txtLeitura.Text) And Val(oPalete.txtLeitura.Text) > 0 Then
                    oPalete.txtQtd.Text = oPalete.txtLeitura.Text
                    PAL_RegistarLinha(oPalete)
                Else
                    MostraMensagem(oPalete.lblMensagem, "Quantidade incorrecta! Exemplo: 2345.67", enu_TIPOMSG.intErro)
                End If
        End Select

        MostraResultado(oResultado)
        oPalete.txtLeitura.SelectAll()
    End Sub

    ''' <summary>
    ''' Reads a pallet document into the screen: its state, date and lines. An empty number opens a
    ''' new document on the screen's date.
    ''' </summary>
    Private Function PAL_CarregaPalete(ByVal oPalete As frmPalete, ByVal strDocumento As String) As sttResultadoOperacao
        Dim strSerie As String = gstr_PAL_SeriePalete
        Dim strDescEstado As String = ""
        Dim dtmData As Date = DataDoEcra(oPalete.txtData.Text, "dd-MM-yyyy")
        Dim dtmDataProducao, dtmDataValidade As Date
        Dim strProduto As String = "", strDescProduto As String = "", strLote As String = ""
        Dim dsProdutos As New DataSet
        Dim dsResumo As New DataSet

        PAL_CarregaPalete = wsServicoLogisticaDortano.PAL_ValidaPalete(gstrUtilizador, gstrPalavraChave, strSerie, strDocumento, oPalete.strEstadoPalete, strDescEstado, dtmData, strProduto, strDescProduto, strLote, dtmDataProducao, dtmDataValidade, dsProdutos, dsResumo)
        If PAL_CarregaPalete.Resultado = ResultadoOperacao.Sucesso Then
            oPalete.txtPalete.Text = strDocumento
            oPalete.lblEstado.Text = strDescEstado
            oPalete.txtData.Text = Format(dtmData, "dd-MM-yyyy")
            oPalete.GrelhaProdutos.DataSource = dsProdutos.Tables(0)
            oPalete.GrelhaResumo.DataSource = dsResumo.Tables(0)
            MostraMensagem(oPalete.lblMensagem, "Doc. " & strDocumento & " - " & strDescEstado, enu_TIPOMSG.intSucesso)
        End If
    End Function

    ''' <summary>
    ''' A product code, or a label taken apart by InterpretaEtiqueta; a lot, dates or quantity that
    ''' the label carries are taken too.
    ''' </summary>
    Private Function PAL_ValidaProduto(ByVal oPalete As frmPalete) As sttResultadoOperacao
        Dim strLeitura As String = oPalete.txtLeitura.Text
        Dim strProduto As String = strLeitura
        Dim strLote As String = ""
        Dim strQtd As String = ""
        Dim strVolumes As String = ""

        PAL_ValidaProduto = New sttResultadoOperacao
        PAL_ValidaProduto.Resultado = ResultadoOperacao.Sucesso
        If LeituraDeEtiqueta(strLeitura) Then
            PAL_ValidaProduto = InterpretaEtiqueta(strLeitura, strProduto, strLote, Nothing, Nothing, strQtd, strVolumes)
        End If
        If PAL_ValidaProduto.Resultado = ResultadoOperacao.Sucesso Then
            PAL_ValidaProduto = wsServicoLogisticaDortano.ValidaProdutoOrigemInterna(gstrUtilizador, gstrPalavraChave, strProduto, "", oPalete.strTipoProduto, oPalete.iPesoLiquidoEscorrido, oPalete.dblPercentagemAgua, 0, oPalete.strUnidStk, oPalete.strDescProduto1, oPalete.strDescProduto2, oPalete.strDescProduto3, oPalete.strDescProduto4, oPalete.strDescProduto5, oPalete.blnTemCaixasM, oPalete.blnTemVariasCaixasM, oPalete.txtCaixaM.Text, oPalete.strDescCaixaM, oPalete.dblQtdCaixaM, oPalete.strCodBarras, oPalete.blnTemLote, 0, oPalete.intPesoVariavel, "")
        End If
        If PAL_ValidaProduto.Resultado = ResultadoOperacao.Sucesso Then
            oPalete.txtProduto.Text = strProduto
            If UCase(oPalete.strUnidStk) = "KG" Then
                oPalete.lblQtd.Text = "Peso"
            Else
                oPalete.lblQtd.Text = "Qtd."
            End If
            MostraMensagem(oPalete.lblMensagem, strProduto & " - " & oPalete.strDescProduto1 & " " & oPalete.strDescProduto2 & " " & oPalete.strDescProduto3, enu_TIPOMSG.intSucesso)
            If strLote <> "" Then PAL_ValidaProduto = PAL_ValidaLote(oPalete, strLote)
        End If
        If PAL_ValidaProduto.Resultado = ResultadoOperacao.Sucesso Then
            oPalete.txtQtd.Text = strQtd
            oPalete.txtVolumes.Text = strVolumes
            PAL_Seguinte(oPalete)
        End If
    End Function

    ''' <summary>A lot of the product, with its production ("Congelação") and validity dates.</summary>
    Private Function PAL_ValidaLote(ByVal oPalete As frmPalete, ByVal strLote As String) As sttResultadoOperacao
        Dim dtmDataProducao, dtmDataValidade As Date

        PAL_ValidaLote = wsServicoLogisticaDortano.ValidaLote(gstrUtilizador, gstrPalavraChave, oPalete.txtProduto.Text, strLote, dtmDataProducao, dtmDataValidade, oPalete.strImpValidade)
        If PAL_ValidaLote.Resultado = ResultadoOperacao.Sucesso Then
            oPalete.txtLote.Text = strLote
            oPalete.txtDataProducao.Text = Format(dtmDataProducao, "dd-MM-yyyy")
            oPalete.txtDataValidade.Text = Format(dtmDataValidade, "dd-MM-yyyy")
        End If
    End Function

    ''' <summary>
    ''' After the product or its lot: the lot where the product has one and it is missing, else the
    ''' registration where the quantity is known, else the volumes (products in boxes) or quantity.
    ''' </summary>
    Private Sub PAL_Seguinte(ByVal oPalete As frmPalete)
        If oPalete.blnTemLote And oPalete.txtLote.Text = "" Then
            PAL_TrataFuncao(PAL_ACCAO_LOTE, oPalete)
        ElseIf Val(oPalete.txtQtd.Text) > 0 Then
            PAL_RegistarLinha(oPalete)
        ElseIf oPalete.blnTemCaixasM And oPalete.txtVolumes.Text = "" Then
            PAL_TrataFuncao(PAL_ACCAO_VOLUMES, oPalete)
        Else
            PAL_TrataFuncao(PAL_ACCAO_QTD, oPalete)
        End If
    End Sub

    ''' <summary>Registers the line on the screen in the document, then reloads it and asks for the next product.</summary>
    Private Sub PAL_RegistarLinha(ByVal oPalete As frmPalete)
        Dim oResultado As sttResultadoOperacao

        oResultado = wsServicoLogisticaDortano.PAL_CriarAlterarPalete(gstrUtilizador, gstrPalavraChave, oPalete.txtPalete.Text, oPalete.txtProduto.Text, oPalete.txtLote.Text, Val(oPalete.txtVolumes.Text), oPalete.txtCaixaM.Text, Val(oPalete.txtQtd.Text), gstr_PAL_SeriePalete)
        If oResultado.Resultado = ResultadoOperacao.Sucesso Then
            PAL_CarregaPalete(oPalete, CStr(oResultado.ValorRetorno))
            PAL_TrataFuncao(PAL_ACCAO_PRODUTO, oPalete)
            MostraMensagem(oPalete.lblMensagem, "Registo introduzido com sucesso!", enu_TIPOMSG.intSucesso)
        Else
            MostraResultado(oResultado)
        End If
    End Sub

    ''' <summary>Annuls, once confirmed, the line chosen in the products grid.</summary>
    Public Sub PAL_SeleccionadoGrelhaProdutos(ByVal oPalete As frmPalete, ByVal iPos As Integer)
        Dim dtProdutos As DataTable = CType(oPalete.GrelhaProdutos.DataSource, DataTable)
        Dim oResultado As sttResultadoOperacao

        If iPos < 0 Or iPos >= dtProdutos.DefaultView.Count Then Exit Sub
        Dim oLinha As DataRowView = dtProdutos.DefaultView(iPos)
        If MsgBox("Deseja anular a linha do produto " & oLinha("Produto") & " com quantidade " & oLinha("Qtd") & "?", MsgBoxStyle.YesNo, gstrTitulo) = MsgBoxResult.Yes Then
            oResultado = wsServicoLogisticaDortano.PAL_AnularLinhaPalete(gstrUtilizador, gstrPalavraChave, oPalete.txtPalete.Text, CInt(Val(oLinha("Linha"))))
            If oResultado.Resultado = ResultadoOperacao.Sucesso Then
                PAL_CarregaPalete(oPalete, oPalete.txtPalete.Text)
            Else
                MostraResultado(oResultado)
            End If
        End If
    End Sub

    ''' <summary>After finishing or reopening: the document's new state, or the service's message.</summary>
    Private Sub PAL_MudaEstado(ByVal oPalete As frmPalete, ByVal oResultado As sttResultadoOperacao, ByVal strMensagem As String)
        If oResultado.Resultado = ResultadoOperacao.Sucesso Then
            PAL_CarregaPalete(oPalete, oPalete.txtPalete.Text)
            PAL_TrataFuncao(PAL_ACCAO_PALETE, oPalete)
            MostraMensagem(oPalete.lblMensagem, strMensagem, enu_TIPOMSG.intSucesso)
        Else
            MostraResultado(oResultado)
        End If
    End Sub

    ''' <summary>
    ''' A step (sets the reading's caption, intAccao and the reading from the step's field; the
    ''' product step clears the product's fields) or a one-letter shortcut.
    ''' </summary>
    Public Sub PAL_TrataFuncao(ByVal strFuncao As String, ByVal oPalete As frmPalete)
        If strFuncao = PAL_ATALHO_SAIR Then
            oPalete.Close()
            Exit Sub
        ElseIf strFuncao = PAL_ATALHO_VOLTAR Then
            PAL_VoltarAtras(oPalete)
        ElseIf strFuncao = PAL_ATALHO_LIMPAR Then
            PAL_LimpaCampos(oPalete)
        ElseIf strFuncao = PAL_ATALHO_FIM Then
            PAL_MudaEstado(oPalete, wsServicoLogisticaDortano.PAL_FinalizaPalete(gstrUtilizador, gstrPalavraChave, oPalete.txtPalete.Text), "Doc. " & oPalete.txtPalete.Text & " finalizado!")
        ElseIf strFuncao = PAL_ATALHO_REABRIR Then
            PAL_MudaEstado(oPalete, wsServicoLogisticaDortano.PAL_ReaberturaPalete(gstrUtilizador, gstrPalavraChave, oPalete.txtPalete.Text), "Doc. " & oPalete.txtPalete.Text & " reaberto!")
        ElseIf Not IsNumeric(strFuncao) Then
            oPalete.txtLeitura.Text = ""
        Else
            oPalete.intAccao = CInt(strFuncao)
            oPalete.picSel.Visible = Not {PAL_ACCAO_DATA, PAL_ACCAO_VOLUMES, PAL_ACCAO_QTD}.Contains(oPalete.intAccao)
            Select Case oPalete.intAccao
                Case PAL_ACCAO_DATA
                    PAL_Passo(oPalete, "Data", oPalete.txtData)
                Case PAL_ACCAO_PALETE
                    PAL_Passo(oPalete, "Doc.", oPalete.txtPalete)
                Case PAL_ACCAO_PRODUTO
                    For Each oCampo As TextBox In {oPalete.txtProduto, oPalete.txtLote, oPalete.txtDataProducao, oPalete.txtDataValidade, oPalete.txtVolumes, oPalete.txtCaixaM, oPalete.txtQtd}
                        oCampo.Text = ""
                    Next
                    oPalete.blnTemLote = True
                    PAL_Passo(oPalete, "Produto", oPalete.txtProduto)
                Case PAL_ACCAO_LOTE
                    PAL_Passo(oPalete, "Lote", oPalete.txtLote)
                Case PAL_ACCAO_VOLUMES
                    PAL_Passo(oPalete, "Volumes", oPalete.txtVolumes)
                Case PAL_ACCAO_CAIXAM
                    PAL_Passo(oPalete, "Caixa M.", oPalete.txtCaixaM)
                Case PAL_ACCAO_QTD
                    PAL_Passo(oPalete, oPalete.lblQtd.Text, oPalete.txtQtd)
            End Select
        End If
        PAL_MudaCorComponente(oPalete)
    End Sub

    Private Sub PAL_Passo(ByVal oPalete As frmPalete, ByVal strLegenda As String, ByVal txtCampo As TextBox)
        oPalete.lblLeitura.Text = strLegenda
        oPalete.txtLeitura.Text = txtCampo.Text
        oPalete.txtLeitura.SelectAll()
    End Sub

    ''' <summary>Moves one step back along the path that PAL_ValidaLeitura goes forward.</summary>
    Public Sub PAL_VoltarAtras(ByVal oPalete As frmPalete)
        MostraMensagem(oPalete.lblMensagem, "", enu_TIPOMSG.intSucesso)
        Select Case oPalete.intAccao
            Case PAL_ACCAO_PALETE, PAL_ACCAO_PRODUTO, PAL_ACCAO_LOTE, PAL_ACCAO_CAIXAM
                PAL_TrataFuncao(oPalete.intAccao - 1, oPalete)
            Case PAL_ACCAO_VOLUMES, PAL_ACCAO_QTD
                If oPalete.intAccao = PAL_ACCAO_QTD And oPalete.blnTemCaixasM Then
                    PAL_TrataFuncao(PAL_ACCAO_VOLUMES, oPalete)
                Else
                    If oPalete.blnTemLote Then
                        PAL_TrataFuncao(PAL_ACCAO_LOTE, oPalete)
                    Else
                        PAL_TrataFuncao(PAL_ACCAO_PRODUTO, oPalete)
                    End If
                End If
        End Select
        oPalete.txtLeitura.SelectAll()
    End Sub

    ''' <summary>Clears every field and empties both grids: the screen asks for a date.</summary>
    Public Sub PAL_LimpaCampos(ByVal oPalete As frmPalete)
        For Each oCampo As TextBox In {oPalete.txtData, oPalete.txtPalete, oPalete.txtProduto, oPalete.txtLote, oPalete.txtDataProducao, oPalete.txtDataValidade, oPalete.txtVolumes, oPalete.txtCaixaM, oPalete.txtQtd, oPalete.txtLeitura}
            oCampo.Text = ""
        Next
        oPalete.lblEstado.Text = "Novo Doc."
        oPalete.strEstadoPalete = ""
        oPalete.blnTemCaixasM = False
        oPalete.blnTemVariasCaixasM = False
        oPalete.blnTemLote = True
        ' Empty tables, not Nothing: the form's Load moves the focus through the products grid, and
        ' Mono's DataGrid fails when the focus leaves it unbound.
        oPalete.GrelhaProdutos.DataSource = New DataTable
        oPalete.GrelhaResumo.DataSource = New DataTable
        oPalete.calData.Visible = False

        oPalete.lblLeitura.Text = "Data"
        oPalete.intAccao = PAL_ACCAO_DATA
        oPalete.picSel.Visible = False
        oPalete.lblMensagem.Text = ""
    End Sub

    ''' <summary>The field of the current step is shown selected; the box of a product with a single one, unavailable.</summary>
    Public Sub PAL_MudaCorComponente(ByVal oPalete As frmPalete)
        oPalete.txtData.BackColor = CORFUNDO_NORMAL
        oPalete.txtPalete.BackColor = CORFUNDO_NORMAL
        oPalete.txtProduto.BackColor = CORFUNDO_NORMAL
        oPalete.txtLote.BackColor = CORFUNDO_NORMAL
        oPalete.txtVolumes.BackColor = CORFUNDO_NORMAL
        oPalete.txtCaixaM.BackColor = CORFUNDO_NORMAL
        oPalete.txtQtd.BackColor = CORFUNDO_NORMAL

        If oPalete.intAccao = PAL_ACCAO_DATA Then
            oPalete.txtData.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oPalete.intAccao = PAL_ACCAO_PALETE Then
            oPalete.txtPalete.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oPalete.intAccao = PAL_ACCAO_PRODUTO Then
            oPalete.txtProduto.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oPalete.intAccao = PAL_ACCAO_LOTE Then
            oPalete.txtLote.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oPalete.intAccao = PAL_ACCAO_VOLUMES Then
            oPalete.txtVolumes.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oPalete.intAccao = PAL_ACCAO_CAIXAM Then
            oPalete.txtCaixaM.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oPalete.intAccao = PAL_ACCAO_QTD Then
            oPalete.txtQtd.BackColor = CORFUNDO_SELECCIONADO
        End If
        If Not oPalete.blnTemVariasCaixasM Then oPalete.txtCaixaM.BackColor = CORFUNDO_INDISPONIVEL
    End Sub

    ''' <summary>
    ''' Opens the selection list of the current step, filtered by the reading: with F1/F3 only the
    ''' open documents and the lots within validity, with F2/F4 all of them. The pick is then
    ''' validated as a reading.
    ''' </summary>
    Public Sub PAL_MostraSeleccao(ByVal oPalete As frmPalete, ByVal blnSoAbertas As Boolean, ByVal blnValidadeNaoUltrapassada As Boolean)
        Dim oResultado As sttResultadoOperacao
        Dim dsSeleccao As New DataSet

        If Not oPalete.picSel.Visible Then Exit Sub
        oResultado = wsServicoLogisticaDortano.PAL_ObtemDadosSeleccao(gstrUtilizador, gstrPalavraChave, oPalete.intAccao, oPalete.txtProduto.Text, oPalete.txtLeitura.Text, blnSoAbertas, blnValidadeNaoUltrapassada, dsSeleccao)
        If oResultado.Resultado = ResultadoOperacao.Sucesso Then
            Dim frmSel As New frmSel
            frmSel.dtSeleccao = dsSeleccao.Tables(0)
            frmSel.ShowDialog()
            frmSel.Dispose()

            oPalete.txtLeitura.Text = Trim(strRetorna)
            If strRetorna <> "" Then oPalete.frmPalete_KeyDown(Nothing, New KeyEventArgs(Keys.Enter))
            oPalete.txtLeitura.Focus()
        Else
            MostraResultado(oResultado)
        End If
        oPalete.txtLeitura.SelectAll()
    End Sub

End Module
