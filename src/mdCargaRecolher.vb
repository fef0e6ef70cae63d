''' <summary>
''' The step logic of the screen that picks a load: the form's intAccao holds the current step, and
''' each reading is validated against the service before the step moves on; a complete line is
''' registered in the load.
''' </summary>
Module mdCargaRecolher

    'Passos do ecrã (intAccao); o serviço recebe-os como iAtalho em CAR_REC_ObtemDadosSeleccao
    Public Const CAR_REC_ACCAO_CARGA As Integer = 1
    ''' <summary>
    ''' The values are consecutive. CAR_REC_VoltarAtras subtracts 1 for several steps, so Encomenda
    ''' 2 returns to Carga 1 and Caixa M. 9 returns to Volumes 8.
    ''' </summary>
    Public Const CAR_REC_ACCAO_ENCOMENDA As Integer = 2
    Public Const CAR_REC_ACCAO_REQUISICAO As Integer = 3
    Public Const CAR_REC_ACCAO_ARMAZEM As Integer = 4
    Public Const CAR_REC_ACCAO_LOCAL As Integer = 5
    Public Const CAR_REC_ACCAO_PRODUTO As Integer = 6
    Public Const CAR_REC_ACCAO_LOTE As Integer = 7
    Public Const CAR_REC_ACCAO_VOLUMES As Integer = 8
    Public Const CAR_REC_ACCAO_CAIXAM As Integer = 9
    Public Const CAR_REC_ACCAO_QTD As Integer = 10

    'Atalhos de uma letra
    Public Const CAR_REC_ATALHO_VOLTAR As String = "V"
    ''' <summary>
    ''' These letters are matched only when the whole reading is one non-digit character. Any other
    ''' such character just clears the reading.
    ''' </summary>
    Public Const CAR_REC_ATALHO_LIMPAR As String = "L"
    Public Const CAR_REC_ATALHO_FINALIZAR As String = "F"
    Public Const CAR_REC_ATALHO_REABRIR As String = "R"
    Public Const CAR_REC_ATALHO_SAIR As String = "S"

    ''' <summary>
    ''' Processes one reading for the current step: on success it fills the step's field and moves
    ''' on; a refused reading leaves the step as it was. A single letter is a shortcut; the
    ''' requisition may be left empty.
    ''' </summary>
    Public Sub CAR_REC_ValidaLeitura(ByVal oRecolha As frmCargaRecolher)
        Dim oResultado As New sttResultadoOperacao
        ' Starting from success matters: the requisition, volumes and quantity steps call no
        ' service, and they reach the MostraResultado at the end with this value.
        oResultado.Resultado = ResultadoOperacao.Sucesso

        ' The text is trimmed and upper-cased in place, so " f " becomes the shortcut F.
        oRecolha.txtLeitura.Text = UCase(Trim(oRecolha.txtLeitura.Text))
        If Len(oRecolha.txtLeitura.Text) = 1 And Not IsNumeric(oRecolha.txtLeitura.Text) Then
            CAR_REC_TrataFuncao(oRecolha.txtLeitura.Text, oRecolha)
            ' The S shortcut closes the screen, so the reading is selected only while the form has
            ' not been disposed.
            If Not oRecolha.IsDisposed Then oRecolha.txtLeitura.SelectAll()
            Exit Sub
        End If
        ' An empty reading is ignored at every step except the requisition, where it is accepted
        ' and leaves the requisition empty.
        If oRecolha.txtLeitura.Text = "" And oRecolha.intAccao <> CAR_REC_ACCAO_REQUISICAO Then Exit Sub

        Select Case oRecolha.intAccao
            Case CAR_REC_ACCAO_CARGA
                ' If the load is found, the order step follows. If not, the step stays at the load
                ' and the service's message is shown at the end.
                oResultado = CAR_REC_CarregaCarga(oRecolha, oRecolha.txtLeitura.Text)
                If oResultado.Resultado = ResultadoOperacao.Sucesso Then CAR_REC_TrataFuncao(CAR_REC_ACCAO_ENCOMENDA, oRecolha)

            Case CAR_REC_ACCAO_ENCOMENDA
                Dim strEncomenda As String = oRecolha.txtLeitura.Text
                ' The order is checked with the load number and the order series from the
                ' settings. On refusal the step stays where it is.
                oResultado = wsServicoLogisticaDortano.CAR_REC_ValidaEncomenda(gstrUtilizador, gstrPalavraChave, oRecolha.txtCarga.Text, gstr_CAR_SerieEncomenda, strEncomenda)
                If oResultado.Resultado = ResultadoOperacao.Sucesso Then
                    oRecolha.txtEncomenda.Text = strEncomenda
                    CAR_REC_TrataFuncao(CAR_REC_ACCAO_REQUISICAO, oRecolha)
                End If

            Case CAR_REC_ACCAO_REQUISICAO
                ' The requisition is not checked: any text, or none, is copied and the warehouse
                ' step follows.
                oRecolha.txtRequisicao.Text = oRecolha.txtLeitura.Text
                CAR_REC_TrataFuncao(CAR_REC_ACCAO_ARMAZEM, oRecolha)

            Case CAR_REC_ACCAO_ARMAZEM
                Dim strArmazem As String = oRecolha.txtLeitura.Text
                ' Besides the description, the call gives the blnValidaLocal value, which decides
                ' below whether this warehouse has a location step.
                oResultado = wsServicoLogisticaDortano.CAR_REC_ValidaArmazem(gstrUtilizador, gstrPalavraChave, strArmazem, oRecolha.strDescArmazem, oRecolha.blnValidaLocal)
                If oResultado.Resultado = ResultadoOperacao.Sucesso Then
                    ' A location belongs to its warehouse. A different warehouse clears it, while
                    ' reading the same warehouse again, e.g. after going back, keeps it.
                    If strArmazem <> oRecolha.txtArmazem.Text Then oRecolha.txtLocal.Text = ""
                    oRecolha.txtArmazem.Text = strArmazem
                    If oRecolha.blnValidaLocal Then
                        CAR_REC_TrataFuncao(CAR_REC_ACCAO_LOCAL, oRecolha)
                    Else
                        CAR_REC_TrataFuncao(CAR_REC_ACCAO_PRODUTO, oRecolha)
                    End If
                    MostraMensagem(oRecolha.lblMensagem, strArmazem & " - " & oRecolha.strDescArmazem, enu_TIPOMSG.intSucesso)
                End If

            Case CAR_REC_ACCAO_LOCAL
                Dim strLocal As String = oRecolha.txtLeitura.Text
                ' The location is checked within the warehouse on screen.
                oResultado = wsServicoLogisticaDortano.CAR_REC_ValidaLocal(gstrUtilizador, gstrPalavraChave, oRecolha.txtArmazem.Text, strLocal, oRecolha.strDescLocal)
                If oResultado.Resultado = ResultadoOperacao.Sucesso Then
                    oRecolha.txtLocal.Text = strLocal
                    CAR_REC_TrataFuncao(CAR_REC_ACCAO_PRODUTO, oRecolha)
                    MostraMensagem(oRecolha.lblMensagem, strLocal & " - " & oRecolha.strDescLocal, enu_TIPOMSG.intSucesso)
                End If

            Case CAR_REC_ACCAO_PRODUTO
                ' CAR_REC_ValidaProduto moves the step itself, through CAR_REC_Seguinte, so
                ' nothing else happens here.
                oResultado = CAR_REC_ValidaProduto(oRecolha)

            Case CAR_REC_ACCAO_LOTE
                oResultado = CAR_REC_ValidaLote(oRecolha, oRecolha.txtLeitura.Text)
                ' After a lot, CAR_REC_Seguinte picks the next step from the product's flags and
                ' from what is already filled in.
                If oResultado.Resultado = ResultadoOperacao.Sucesso Then CAR_REC_Seguinte(oRecolha)

            Case CAR_REC_ACCAO_VOLUMES
                If IsNumeric(oRecolha.txtLeitura.Text) Then
                    oRecolha.txtVolumes.Text = oRecolha.txtLeitura.Text
                    ' A product with several boxes whose box is still empty asks for the box.
                    ' Otherwise the box is known and the quantity can be derived.
                    If oRecolha.blnTemVariasCaixasM And oRecolha.txtCaixaM.Text = "" Then
                        CAR_REC_TrataFuncao(CAR_REC_ACCAO_CAIXAM, oRecolha)
                    Else
                        ' Quantity is the box's quantity times the volumes: 12 × 3 = 36.
                        oRecolha.txtQtd.Text = oRecolha.dblQtdCaixaM * Val(oRecolha.txtVolumes.Text)
                        CAR_REC_TrataFuncao(CAR_REC_ACCAO_QTD, oRecolha)
                    End If
                    MostraMensagem(oRecolha.lblMensagem, "", enu_TIPOMSG.intSucesso)
                Else
                    MostraMensagem(oRecolha.lblMensagem, "Nº de volumes incorrecto! Exemplo: 3", enu_TIPOMSG.intErro)
                End If

            Case CAR_REC_ACCAO_CAIXAM
                Dim strCaixaM As String = oRecolha.txtLeitura.Text
                ' The service gives the box's description, quantity per box and barcode through
                ' the form fields passed. This is why the quantity is recomputed right after.
                oResultado = wsServicoLogisticaDortano.CAR_REC_ValidaCaixaM(gstrUtilizador, gstrPalavraChave, oRecolha.txtProduto.Text, strCaixaM, oRecolha.strDescCaixaM, oRecolha.dblQtdCaixaM, oRecolha.strCodBarras)
                If oResultado.Resultado = ResultadoOperacao.Sucesso Then
                    oRecolha.txtCaixaM.Text = strCaixaM
                    ' The quantity uses the new box's quantity: a box of 6 and 4 volumes give 24.
                    oRecolha.txtQtd.Text = oRecolha.dblQtdCaixaM * Val(oRecolha.txtVolumes.Text)
                    ' The quantity step starts with this computed value in the reading, so Enter
                    ' alone accepts it.
                    CAR_REC_TrataFuncao(CAR_REC_ACCAO_QTD, oRecolha)
                End If

            Case CAR_REC_ACCAO_QTD
                ' Both checks are needed: "0" and "-2" are numeric but are refused by the second
                ' check.
                If IsNumeric(oRecolha.txtLeitura.Text) And Val(oRecolha.txtLeitura.Text) > 0 Then
                    oRecolha.txtQtd.Text = oRecolha.txtLeitura.Text
                    ' On success, registration moves back to the product step itself. On failure
                    ' the step stays at the quantity.
                    CAR_REC_RegistarRecolha(oRecolha)
                Else
                    MostraMensagem(oRecolha.lblMensagem, "Quantidade incorrecta! Exemplo: 2345.67", enu_TIPOMSG.intErro)
                End If
        End Select

        ' Every step that reached the Select ends here, so a refused service result from any step
        ' is reported once, after the step's own messages.
        MostraResultado(oResultado)
        oRecolha.txtLeitura.SelectAll()
    End Sub

    ''' <summary>
    ''' Reads a load into the screen: its distributor, vehicle, state and the warehouse and location
    ''' it picks from by default, then its grids.
    ''' </summary>
    Private Function CAR_REC_CarregaCarga(ByVal oRecolha As frmCargaRecolher, ByVal strCarga As String) As sttResultadoOperacao
        Dim strDescEstado As String = ""
        Dim strDistribuidor As String = ""
        Dim strViatura As String = ""
        Dim strArmazem As String = ""
        Dim strLocal As String = ""

        ' The function's own name holds the result. Besides the load's fields, the call returns a
        ' default warehouse and location and the blnValidaLocal flag, so those steps start filled.
        CAR_REC_CarregaCarga = wsServicoLogisticaDortano.CAR_REC_ValidaCarga(gstrUtilizador, gstrPalavraChave, gstr_CAR_SerieCarga, strCarga, oRecolha.strEstadoCarga, strDescEstado, strDistribuidor, oRecolha.strDescDistribuidor, strViatura, oRecolha.strDescViatura, oRecolha.strIdTransaccao, strArmazem, oRecolha.strDescArmazem, oRecolha.blnValidaLocal, strLocal, oRecolha.strDescLocal)
        If CAR_REC_CarregaCarga.Resultado = ResultadoOperacao.Sucesso Then
            ' txtCarga must be set before CAR_REC_RefrescaCarga runs, because that method does
            ' nothing while txtCarga is empty.
            oRecolha.txtCarga.Text = strCarga
            oRecolha.lblEstado.Text = strDescEstado
            oRecolha.txtDistribuidor.Text = strDistribuidor
            oRecolha.txtViatura.Text = strViatura
            oRecolha.txtArmazem.Text = strArmazem
            oRecolha.txtLocal.Text = strLocal
            CAR_REC_RefrescaCarga(oRecolha)
            MostraMensagem(oRecolha.lblMensagem, "Carga " & strCarga & " - " & strDescEstado, enu_TIPOMSG.intSucesso)
        End If
    End Function

    ''' <summary>
    ''' A product code, or a label taken apart by InterpretaEtiqueta: the product must be in the
    ''' order; a lot or quantity that the label carries is taken too.
    ''' </summary>
    Private Function CAR_REC_ValidaProduto(ByVal oRecolha As frmCargaRecolher) As sttResultadoOperacao
        Dim strLeitura As String = oRecolha.txtLeitura.Text
        ' A plain code is the product itself; only a label reading is taken apart.
        Dim strProduto As String = strLeitura
        Dim strLote As String = ""
        Dim strQtd As String = ""
        Dim strVolumes As String = ""

        CAR_REC_ValidaProduto = New sttResultadoOperacao
        ' Starting from success lets a plain code go straight to the service checks.
        CAR_REC_ValidaProduto.Resultado = ResultadoOperacao.Sucesso
        If LeituraDeEtiqueta(strLeitura) Then
            ' The label gives product, lot, quantity and volumes. Nothing is passed for two values
            ' this screen does not use.
            CAR_REC_ValidaProduto = InterpretaEtiqueta(strLeitura, strProduto, strLote, Nothing, Nothing, strQtd, strVolumes)
        End If
        If CAR_REC_ValidaProduto.Resultado = ResultadoOperacao.Sucesso Then
            ' Each check runs only while the previous one succeeded. This one checks the product
            ' in the warehouse. The form fields passed (unit, lot and box flags, box code and
            ' quantity, variable weight) are the ones the later steps read.
            CAR_REC_ValidaProduto = wsServicoLogisticaDortano.ValidaProdutoOrigemInterna(gstrUtilizador, gstrPalavraChave, strProduto, oRecolha.txtArmazem.Text, "", oRecolha.iPesoLiquidoEscorrido, oRecolha.dblPercentagemAgua, 0, oRecolha.strUnidStk, oRecolha.strDescProduto1, oRecolha.strDescProduto2, oRecolha.strDescProduto3, "", "", oRecolha.blnTemCaixasM, oRecolha.blnTemVariasCaixasM, oRecolha.txtCaixaM.Text, oRecolha.strDescCaixaM, oRecolha.dblQtdCaixaM, oRecolha.strCodBarras, oRecolha.blnTemLote, 0, oRecolha.intPesoVariavel, "")
        End If
        If CAR_REC_ValidaProduto.Resultado = ResultadoOperacao.Sucesso Then
            CAR_REC_ValidaProduto = wsServicoLogisticaDortano.CAR_REC_ValidaProduto(gstrUtilizador, gstrPalavraChave, oRecolha.txtCarga.Text, strProduto, oRecolha.txtEncomenda.Text, 0)
        End If
        If CAR_REC_ValidaProduto.Resultado = ResultadoOperacao.Sucesso Then
            oRecolha.txtProduto.Text = strProduto
            MostraMensagem(oRecolha.lblMensagem, strProduto & " - " & oRecolha.strDescProduto1 & " " & oRecolha.strDescProduto2 & " " & oRecolha.strDescProduto3, enu_TIPOMSG.intSucesso)
            ' A lot from the label is checked as if it were read at the lot step. If it is
            ' refused, the product stays filled and the step stays at the product.
            If strLote <> "" Then CAR_REC_ValidaProduto = CAR_REC_ValidaLote(oRecolha, strLote)
        End If
        If CAR_REC_ValidaProduto.Resultado = ResultadoOperacao.Sucesso Then
            ' Quantity and volumes come from the label, or stay empty for a plain code. With a
            ' label quantity of 12 and its lot accepted, CAR_REC_Seguinte registers straight away.
            oRecolha.txtQtd.Text = strQtd
            oRecolha.txtVolumes.Text = strVolumes
            CAR_REC_Seguinte(oRecolha)
        End If
    End Function

    Private Function CAR_REC_ValidaLote(ByVal oRecolha As frmCargaRecolher, ByVal strLote As String) As sttResultadoOperacao
        ' The lot is checked for the product in the warehouse and location on screen. The field
        ' changes only on success, so after a refusal CAR_REC_Seguinte still sees an empty lot.
        CAR_REC_ValidaLote = wsServicoLogisticaDortano.CAR_REC_ValidaLote(gstrUtilizador, gstrPalavraChave, oRecolha.txtProduto.Text, strLote, oRecolha.txtArmazem.Text, oRecolha.txtLocal.Text, True)
        If CAR_REC_ValidaLote.Resultado = ResultadoOperacao.Sucesso Then oRecolha.txtLote.Text = strLote
    End Function

    ''' <summary>
    ''' After the product or its lot: the lot where the product has one and it is missing, else the
    ''' registration where the quantity is known, else the volumes (products in boxes) or quantity.
    ''' </summary>
    Private Sub CAR_REC_Seguinte(ByVal oRecolha As frmCargaRecolher)
        ' The tests run in order: a missing lot first, then a known quantity, then boxes. Example:
        ' a product with a lot and boxes, read as a plain code, goes to the lot step. After the
        ' lot, the quantity is 0 and the product has boxes, so the volumes step follows.
        If oRecolha.blnTemLote And oRecolha.txtLote.Text = "" Then
            CAR_REC_TrataFuncao(CAR_REC_ACCAO_LOTE, oRecolha)
        ElseIf Val(oRecolha.txtQtd.Text) > 0 Then
            CAR_REC_RegistarRecolha(oRecolha)
        ElseIf oRecolha.blnTemCaixasM And oRecolha.txtVolumes.Text = "" Then
            CAR_REC_TrataFuncao(CAR_REC_ACCAO_VOLUMES, oRecolha)
        Else
            CAR_REC_TrataFuncao(CAR_REC_ACCAO_QTD, oRecolha)
        End If
    End Sub

    ''' <summary>Registers the line on the screen in the load, then refreshes the grids and asks for the next product.</summary>
    Private Sub CAR_REC_RegistarRecolha(ByVal oRecolha As frmCargaRecolher)
        Dim oResultado As sttResultadoOperacao

        ' Quantity and volumes go through Val, so empty volumes are sent as 0. The box, its
        ' quantity per box and the requisition read earlier are sent with the line.
        oResultado = wsServicoLogisticaDortano.CAR_REC_RegistarRecolha(gstrUtilizador, gstrPalavraChave, oRecolha.txtCarga.Text, oRecolha.txtProduto.Text, oRecolha.txtArmazem.Text, oRecolha.txtLocal.Text, oRecolha.txtLote.Text, Val(oRecolha.txtQtd.Text), Val(oRecolha.txtVolumes.Text), oRecolha.txtCaixaM.Text, oRecolha.dblQtdCaixaM, gstr_CAR_SerieCarga, oRecolha.txtDistribuidor.Text, oRecolha.txtViatura.Text, gint_CAR_NumDias, gdbl_CAR_PercentagemPermitida, oRecolha.intPesoVariavel, oRecolha.txtEncomenda.Text, oRecolha.txtRequisicao.Text)
        If oResultado.Resultado = ResultadoOperacao.Sucesso Then
            ' The grids are refreshed first. Then the product step clears product, lot, volumes,
            ' box and quantity, but keeps load, order, requisition, warehouse and location for the
            ' next line.
            CAR_REC_RefrescaCarga(oRecolha)
            CAR_REC_TrataFuncao(CAR_REC_ACCAO_PRODUTO, oRecolha)
            MostraMensagem(oRecolha.lblMensagem, "Registo introduzido com sucesso!", enu_TIPOMSG.intSucesso)
        Else
            ' On failure the fields and the step are left as they were.
            MostraResultado(oResultado)
        End If
    End Sub

    ''' <summary>Reloads the summary, orders and products grids of the load on the screen.</summary>
    Public Sub CAR_REC_RefrescaCarga(ByVal oRecolha As frmCargaRecolher)
        Dim dsResumo As New DataSet
        Dim dsEncomendas As New DataSet
        Dim dsProdutos As New DataSet
        Dim oResultado As sttResultadoOperacao

        ' Without a load there is nothing to show, so the grids keep what they had.
        If oRecolha.txtCarga.Text = "" Then Exit Sub
        oResultado = wsServicoLogisticaDortano.CAR_REC_RefrescaCarga(gstrUtilizador, gstrPalavraChave, oRecolha.txtCarga.Text, oRecolha.txtEncomenda.Text, dsResumo, dsEncomendas, dsProdutos)
        If oResultado.Resultado = ResultadoOperacao.Sucesso Then
            oRecolha.GrelhaResumo.DataSource = dsResumo.Tables(0)
            oRecolha.GrelhaEncomendas.DataSource = dsEncomendas.Tables(0)
            oRecolha.GrelhaProdutos.DataSource = dsProdutos.Tables(0)
        Else
            MostraResultado(oResultado)
        End If
    End Sub

    ''' <summary>Removes from the load, once confirmed, the line chosen in its products grid.</summary>
    Public Sub CAR_REC_SeleccionadoGrelhaProdutos(ByVal oRecolha As frmCargaRecolher, ByVal iPos As Integer)
        ' In this module the grid is bound only to DataTables, an empty one after a clear. An
        ' empty table makes the range check below exit.
        Dim dtProdutos As DataTable = CType(oRecolha.GrelhaProdutos.DataSource, DataTable)
        Dim oResultado As sttResultadoOperacao

        ' iPos is a position in the grid's view, which may be sorted, so the row is taken from
        ' DefaultView and not from Rows.
        If iPos < 0 Or iPos >= dtProdutos.DefaultView.Count Then Exit Sub
        Dim oLinha As DataRowView = dtProdutos.DefaultView(iPos)
        If MsgBox("Deseja remover da carga a linha do produto " & oLinha("Produto") & " com quantidade " & oLinha("Qtd") & "?", MsgBoxStyle.YesNo, gstrTitulo) = MsgBoxResult.Yes Then
            ' The Linha column gives the line number: "3" becomes 3 through Val and CInt. The
            ' refresh follows only when the removal succeeds.
            oResultado = wsServicoLogisticaDortano.CAR_REC_RemoverLinha(gstrUtilizador, gstrPalavraChave, oRecolha.txtCarga.Text, CInt(Val(oLinha("Linha"))))
            If oResultado.Resultado = ResultadoOperacao.Sucesso Then
                CAR_REC_RefrescaCarga(oRecolha)
            Else
                MostraResultado(oResultado)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finishes the load, once the orders whose picked quantity differs from the ordered one have
    ''' been shown and the finish confirmed.
    ''' </summary>
    Private Sub CAR_REC_FinalizarCarga(ByVal oRecolha As frmCargaRecolher)
        Dim dtDiferencas As DataTable = Nothing
        Dim oResultado As sttResultadoOperacao

        ' A failing check stops here, before anything is finished.
        oResultado = wsServicoLogisticaDortano.CAR_REC_ValidaEncomendasDirefencaRecolha(gstrUtilizador, gstrPalavraChave, oRecolha.txtCarga.Text, dtDiferencas)
        If oResultado.Resultado <> ResultadoOperacao.Sucesso Then
            MostraResultado(oResultado)
            Exit Sub
        End If
        ' No table, or no rows, means no question is asked and the load is finished straight away.
        If dtDiferencas IsNot Nothing AndAlso dtDiferencas.Rows.Count > 0 Then
            Dim strDiferencas As String = ""
            For Each oLinha As DataRow In dtDiferencas.Rows
                ' Each order gets one line, with its values joined by spaces.
                strDiferencas = strDiferencas & vbCrLf & String.Join(" ", oLinha.ItemArray)
            Next
            If MsgBox("Encomendas com quantidade recolhida diferente:" & strDiferencas & vbCrLf & "Deseja finalizar a carga?", MsgBoxStyle.YesNo, gstrTitulo) <> MsgBoxResult.Yes Then Exit Sub
        End If
        oResultado = wsServicoLogisticaDortano.CAR_REC_FinalizarCarga(gstrUtilizador, gstrPalavraChave, oRecolha.txtCarga.Text)
        ' The finish result goes to CAR_REC_MudaEstado, which reloads the load on success.
        CAR_REC_MudaEstado(oRecolha, oResultado, "Carga " & oRecolha.txtCarga.Text & " finalizada!")
    End Sub

    ''' <summary>After finishing or reopening: the load's new state, or the service's message.</summary>
    Private Sub CAR_REC_MudaEstado(ByVal oRecolha As frmCargaRecolher, ByVal oResultado As sttResultadoOperacao, ByVal strMensagem As String)
        If oResultado.Resultado = ResultadoOperacao.Sucesso Then
            ' Reloading shows the load's new state and transaction id. The screen then goes back
            ' to the load step.
            CAR_REC_CarregaCarga(oRecolha, oRecolha.txtCarga.Text)
            CAR_REC_TrataFuncao(CAR_REC_ACCAO_CARGA, oRecolha)
            ' This message is shown last, so it replaces the message CAR_REC_CarregaCarga left.
            MostraMensagem(oRecolha.lblMensagem, strMensagem, enu_TIPOMSG.intSucesso)
        Else
            MostraResultado(oResultado)
        End If
    End Sub

    ''' <summary>Prints a test invoice of the load on the screen.</summary>
    Public Sub CAR_REC_ImpressaoFaturaTeste(ByVal oRecolha As frmCargaRecolher)
        Dim oResultado As sttResultadoOperacao

        ' The transaction id comes from the last CAR_REC_CarregaCarga of this load.
        oResultado = wsServicoLogisticaDortano.CAR_REC_ImpressaoFaturaTeste(gstrUtilizador, gstrPalavraChave, oRecolha.txtCarga.Text, oRecolha.strIdTransaccao)
        If oResultado.Resultado = ResultadoOperacao.Sucesso Then
            MostraMensagem(oRecolha.lblMensagem, "Fatura de teste impressa!", enu_TIPOMSG.intSucesso)
        Else
            MostraResultado(oResultado)
        End If
    End Sub

    ''' <summary>
    ''' A step (sets the reading's caption, intAccao and the reading from the step's field; the
    ''' product step clears the product's fields) or a one-letter shortcut.
    ''' </summary>
    Public Sub CAR_REC_TrataFuncao(ByVal strFuncao As String, ByVal oRecolha As frmCargaRecolher)
        If strFuncao = CAR_REC_ATALHO_SAIR Then
            oRecolha.Close()
            ' Exit Sub skips the colouring, because the form is closing.
            Exit Sub
        ElseIf strFuncao = CAR_REC_ATALHO_VOLTAR Then
            CAR_REC_VoltarAtras(oRecolha)
        ElseIf strFuncao = CAR_REC_ATALHO_LIMPAR Then
            CAR_REC_LimpaCampos(oRecolha)
        ElseIf strFuncao = CAR_REC_ATALHO_FINALIZAR Then
            CAR_REC_FinalizarCarga(oRecolha)
        ElseIf strFuncao = CAR_REC_ATALHO_REABRIR Then
            ' Reopening is a single service call whose result goes straight to CAR_REC_MudaEstado,
            ' the same way finishing does.
            CAR_REC_MudaEstado(oRecolha, wsServicoLogisticaDortano.CAR_REC_ReabrirCarga(gstrUtilizador, gstrPalavraChave, oRecolha.txtCarga.Text), "Carga " & oRecolha.txtCarga.Text & " reaberta!")
        ElseIf Not IsNumeric(strFuncao) Then
            ' Any other letter only clears the reading; the step stays as it was.
            oRecolha.txtLeitura.Text = ""
        Else
            ' Steps arrive as digit strings, e.g. "6" for the product step.
            oRecolha.intAccao = CInt(strFuncao)
            ' Requisition, volumes and quantity have no selection list, so the button that opens
            ' one is hidden there. CAR_REC_MostraSeleccao checks the same visibility.
            oRecolha.picSel.Visible = Not {CAR_REC_ACCAO_REQUISICAO, CAR_REC_ACCAO_VOLUMES, CAR_REC_ACCAO_QTD}.Contains(oRecolha.intAccao)
            Select Case oRecolha.intAccao
                Case CAR_REC_ACCAO_CARGA
                    CAR_REC_Passo(oRecolha, "Carga", oRecolha.txtCarga)
                Case CAR_REC_ACCAO_ENCOMENDA
                    CAR_REC_Passo(oRecolha, "Encomenda", oRecolha.txtEncomenda)
                Case CAR_REC_ACCAO_REQUISICAO
                    CAR_REC_Passo(oRecolha, "Requisição", oRecolha.txtRequisicao)
                Case CAR_REC_ACCAO_ARMAZEM
                    CAR_REC_Passo(oRecolha, "Armazém", oRecolha.txtArmazem)
                Case CAR_REC_ACCAO_LOCAL
                    CAR_REC_Passo(oRecolha, "Local", oRecolha.txtLocal)
                Case CAR_REC_ACCAO_PRODUTO
                    ' A new product starts with its fields empty, so values from the last line
                    ' never carry over. Going back to this step clears them too.
                    For Each oCampo As TextBox In {oRecolha.txtProduto, oRecolha.txtLote, oRecolha.txtVolumes, oRecolha.txtCaixaM, oRecolha.txtQtd}
                        oCampo.Text = ""
                    Next
                    ' blnTemLote returns to True, as after a clear, until the next product's
                    ' checks run.
                    oRecolha.blnTemLote = True
                    CAR_REC_Passo(oRecolha, "Produto", oRecolha.txtProduto)
                Case CAR_REC_ACCAO_LOTE
                    CAR_REC_Passo(oRecolha, "Lote", oRecolha.txtLote)
                Case CAR_REC_ACCAO_VOLUMES
                    CAR_REC_Passo(oRecolha, "Volumes", oRecolha.txtVolumes)
                Case CAR_REC_ACCAO_CAIXAM
                    CAR_REC_Passo(oRecolha, "Caixa M.", oRecolha.txtCaixaM)
                Case CAR_REC_ACCAO_QTD
                    ' A stock unit of kg, in any letter case, is asked for as weight. The value
                    ' still goes to txtQtd.
                    If UCase(oRecolha.strUnidStk) = "KG" Then
                        CAR_REC_Passo(oRecolha, "Peso", oRecolha.txtQtd)
                    Else
                        CAR_REC_Passo(oRecolha, "Qtd.", oRecolha.txtQtd)
                    End If
            End Select
        End If
        CAR_REC_MudaCorComponente(oRecolha)
    End Sub

    ''' <summary>
    ''' The reading starts with the step's current value, selected, so a scan replaces it and Enter
    ''' alone confirms it again.
    ''' </summary>
    Private Sub CAR_REC_Passo(ByVal oRecolha As frmCargaRecolher, ByVal strLegenda As String, ByVal txtCampo As TextBox)
        oRecolha.lblLeitura.Text = strLegenda
        oRecolha.txtLeitura.Text = txtCampo.Text
        oRecolha.txtLeitura.SelectAll()
    End Sub

    ''' <summary>Moves one step back along the path that CAR_REC_ValidaLeitura goes forward.</summary>
    Public Sub CAR_REC_VoltarAtras(ByVal oRecolha As frmCargaRecolher)
        ' The message is cleared first, so an error from the step being left does not stay on
        ' screen.
        MostraMensagem(oRecolha.lblMensagem, "", enu_TIPOMSG.intSucesso)
        ' The load step has no case, so going back there does nothing except select the reading.
        Select Case oRecolha.intAccao
            Case CAR_REC_ACCAO_ENCOMENDA, CAR_REC_ACCAO_REQUISICAO, CAR_REC_ACCAO_ARMAZEM, CAR_REC_ACCAO_LOCAL, CAR_REC_ACCAO_CAIXAM
                ' These steps are consecutive: Local 5 goes back to Armazém 4, and Caixa M. 9 goes
                ' back to Volumes 8.
                CAR_REC_TrataFuncao(oRecolha.intAccao - 1, oRecolha)
            Case CAR_REC_ACCAO_PRODUTO
                ' The product step goes back to the location only when the warehouse has
                ' locations.
                If oRecolha.blnValidaLocal Then
                    CAR_REC_TrataFuncao(CAR_REC_ACCAO_LOCAL, oRecolha)
                Else
                    CAR_REC_TrataFuncao(CAR_REC_ACCAO_ARMAZEM, oRecolha)
                End If
            Case CAR_REC_ACCAO_LOTE
                CAR_REC_TrataFuncao(CAR_REC_ACCAO_PRODUTO, oRecolha)
            Case CAR_REC_ACCAO_VOLUMES, CAR_REC_ACCAO_QTD
                ' Quantity goes back to volumes for a product in boxes. Otherwise volumes and
                ' quantity go back to the lot, or to the product when it has no lot. Going back to
                ' the product clears its fields.
                If oRecolha.intAccao = CAR_REC_ACCAO_QTD And oRecolha.blnTemCaixasM Then
                    CAR_REC_TrataFuncao(CAR_REC_ACCAO_VOLUMES, oRecolha)
                Else
                    If oRecolha.blnTemLote Then
                        CAR_REC_TrataFuncao(CAR_REC_ACCAO_LOTE, oRecolha)
                    Else
                        CAR_REC_TrataFuncao(CAR_REC_ACCAO_PRODUTO, oRecolha)
                    End If
                End If
        End Select
        oRecolha.txtLeitura.SelectAll()
    End Sub

    ''' <summary>Clears every field and empties the grids: the screen asks for a load.</summary>
    Public Sub CAR_REC_LimpaCampos(ByVal oRecolha As frmCargaRecolher)
        For Each oCampo As TextBox In {oRecolha.txtCarga, oRecolha.txtDistribuidor, oRecolha.txtViatura, oRecolha.txtEncomenda, oRecolha.txtRequisicao, oRecolha.txtArmazem, oRecolha.txtLocal, oRecolha.txtProduto, oRecolha.txtLote, oRecolha.txtVolumes, oRecolha.txtCaixaM, oRecolha.txtQtd, oRecolha.txtLeitura}
            oCampo.Text = ""
        Next
        oRecolha.lblEstado.Text = "Nova Carga"
        oRecolha.strEstadoCarga = ""
        oRecolha.strIdTransaccao = ""
        ' These are the defaults before any warehouse or product is read: a location step
        ' expected, no boxes, and a lot expected.
        oRecolha.blnValidaLocal = True
        oRecolha.blnTemCaixasM = False
        oRecolha.blnTemVariasCaixasM = False
        oRecolha.blnTemLote = True
        ' Empty tables, not Nothing: Mono's DataGrid fails when the focus leaves it unbound.
        oRecolha.GrelhaProdutos.DataSource = New DataTable
        oRecolha.GrelhaResumo.DataSource = New DataTable
        oRecolha.GrelhaEncomendas.DataSource = New DataTable

        ' The step is set directly, without colouring. The L shortcut colours afterwards in
        ' CAR_REC_TrataFuncao.
        oRecolha.lblLeitura.Text = "Carga"
        oRecolha.intAccao = CAR_REC_ACCAO_CARGA
        oRecolha.picSel.Visible = True
        oRecolha.lblMensagem.Text = ""
    End Sub

    ''' <summary>
    ''' The field of the current step is shown selected; the location of a warehouse without
    ''' locations, and the box of a product with a single one, are shown unavailable.
    ''' </summary>
    Public Sub CAR_REC_MudaCorComponente(ByVal oRecolha As frmCargaRecolher)
        ' Every field is reset first, so at most one is shown selected.
        oRecolha.txtCarga.BackColor = CORFUNDO_NORMAL
        oRecolha.txtEncomenda.BackColor = CORFUNDO_NORMAL
        oRecolha.txtRequisicao.BackColor = CORFUNDO_NORMAL
        oRecolha.txtArmazem.BackColor = CORFUNDO_NORMAL
        oRecolha.txtLocal.BackColor = CORFUNDO_NORMAL
        oRecolha.txtProduto.BackColor = CORFUNDO_NORMAL
        oRecolha.txtLote.BackColor = CORFUNDO_NORMAL
        oRecolha.txtVolumes.BackColor = CORFUNDO_NORMAL
        oRecolha.txtCaixaM.BackColor = CORFUNDO_NORMAL
        oRecolha.txtQtd.BackColor = CORFUNDO_NORMAL

        If oRecolha.intAccao = CAR_REC_ACCAO_CARGA Then
            oRecolha.txtCarga.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oRecolha.intAccao = CAR_REC_ACCAO_ENCOMENDA Then
            oRecolha.txtEncomenda.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oRecolha.intAccao = CAR_REC_ACCAO_REQUISICAO Then
            oRecolha.txtRequisicao.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oRecolha.intAccao = CAR_REC_ACCAO_ARMAZEM Then
            oRecolha.txtArmazem.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oRecolha.intAccao = CAR_REC_ACCAO_LOCAL Then
            oRecolha.txtLocal.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oRecolha.intAccao = CAR_REC_ACCAO_PRODUTO Then
            oRecolha.txtProduto.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oRecolha.intAccao = CAR_REC_ACCAO_LOTE Then
            oRecolha.txtLote.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oRecolha.intAccao = CAR_REC_ACCAO_VOLUMES Then
            oRecolha.txtVolumes.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oRecolha.intAccao = CAR_REC_ACCAO_CAIXAM Then
            oRecolha.txtCaixaM.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oRecolha.intAccao = CAR_REC_ACCAO_QTD Then
            oRecolha.txtQtd.BackColor = CORFUNDO_SELECCIONADO
        End If
        ' These colours are applied last, so unavailable wins over both normal and selected. The
        ' box field is unavailable for products with one box or none.
        If Not oRecolha.blnValidaLocal Then oRecolha.txtLocal.BackColor = CORFUNDO_INDISPONIVEL
        If Not oRecolha.blnTemVariasCaixasM Then oRecolha.txtCaixaM.BackColor = CORFUNDO_INDISPONIVEL
    End Sub

    ''' <summary>
    ''' Opens the selection list of the current step, filtered by the reading: F1/F3 only open loads,
    ''' lots within validity and with stock; F2/F4 all of them. Lots opened with F1 leave out the
    ''' stock column. The pick is then validated as a reading.
    ''' </summary>
    Public Sub CAR_REC_MostraSeleccao(ByVal oRecolha As frmCargaRecolher, ByVal blnSoAbertas As Boolean, ByVal blnValidadeNaoUltrapassada As Boolean, ByVal blnComExistencia As Boolean, ByVal Fx As Keys)
        Dim oResultado As sttResultadoOperacao
        Dim dsSeleccao As New DataSet

        ' Steps with the selection button hidden have no list.
        If Not oRecolha.picSel.Visible Then Exit Sub
        ' intAccao tells the service which list to build. The three flags come from the key
        ' pressed, and the reading is the filter.
        oResultado = wsServicoLogisticaDortano.CAR_REC_ObtemDadosSeleccao(gstrUtilizador, gstrPalavraChave, oRecolha.intAccao, oRecolha.txtCarga.Text, oRecolha.txtProduto.Text, oRecolha.txtArmazem.Text, oRecolha.txtLocal.Text, oRecolha.txtEncomenda.Text, oRecolha.txtLeitura.Text, blnSoAbertas, blnValidadeNaoUltrapassada, blnComExistencia, gint_CAR_NumDias, gstr_CAR_SerieCarga, dsSeleccao)
        If oResultado.Resultado = ResultadoOperacao.Sucesso Then
            ' The Qtd column is dropped only at the lot step with F1, and only when the service
            ' returned that column.
            If oRecolha.intAccao = CAR_REC_ACCAO_LOTE And Fx = Keys.F1 And dsSeleccao.Tables(0).Columns.Contains("Qtd") Then dsSeleccao.Tables(0).Columns.Remove("Qtd")
            Dim frmSel As New frmSel
            frmSel.dtSeleccao = dsSeleccao.Tables(0)
            frmSel.ShowDialog()
            frmSel.Dispose()

            ' strRetorna is emptied when the list loads, so Escape leaves the reading empty.
            oRecolha.txtLeitura.Text = Trim(strRetorna)
            ' A pick goes through the form's KeyPress handler as Enter (character 13), with
            ' Nothing as sender, the same way as a typed reading.
            If strRetorna <> "" Then oRecolha.frmCargaRecolher_KeyPress(Nothing, New KeyPressEventArgs(Convert.ToChar(Keys.Enter)))
            oRecolha.txtLeitura.Focus()
        Else
            MostraResultado(oResultado)
        End If
        oRecolha.txtLeitura.SelectAll()
    End Sub

End Module
