' STAND-IN, not the real service: a plain stand-in for the warehouse SOAP service that the
' program's proxy (src/wsLogisticaDortano) calls, so that the program's code can run. Each
' WebMethod mirrors one proxy operation that the program calls: the same SOAP action,
' namespaces, Literal use, parameter style and parameter names. Answers are computed from the
' request and the sample data in stubs/dados.xml; what a call registers is kept in memory while
' the server runs. Printing is a device: what would be printed is written to stubs/impressoes/.

<WebService([Namespace]:="http://127.0.0.1/Dortano/wsLogisticaDortano"), WebServiceBinding(Name:="ServLogisticaDortanoSoap", [Namespace]:="http://127.0.0.1/Dortano/wsLogisticaDortano")>
Public Class ServLogisticaDortano
    Inherits WebService

    Private Const NS As String = "http://127.0.0.1/Dortano/wsLogisticaDortano"
    Private Shared oDados As DataSet

#Region "Dados"

    ''' <summary>The sample data, read once and then kept, with what the calls add to it.</summary>
    Private Shared ReadOnly Property Dados As DataSet
        Get
            If oDados Is Nothing Then
                oDados = New DataSet
                oDados.ReadXml(Path.Combine(Pasta(), "dados.xml"))
            End If
            Return oDados
        End Get
    End Property

    ''' <summary>The folder stubs/, above the site.</summary>
    Private Shared Function Pasta() As String
        Return Path.GetFullPath(Path.Combine(HttpRuntime.AppDomainAppPath, ".."))
    End Function

    ''' <summary>The rows of a table whose columns hold the values given in pairs (column, value).</summary>
    Private Shared Function Linhas(ByVal strTabela As String, ByVal ParamArray aCampos() As String) As List(Of DataRow)
        Linhas = New List(Of DataRow)
        For Each oLinha As DataRow In Dados.Tables(strTabela).Rows
            Dim blnIgual As Boolean = True
            For i As Integer = 0 To aCampos.Length - 1 Step 2
                If UCase(oLinha(aCampos(i)) & "") <> UCase(aCampos(i + 1) & "") Then blnIgual = False
            Next
            If blnIgual Then Linhas.Add(oLinha)
        Next
    End Function

    Private Shared Function Linha(ByVal strTabela As String, ByVal ParamArray aCampos() As String) As DataRow
        Return Linhas(strTabela, aCampos).FirstOrDefault()
    End Function

    ''' <summary>A new table of text columns, in a DataSet of its own, for an answer.</summary>
    Private Shared Function NovaTabela(ByVal strNome As String, ByVal ParamArray aColunas() As String) As DataTable
        Dim ds As New DataSet
        NovaTabela = ds.Tables.Add(strNome)
        For Each strColuna As String In aColunas
            NovaTabela.Columns.Add(strColuna)
        Next
    End Function

    Private Shared Function Numero(ByVal dbl As Double) As String
        Return dbl.ToString(CultureInfo.InvariantCulture)
    End Function

    Private Shared Function Data(ByVal strData As String) As Date
        Return Date.ParseExact(strData, "yyyy-MM-dd", CultureInfo.InvariantCulture)
    End Function

    Private Shared Function Sucesso(Optional ByVal oValor As Object = Nothing) As sttResultadoOperacao
        Return New sttResultadoOperacao With {.Resultado = ResultadoOperacao.Sucesso, .ValorRetorno = oValor}
    End Function

    Private Shared Function Cancelado(ByVal strMensagem As String) As sttResultadoOperacao
        Return New sttResultadoOperacao With {.Resultado = ResultadoOperacao.Cancelado, .Mensagem = strMensagem}
    End Function

    Private Shared Function FaltaDados(ByVal strMensagem As String, ByVal strCampo As String) As sttResultadoOperacao
        Return New sttResultadoOperacao With {.Resultado = ResultadoOperacao.FaltaDados, .Mensagem = strMensagem, .Campo = strCampo}
    End Function

    ''' <summary>Adds a row to a table of the data, its columns given in pairs (column, value).</summary>
    Private Shared Function NovaLinha(ByVal strTabela As String, ByVal ParamArray aCampos() As Object) As DataRow
        Dim oLinha As DataRow = Dados.Tables(strTabela).NewRow()
        For i As Integer = 0 To aCampos.Length - 1 Step 2
            oLinha(CStr(aCampos(i))) = aCampos(i + 1)
        Next
        Dados.Tables(strTabela).Rows.Add(oLinha)
        Return oLinha
    End Function

    ''' <summary>The number after the highest one of a table's documents in a series.</summary>
    Private Shared Function ProximoNumero(ByVal strTabela As String, ByVal strSerie As String) As String
        Return CStr(Linhas(strTabela, "Serie", strSerie).Select(Function(o) CInt(Val(o("Numero")))).DefaultIfEmpty(0).Max() + 1)
    End Function

    ''' <summary>The next line number of a document's lines.</summary>
    Private Shared Function ProximaLinha(ByVal lstLinhas As List(Of DataRow)) As String
        Return CStr(lstLinhas.Select(Function(o) CInt(Val(o("Linha")))).DefaultIfEmpty(0).Max() + 1)
    End Function

    ''' <summary>The stock of a product's lot in a warehouse and location.</summary>
    Private Shared Function Stock(ByVal strArmazem As String, ByVal strLocal As String, ByVal strProduto As String, ByVal strLote As String) As Double
        Return Linhas("Stock", "Armazem", strArmazem, "Local", strLocal, "Produto", strProduto, "Lote", strLote).Sum(Function(o) Val(o("Qtd")))
    End Function

    ''' <summary>Adds dblQtd (takes, where negative) to the stock of a product's lot in a warehouse and location.</summary>
    Private Shared Sub MoveStock(ByVal strArmazem As String, ByVal strLocal As String, ByVal strProduto As String, ByVal strLote As String, ByVal dblQtd As Double)
        Dim oStock As DataRow = Linha("Stock", "Armazem", strArmazem, "Local", strLocal, "Produto", strProduto, "Lote", strLote)
        If oStock Is Nothing Then oStock = NovaLinha("Stock", "Armazem", strArmazem, "Local", strLocal, "Produto", strProduto, "Lote", strLote, "Qtd", "0")
        oStock("Qtd") = Numero(Val(oStock("Qtd")) + dblQtd)
    End Sub

    ''' <summary>
    ''' An open load or pallet document (a row of strTabela), or Nothing with why it can't change in
    ''' oRecusa; strNome names it in that message ("A carga 3"), strFinalizado is its closed state.
    ''' </summary>
    Private Shared Function DocumentoAberto(ByVal strTabela As String, ByVal strNumero As String, ByVal strNome As String, ByVal strFinalizado As String, ByRef oRecusa As sttResultadoOperacao) As DataRow
        Dim oDocumento As DataRow = Linha(strTabela, "Numero", strNumero)
        If oDocumento Is Nothing Then
            oRecusa = Cancelado(strNome & " não existe!")
        ElseIf oDocumento("Estado") <> "A" Then
            oRecusa = Cancelado(strNome & " está " & strFinalizado & "!")
            oDocumento = Nothing
        End If
        Return oDocumento
    End Function

    ''' <summary>Appends what a printer would print to its file under stubs/impressoes/.</summary>
    Private Shared Sub Imprime(ByVal strImpressora As String, ByVal strTexto As String)
        Dim strPasta As String = Path.Combine(Pasta(), "impressoes")
        Directory.CreateDirectory(strPasta)
        File.AppendAllText(Path.Combine(strPasta, strImpressora & ".txt"), strTexto & vbLf & "----" & vbLf)
    End Sub

    Private Shared Function Descricao(ByVal oProduto As DataRow) As String
        Return Trim(oProduto("Descricao1") & " " & oProduto("Descricao2") & " " & oProduto("Descricao3"))
    End Function

    ''' <summary>A selection list: the rows whose first or second column contains the filter.</summary>
    Private Shared Function Seleccao(ByVal strFiltro As String, ByVal aColunas() As String, ByVal lstValores As IEnumerable(Of Object())) As DataSet
        Dim dtSel As DataTable = NovaTabela("Seleccao", aColunas)
        For Each aValores As Object() In lstValores
            If InStr(aValores(0) & " " & aValores(1), strFiltro & "", CompareMethod.Text) > 0 Then dtSel.Rows.Add(aValores)
        Next
        Return dtSel.DataSet
    End Function
    ''' <summary>The product whose code or bar code is strProduto.</summary>
    Private Shared Function Produto(ByVal strProduto As String) As DataRow
        Return If(Linha("Produto", "Codigo", strProduto), Linha("Produto", "CodBarras", strProduto))
    End Function

#End Region

#Region "Pesquisa de produtos"

    <WebMethod(), SoapDocumentMethod(NS & "/PRO_ValidaProduto", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function PRO_ValidaProduto(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strProduto As String, ByRef strDescricao1 As String, ByRef strDescricao2 As String, ByRef strDescricao3 As String, ByRef dsProdutos As DataSet) As sttResultadoOperacao
        Dim oProduto As DataRow = Produto(strProduto)
        If oProduto Is Nothing Then Return Cancelado("O produto " & strProduto & " não existe!")
        strProduto = oProduto("Codigo")
        strDescricao1 = oProduto("Descricao1")
        strDescricao2 = oProduto("Descricao2")
        strDescricao3 = oProduto("Descricao3")
        Dim dtStock As DataTable = NovaTabela("Stock", "Arm", "Local", "Lote", "Qtd", "DataValidade")
        For Each oStock As DataRow In Linhas("Stock", "Produto", strProduto)
            If Val(oStock("Qtd")) > 0 Then
                Dim oLote As DataRow = Linha("Lote", "Produto", strProduto, "Lote", oStock("Lote"))
                dtStock.Rows.Add(oStock("Armazem"), oStock("Local"), oStock("Lote"), oStock("Qtd"), If(oLote Is Nothing, "", Format(Data(oLote("DataValidade")), "dd-MM-yyyy")))
            End If
        Next
        dsProdutos = dtStock.DataSet
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/PRO_ObtemDadosSeleccao", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function PRO_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFiltro As String, ByRef dsSel As DataSet) As sttResultadoOperacao
        Dim dtSel As DataTable = NovaTabela("Produtos", "Produto", "Descricao")
        For Each oProduto As DataRow In Dados.Tables("Produto").Rows
            Dim strDescricao As String = Trim(oProduto("Descricao1") & " " & oProduto("Descricao2") & " " & oProduto("Descricao3"))
            If InStr(oProduto("Codigo") & " " & strDescricao, strFiltro, CompareMethod.Text) > 0 Then dtSel.Rows.Add(oProduto("Codigo"), strDescricao)
        Next
        dsSel = dtSel.DataSet
        Return Sucesso()
    End Function

#End Region

#Region "Armazéns, produtos, lotes e caixas"

    <WebMethod(), SoapDocumentMethod(NS & "/ValidaArmazem", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function ValidaArmazem(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strArmazem As String, ByRef strDescricao As String, ByRef blnValidaLocal As Boolean) As sttResultadoOperacao
        Dim oArmazem As DataRow = Linha("Armazem", "Codigo", strArmazem)
        If oArmazem Is Nothing Then Return Cancelado("O armazém " & strArmazem & " não existe!")
        strArmazem = oArmazem("Codigo")
        strDescricao = oArmazem("Descricao")
        blnValidaLocal = oArmazem("ValidaLocal") = "S"
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/ValidaLocal", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function ValidaLocal(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strLocal As String, ByVal strArmazem As String, ByRef strDescricao As String) As sttResultadoOperacao
        Dim oLocal As DataRow = Linha("Local", "Armazem", strArmazem, "Codigo", strLocal)
        If oLocal Is Nothing Then Return Cancelado("O local " & strLocal & " não existe no armazém " & strArmazem & "!")
        strLocal = oLocal("Codigo")
        strDescricao = oLocal("Descricao")
        Return Sucesso()
    End Function

    ''' <summary>
    ''' The product of a code, a product's bar code or a box's bar code (which also names the box),
    ''' with what it is sold in: its boxes (the one box it has, or the one read), its lot and unit.
    ''' </summary>
    <WebMethod(), SoapDocumentMethod(NS & "/ValidaProdutoOrigemInterna", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function ValidaProdutoOrigemInterna(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strProduto As String, ByVal strArmazem As String, ByRef strTipoProduto As String, ByRef iPesoLiquidoEscorrido As Integer, ByRef dblPercentagemAgua As Double, ByRef dbPercentagemRecMP As Double, ByRef strUnidStk As String, ByRef strDescricao1 As String, ByRef strDescricao2 As String, ByRef strDescricao3 As String, ByRef strDescricao4 As String, ByRef strDescricao5 As String, ByRef blnTemCaixasM As Boolean, ByRef blnTemVariasCaixasM As Boolean, ByRef strCaixaM As String, ByRef strDescCaixaM As String, ByRef dblQtdCaixaM As Double, ByRef strCodBarras As String, ByRef blnTemLote As Boolean, ByRef iTipoLote As Integer, ByRef intPesoVariavel As Integer, ByRef strApresentacao As String) As sttResultadoOperacao
        Dim oCaixaLida As DataRow = Linha("CaixaM", "CodBarras", strProduto)
        Dim oProduto As DataRow = Produto(If(oCaixaLida Is Nothing, strProduto, oCaixaLida("Produto")))
        If oProduto Is Nothing Then Return Cancelado("O produto " & strProduto & " não existe!")
        strProduto = oProduto("Codigo")
        strTipoProduto = oProduto("Tipo")
        strUnidStk = oProduto("UnidStk")
        strDescricao1 = oProduto("Descricao1")
        strDescricao2 = oProduto("Descricao2")
        strDescricao3 = oProduto("Descricao3")
        strDescricao4 = oProduto("Descricao4")
        strDescricao5 = oProduto("Descricao5")
        blnTemLote = oProduto("TemLote") = "S"
        iTipoLote = Val(oProduto("TipoLote"))
        intPesoVariavel = Val(oProduto("PesoVariavel"))
        strApresentacao = oProduto("Apresentacao")
        Dim lstCaixas As List(Of DataRow) = Linhas("CaixaM", "Produto", strProduto)
        blnTemCaixasM = lstCaixas.Count > 0
        blnTemVariasCaixasM = lstCaixas.Count > 1
        Dim oCaixa As DataRow = If(oCaixaLida, If(lstCaixas.Count = 1, lstCaixas(0), Linha("CaixaM", "Produto", strProduto, "Codigo", strCaixaM)))
        strCaixaM = If(oCaixa Is Nothing, "", oCaixa("Codigo"))
        strDescCaixaM = If(oCaixa Is Nothing, "", oCaixa("Descricao"))
        dblQtdCaixaM = If(oCaixa Is Nothing, 0, Val(oCaixa("Qtd")))
        strCodBarras = If(oCaixa Is Nothing, oProduto("CodBarras"), oCaixa("CodBarras"))
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/ValidaLote", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function ValidaLote(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByRef strLote As String, ByRef dtmDataProducao As Date, ByRef dtmDataValidade As Date, ByRef strImpValidade As String) As sttResultadoOperacao
        Dim oLote As DataRow = Linha("Lote", "Produto", strProduto, "Lote", strLote)
        If oLote Is Nothing Then Return Cancelado("O lote " & strLote & " não existe para o produto " & strProduto & "!")
        strLote = oLote("Lote")
        dtmDataProducao = Data(oLote("DataProducao"))
        dtmDataValidade = Data(oLote("DataValidade"))
        strImpValidade = oLote("ImpValidade")
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/ValidaCaixaM", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function ValidaCaixaM(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByRef strCaixaM As String, ByRef strDescricao As String, ByRef dblQtd As Double, ByRef strCodBarras As String) As sttResultadoOperacao
        Dim oCaixa As DataRow = If(Linha("CaixaM", "Produto", strProduto, "Codigo", strCaixaM), Linha("CaixaM", "Produto", strProduto, "CodBarras", strCaixaM))
        If oCaixa Is Nothing Then Return Cancelado("A caixa " & strCaixaM & " não existe para o produto " & strProduto & "!")
        strCaixaM = oCaixa("Codigo")
        strDescricao = oCaixa("Descricao")
        dblQtd = Val(oCaixa("Qtd"))
        strCodBarras = oCaixa("CodBarras")
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/ImprimeEtiqueta", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function ImprimeEtiqueta(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strImpressora As String, ByVal intNumEmpresa As Integer, ByVal strProduto As String, ByVal strTipoProduto As String, ByVal iPesoLiquidoEscorrido As Integer, ByVal dblPercentagemAgua As Double, ByVal strUnidStk As String, ByVal strDescProduto1 As String, ByVal strDescProduto2 As String, ByVal strDescProduto3 As String, ByVal strDescProduto4 As String, ByVal strDescProduto5 As String, ByVal dblQtd As Double, ByVal strLote As String, ByVal datDataProducao As Date, ByVal datDataValidade As Date, ByVal intVolumes As Integer, ByVal strCaixaM As String, ByVal strDescCaixaM As String, ByVal blnImprimeA4 As Boolean, ByVal strImpressoraA4 As String, ByVal strCodBarras As String, ByVal strDocOrigem As String, ByVal dsEmpresa As DataSet, ByVal strImpValidade As String, ByVal strImpProducao As String, ByVal strDescricaoArtePesca As String, ByVal strDescricaoSubzonaCaptura As String, ByVal strIngredientes As String) As sttResultadoOperacao
        If Produto(strProduto) Is Nothing Then Return Cancelado("O produto " & strProduto & " não existe!")
        Imprime(strImpressora, "Etiqueta " & strDocOrigem & vbLf & strProduto & " " & Trim(strDescProduto1 & " " & strDescProduto2 & " " & strDescProduto3) & vbLf &
                "Lote " & strLote & If(strImpValidade = "N", "", " Validade " & Format(datDataValidade, "dd-MM-yyyy")) & vbLf &
                "Qtd " & Numero(dblQtd) & " " & strUnidStk & " Volumes " & intVolumes & " Caixa " & strCaixaM & " " & strDescCaixaM & vbLf & strCodBarras)
        Return Sucesso()
    End Function

#End Region

#Region "Transferências"

    ''' <summary>A transfer's lines, and their sums by origin, destination, product and lot.</summary>
    <WebMethod(), SoapDocumentMethod(NS & "/TRA_ValidaTransferencia", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function TRA_ValidaTransferencia(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByRef strTransferencia As String, ByRef dsProdutosTransferencia As DataSet, ByRef dsResumoTransferencia As DataSet) As sttResultadoOperacao
        If Linha("Transferencia", "Serie", strSerie, "Numero", strTransferencia) Is Nothing Then Return Cancelado("A transferência " & strTransferencia & " não existe na série " & strSerie & "!")
        Dim dtProdutos As DataTable = NovaTabela("ProdutosTransferencia", "Linha", "ArmOrigem", "Local", "ArmDest", "LocalDest", "CodProdOrigem", "DescProduto", "LoteOrigem", "Volumes", "CaixasM", "QtdOrigem", "UnidStk")
        Dim dtResumo As DataTable = NovaTabela("ResumoTransferencia", "ArmOrigem", "Local", "ArmDest", "LocalDest", "CodProdOrigem", "DescProduto", "LoteOrigem", "Volumes", "QtdOrigem", "UnidStk")
        For Each oLinha As DataRow In Linhas("TransferenciaLinha", "Numero", strTransferencia)
            Dim oProduto As DataRow = Produto(oLinha("Produto"))
            dtProdutos.Rows.Add(oLinha("Linha"), oLinha("ArmOrigem"), oLinha("LocalOrigem"), oLinha("ArmDestino"), oLinha("LocalDestino"), oLinha("Produto"), Descricao(oProduto), oLinha("Lote"), oLinha("Volumes"), oLinha("CaixaM"), oLinha("Qtd"), oProduto("UnidStk"))
        Next
        For Each oGrupo In dtProdutos.Rows.Cast(Of DataRow).GroupBy(Function(o) String.Join("|", o("ArmOrigem"), o("Local"), o("ArmDest"), o("LocalDest"), o("CodProdOrigem"), o("LoteOrigem")))
            Dim o As DataRow = oGrupo.First()
            dtResumo.Rows.Add(o("ArmOrigem"), o("Local"), o("ArmDest"), o("LocalDest"), o("CodProdOrigem"), o("DescProduto"), o("LoteOrigem"), Numero(oGrupo.Sum(Function(x) Val(x("Volumes")))), Numero(oGrupo.Sum(Function(x) Val(x("QtdOrigem")))), o("UnidStk"))
        Next
        dsProdutosTransferencia = dtProdutos.DataSet
        dsResumoTransferencia = dtResumo.DataSet
        Return Sucesso()
    End Function

    ''' <summary>
    ''' Adds a line to a transfer, opening a new one in the series when none is given, and moves the
    ''' stock from origin to destination; the transfer's number comes back in ValorRetorno.
    ''' </summary>
    <WebMethod(), SoapDocumentMethod(NS & "/TRA_Transferencia", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function TRA_Transferencia(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal strProduto As String, ByVal iTipoLote As Integer, ByVal strArmazemOrigem As String, ByVal strLote As String, ByVal dblQtd As Double, ByVal dblVolumes As Double, ByVal strLocalOrigem As String, ByVal strSerie As String, ByVal strCaixaM As String, ByVal strArmazemDestino As String, ByVal strLocalDestino As String) As sttResultadoOperacao
        If dblQtd <= 0 Then Return FaltaDados("Falta a quantidade a transferir!", "Qtd")
        If Produto(strProduto) Is Nothing Then Return Cancelado("O produto " & strProduto & " não existe!")
        If Linha("Armazem", "Codigo", strArmazemDestino) Is Nothing Then Return Cancelado("O armazém " & strArmazemDestino & " não existe!")
        If Stock(strArmazemOrigem, strLocalOrigem, strProduto, strLote) < dblQtd Then Return Cancelado("Stock insuficiente do produto " & strProduto & " lote " & strLote & " em " & Trim(strArmazemOrigem & " " & strLocalOrigem) & "!")
        If strDocumento = "" Then
            strDocumento = ProximoNumero("Transferencia", strSerie)
            NovaLinha("Transferencia", "Serie", strSerie, "Numero", strDocumento, "Data", Format(Date.Today, "yyyy-MM-dd"))
        ElseIf Linha("Transferencia", "Serie", strSerie, "Numero", strDocumento) Is Nothing Then
            Return Cancelado("A transferência " & strDocumento & " não existe na série " & strSerie & "!")
        End If
        NovaLinha("TransferenciaLinha", "Numero", strDocumento, "Linha", ProximaLinha(Linhas("TransferenciaLinha", "Numero", strDocumento)), "ArmOrigem", strArmazemOrigem, "LocalOrigem", strLocalOrigem, "ArmDestino", strArmazemDestino, "LocalDestino", strLocalDestino, "Produto", strProduto, "Lote", strLote, "Volumes", Numero(dblVolumes), "CaixaM", strCaixaM, "Qtd", Numero(dblQtd))
        MoveStock(strArmazemOrigem, strLocalOrigem, strProduto, strLote, -dblQtd)
        MoveStock(strArmazemDestino, strLocalDestino, strProduto, strLote, dblQtd)
        Return Sucesso(strDocumento)
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/TRA_AnularLinhaTransferencia", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function TRA_AnularLinhaTransferencia(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal iLinha As Integer) As sttResultadoOperacao
        Dim oLinha As DataRow = Linha("TransferenciaLinha", "Numero", strDocumento, "Linha", CStr(iLinha))
        If oLinha Is Nothing Then Return Cancelado("A linha " & iLinha & " da transferência " & strDocumento & " não existe!")
        MoveStock(oLinha("ArmDestino"), oLinha("LocalDestino"), oLinha("Produto"), oLinha("Lote"), -Val(oLinha("Qtd")))
        MoveStock(oLinha("ArmOrigem"), oLinha("LocalOrigem"), oLinha("Produto"), oLinha("Lote"), Val(oLinha("Qtd")))
        oLinha.Table.Rows.Remove(oLinha)
        Return Sucesso()
    End Function

    'Passos do ecrã de transferências (intAccao do cliente), que chegam como iAtalho
    Private Const TRA_PASSO_TRANSFERENCIA As Integer = 1, TRA_PASSO_ARMORIGEM As Integer = 2, TRA_PASSO_LOCALORIGEM As Integer = 3, TRA_PASSO_ARMDESTINO As Integer = 4, TRA_PASSO_LOCALDESTINO As Integer = 5, TRA_PASSO_PRODUTO As Integer = 6, TRA_PASSO_LOTE As Integer = 7, TRA_PASSO_CAIXAM As Integer = 9

    ''' <summary>The choices for a step of the transfer screen, filtered by the reading.</summary>
    <WebMethod(), SoapDocumentMethod(NS & "/TRA_ObtemDadosSeleccao", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function TRA_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strSerie As String, ByVal strProduto As String, ByVal strArmOrigem As String, ByVal strLocalOrigem As String, ByVal strArmDestino As String, ByVal strLote As String, ByVal strFiltro As String, ByVal blnValidadeNaoUltrapassada As Boolean, ByVal blnComExistencia As Boolean, ByRef dsSel As DataSet) As sttResultadoOperacao
        Select Case iAtalho
            Case TRA_PASSO_TRANSFERENCIA
                dsSel = Seleccao(strFiltro, {"Transferencia", "Data"}, Linhas("Transferencia", "Serie", strSerie).Select(Function(o) New Object() {o("Numero"), o("Data")}))
            Case TRA_PASSO_ARMORIGEM, TRA_PASSO_ARMDESTINO
                dsSel = SeleccaoArmazens(strFiltro)
            Case TRA_PASSO_LOCALORIGEM, TRA_PASSO_LOCALDESTINO
                dsSel = SeleccaoLocais(If(iAtalho = TRA_PASSO_LOCALORIGEM, strArmOrigem, strArmDestino), strFiltro)
            Case TRA_PASSO_PRODUTO
                dsSel = SeleccaoProdutos(strArmOrigem, strLocalOrigem, strFiltro, blnComExistencia)
            Case TRA_PASSO_LOTE
                dsSel = SeleccaoLotes(strProduto, strArmOrigem, strLocalOrigem, strFiltro, blnValidadeNaoUltrapassada, blnComExistencia)
            Case TRA_PASSO_CAIXAM
                dsSel = SeleccaoCaixas(strProduto, strFiltro)
            Case Else
                Return Cancelado("Este passo não tem lista!")
        End Select
        Return Sucesso()
    End Function

    Private Shared Function SeleccaoArmazens(ByVal strFiltro As String) As DataSet
        Return Seleccao(strFiltro, {"Armazem", "Descricao"}, From o As DataRow In Dados.Tables("Armazem").Rows Select New Object() {o("Codigo"), o("Descricao")})
    End Function

    Private Shared Function SeleccaoLocais(ByVal strArmazem As String, ByVal strFiltro As String) As DataSet
        Return Seleccao(strFiltro, {"Local", "Descricao"}, Linhas("Local", "Armazem", strArmazem).Select(Function(o) New Object() {o("Codigo"), o("Descricao")}))
    End Function

    ''' <summary>The products, only those with stock in a warehouse and location where blnComExistencia.</summary>
    Private Shared Function SeleccaoProdutos(ByVal strArmazem As String, ByVal strLocal As String, ByVal strFiltro As String, ByVal blnComExistencia As Boolean) As DataSet
        Return Seleccao(strFiltro, {"Produto", "Descricao"}, From o As DataRow In Dados.Tables("Produto").Rows
                                                             Where Not blnComExistencia OrElse Linhas("Stock", "Armazem", strArmazem, "Local", strLocal, "Produto", o("Codigo")).Any(Function(x) Val(x("Qtd")) > 0)
                                                             Select New Object() {o("Codigo"), Descricao(o)})
    End Function

    ''' <summary>A product's lots with their validity and stock in a warehouse and location.</summary>
    Private Shared Function SeleccaoLotes(ByVal strProduto As String, ByVal strArmazem As String, ByVal strLocal As String, ByVal strFiltro As String, ByVal blnValidadeNaoUltrapassada As Boolean, ByVal blnComExistencia As Boolean) As DataSet
        Return Seleccao(strFiltro, {"Lote", "Validade", "Qtd"}, From o As DataRow In Linhas("Lote", "Produto", strProduto)
                                                                Let dblQtd = Stock(strArmazem, strLocal, strProduto, o("Lote"))
                                                                Where (Not blnValidadeNaoUltrapassada OrElse Data(o("DataValidade")) >= Date.Today) AndAlso (Not blnComExistencia OrElse dblQtd > 0)
                                                                Select New Object() {o("Lote"), Format(Data(o("DataValidade")), "dd-MM-yyyy"), Numero(dblQtd)})
    End Function

    Private Shared Function SeleccaoCaixas(ByVal strProduto As String, ByVal strFiltro As String) As DataSet
        Return Seleccao(strFiltro, {"CaixaM", "Descricao", "Qtd"}, Linhas("CaixaM", "Produto", strProduto).Select(Function(o) New Object() {o("Codigo"), o("Descricao"), o("Qtd")}))
    End Function

#End Region

#Region "Criar carga"

    ''' <summary>Why an order can't join a load (Nothing when it can): it must exist, be of the
    ''' load's distributor, no older than intNumDias (where given) and in no other load.</summary>
    Private Shared Function EncomendaRecusada(ByVal strEncomenda As String, ByVal strDistribuidor As String, ByVal strCarga As String, Optional ByVal intNumDias As Integer = -1) As String
        Dim oEncomenda As DataRow = Linha("Encomenda", "Numero", strEncomenda)
        If oEncomenda Is Nothing Then Return "A encomenda " & strEncomenda & " não existe!"
        If UCase(oEncomenda("Distribuidor")) <> UCase(strDistribuidor) Then Return "A encomenda " & strEncomenda & " não é do distribuidor " & strDistribuidor & "!"
        If intNumDias >= 0 AndAlso Val(oEncomenda("Dias")) > intNumDias Then Return "A encomenda " & strEncomenda & " tem mais de " & intNumDias & " dias!"
        Dim oNoutra As DataRow = Linhas("CargaEncomenda", "Encomenda", strEncomenda).FirstOrDefault(Function(o) o("Carga").ToString() <> strCarga)
        If oNoutra IsNot Nothing Then Return "A encomenda " & strEncomenda & " já está na carga " & oNoutra("Carga") & "!"
        Return Nothing
    End Function

    ''' <summary>The lines of a load's orders, with what the load has picked of each.</summary>
    Private Shared Function LinhasEncomendas(ByVal strCarga As String, ByVal lstEncomendas As IEnumerable(Of String)) As DataSet
        Dim dtLinhas As DataTable = NovaTabela("LinhasEncomendas", "Encomenda", "Linha", "Produto", "Descricao", "Qtd", "QtdRecolhida")
        For Each strEncomenda As String In lstEncomendas
            For Each oLinha As DataRow In Linhas("LinhaEncomenda", "Numero", strEncomenda)
                Dim dblRecolhida As Double = Linhas("Recolha", "Carga", strCarga, "Encomenda", strEncomenda, "Produto", oLinha("Produto")).Sum(Function(o) Val(o("Qtd")))
                dtLinhas.Rows.Add(strEncomenda, oLinha("Linha"), oLinha("Produto"), Descricao(Produto(oLinha("Produto"))), oLinha("Qtd"), Numero(dblRecolhida))
            Next
        Next
        Return dtLinhas.DataSet
    End Function

    Private Shared Function EncomendasDe(ByVal dsEncomendas As DataSet) As List(Of String)
        Return dsEncomendas.Tables(0).Rows.Cast(Of DataRow).Select(Function(o) CStr(o("Encomenda"))).ToList()
    End Function

    ''' <summary>What is missing or unknown among a load's vehicle, date, hour and orders.</summary>
    Private Shared Function CargaIncompleta(ByVal strDistribuidor As String, ByVal strViatura As String, ByVal dtmData As Date, ByVal dtmHora As Date, ByVal lstEncomendas As List(Of String), ByVal strCarga As String) As sttResultadoOperacao
        If strViatura = "" Then Return FaltaDados("Falta a viatura da carga!", "Viatura")
        If Linha("Viatura", "Matricula", strViatura) Is Nothing Then Return Cancelado("A viatura " & strViatura & " não existe!")
        If dtmData = Date.MinValue Then Return FaltaDados("Falta a data da carga!", "Data")
        If dtmHora = Date.MinValue Then Return FaltaDados("Falta a hora da carga!", "Hora")
        If lstEncomendas.Count = 0 Then Return FaltaDados("A carga não tem encomendas!", "Encomenda")
        For Each strEncomenda As String In lstEncomendas
            Dim strRecusa As String = EncomendaRecusada(strEncomenda, strDistribuidor, strCarga)
            If strRecusa IsNot Nothing Then Return Cancelado(strRecusa)
        Next
        Return Nothing
    End Function

    Private Shared Sub GuardaEncomendas(ByVal strCarga As String, ByVal lstEncomendas As List(Of String))
        For Each oLinha As DataRow In Linhas("CargaEncomenda", "Carga", strCarga)
            oLinha.Table.Rows.Remove(oLinha)
        Next
        For Each strEncomenda As String In lstEncomendas
            NovaLinha("CargaEncomenda", "Carga", strCarga, "Encomenda", strEncomenda)
        Next
    End Sub

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_CRI_ValidaCarga", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)>
    Public Function CAR_CRI_ValidaCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByRef strCarga As String, ByRef strEstado As String, ByRef strDescEstado As String, ByRef strDistribuidor As String, ByRef strDescDistribuidor As String, ByRef strMatricula As String, ByRef strDescMatricula As String, ByRef strDataCarga As String, ByRef strHoraCarga As String, ByRef dsEncomendas As DataSet, ByRef dsLinhasEncomendas As DataSet, ByRef strIdTransaccao As String) As sttResultadoOperacao
        Dim oCarga As DataRow = Linha("Carga", "Serie", strSerie, "Numero", strCarga)
        If oCarga Is Nothing Then Return Cancelado("A carga " & strCarga & " não existe na série " & strSerie & "!")
        strEstado = oCarga("Estado")
        strDescEstado = If(strEstado = "A", "Aberta", "Finalizada")
        strDistribuidor = oCarga("Distribuidor")
        strDescDistribuidor = Linha("Distribuidor", "Codigo", strDistribuidor)("Descricao")
        strMatricula = oCarga("Viatura")
        strDescMatricula = Linha("Viatura", "Matricula", strMatricula)("Descricao")
        strDataCarga = Format(Data(oCarga("Data")), "dd-MM-yyyy")
        strHoraCarga = oCarga("Hora")
        strIdTransaccao = oCarga("IdTransaccao")
        Dim lstEncomendas As List(Of String) = Linhas("CargaEncomenda", "Carga", strCarga).Select(Function(o) CStr(o("Encomenda"))).ToList()
        Dim dtEncomendas As DataTable = NovaTabela("Encomendas", "Encomenda")
        lstEncomendas.ForEach(Sub(e) dtEncomendas.Rows.Add(e))
        dsEncomendas = dtEncomendas.DataSet
        dsLinhasEncomendas = LinhasEncomendas(strCarga, lstEncomendas)
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_CRI_ValidaDistribuidor", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)>
    Public Function CAR_CRI_ValidaDistribuidor(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strDistribuidor As String, ByRef strDescDistribuidor As String) As sttResultadoOperacao
        Dim oDistribuidor As DataRow = Linha("Distribuidor", "Codigo", strDistribuidor)
        If oDistribuidor Is Nothing Then Return Cancelado("O distribuidor " & strDistribuidor & " não existe!")
        strDistribuidor = oDistribuidor("Codigo")
        strDescDistribuidor = oDistribuidor("Descricao")
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_CRI_ValidaViatura", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)>
    Public Function CAR_CRI_ValidaViatura(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strViatura As String, ByRef strDescViatura As String) As sttResultadoOperacao
        Dim oViatura As DataRow = Linha("Viatura", "Matricula", strViatura)
        If oViatura Is Nothing Then Return Cancelado("A viatura " & strViatura & " não existe!")
        strViatura = oViatura("Matricula")
        strDescViatura = oViatura("Descricao")
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_CRI_ValidaEncomenda", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)>
    Public Function CAR_CRI_ValidaEncomenda(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strDistribuidor As String, ByVal intNumDias As Integer, ByVal strSerieEncomenda As String, ByRef strEncomenda As String) As sttResultadoOperacao
        If Linha("Encomenda", "Serie", strSerieEncomenda, "Numero", strEncomenda) Is Nothing Then Return Cancelado("A encomenda " & strEncomenda & " não existe na série " & strSerieEncomenda & "!")
        Dim strRecusa As String = EncomendaRecusada(strEncomenda, strDistribuidor, strCarga, intNumDias)
        Return If(strRecusa Is Nothing, Sucesso(), Cancelado(strRecusa))
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_CRI_PesquisaLinhasEncomendasCarga", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)>
    Public Function CAR_CRI_PesquisaLinhasEncomendasCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal dsEncomendas As DataSet, ByRef dsLinhasEncomendas As DataSet) As sttResultadoOperacao
        dsLinhasEncomendas = LinhasEncomendas(strCarga, EncomendasDe(dsEncomendas))
        Return Sucesso()
    End Function

    'Passos do ecrã de criar carga (intAccao do cliente), que chegam como iAtalho
    Private Const CAR_CRI_PASSO_CARGA As Integer = 1, CAR_CRI_PASSO_DISTRIBUIDOR As Integer = 2, CAR_CRI_PASSO_VIATURA As Integer = 3, CAR_CRI_PASSO_ENCOMENDA As Integer = 6

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_CRI_ObtemDadosSeleccao", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)>
    Public Function CAR_CRI_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strCarga As String, ByVal strDistribuidor As String, ByVal strMatricula As String, ByVal strFiltro As String, ByVal intNumDias As Integer, ByVal strSerie As String, ByRef dsSel As DataSet) As sttResultadoOperacao
        Select Case iAtalho
            Case CAR_CRI_PASSO_CARGA
                dsSel = Seleccao(strFiltro, {"Carga", "Distribuidor", "Data", "Estado"}, Linhas("Carga", "Serie", strSerie).Select(Function(o) New Object() {o("Numero"), o("Distribuidor"), o("Data"), o("Estado")}))
            Case CAR_CRI_PASSO_DISTRIBUIDOR
                dsSel = Seleccao(strFiltro, {"Distribuidor", "Descricao"}, From o As DataRow In Dados.Tables("Distribuidor").Rows Select New Object() {o("Codigo"), o("Descricao")})
            Case CAR_CRI_PASSO_VIATURA
                dsSel = Seleccao(strFiltro, {"Viatura", "Descricao"}, From o As DataRow In Dados.Tables("Viatura").Rows Select New Object() {o("Matricula"), o("Descricao")})
            Case CAR_CRI_PASSO_ENCOMENDA
                dsSel = Seleccao(strFiltro, {"Encomenda", "Cliente", "Data"}, From o As DataRow In Dados.Tables("Encomenda").Rows
                                                                             Where EncomendaRecusada(o("Numero"), strDistribuidor, strCarga, intNumDias) Is Nothing
                                                                             Select New Object() {o("Numero"), o("Cliente"), Format(Date.Today.AddDays(-Val(o("Dias"))), "dd-MM-yyyy")})
            Case Else
                Return Cancelado("Este passo não tem lista!")
        End Select
        Return Sucesso()
    End Function

    ''' <summary>Creates a load, the next number of the series, with its orders; the number comes back in ValorRetorno.</summary>
    <WebMethod(), SoapDocumentMethod(NS & "/CAR_CRI_CriarCarga", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)>
    Public Function CAR_CRI_CriarCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strDistribuidor As String, ByVal strViatura As String, ByVal dtmData As Date, ByVal dtmHora As Date, ByVal dsEncomendas As DataSet) As sttResultadoOperacao
        If strDistribuidor = "" Then Return FaltaDados("Falta o distribuidor da carga!", "Distribuidor")
        If Linha("Distribuidor", "Codigo", strDistribuidor) Is Nothing Then Return Cancelado("O distribuidor " & strDistribuidor & " não existe!")
        Dim lstEncomendas As List(Of String) = EncomendasDe(dsEncomendas)
        Dim oFalta As sttResultadoOperacao = CargaIncompleta(strDistribuidor, strViatura, dtmData, dtmHora, lstEncomendas, "")
        If oFalta IsNot Nothing Then Return oFalta
        Dim strCarga As String = ProximoNumero("Carga", strSerie)
        NovaLinha("Carga", "Serie", strSerie, "Numero", strCarga, "Distribuidor", UCase(strDistribuidor), "Viatura", UCase(strViatura), "Data", Format(dtmData, "yyyy-MM-dd"), "Hora", Format(dtmHora, "HH:mm"), "Estado", "A", "IdTransaccao", strSerie & "-" & strCarga)
        GuardaEncomendas(strCarga, lstEncomendas)
        Return Sucesso(strCarga)
    End Function

    ''' <summary>Saves an open load's vehicle, date, hour and orders; an order with picks can't leave it.</summary>
    <WebMethod(), SoapDocumentMethod(NS & "/CAR_CRI_AlterarCarga", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)>
    Public Function CAR_CRI_AlterarCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strCarga As String, ByVal strViatura As String, ByVal dtmData As Date, ByVal dtmHora As Date, ByVal dsEncomendas As DataSet) As sttResultadoOperacao
        Dim oCarga As DataRow = Linha("Carga", "Serie", strSerie, "Numero", strCarga)
        If oCarga Is Nothing Then Return Cancelado("A carga " & strCarga & " não existe na série " & strSerie & "!")
        If oCarga("Estado") <> "A" Then Return Cancelado("A carga " & strCarga & " está finalizada!")
        Dim lstEncomendas As List(Of String) = EncomendasDe(dsEncomendas)
        Dim oFalta As sttResultadoOperacao = CargaIncompleta(oCarga("Distribuidor"), strViatura, dtmData, dtmHora, lstEncomendas, strCarga)
        If oFalta IsNot Nothing Then Return oFalta
        For Each oRecolha As DataRow In Linhas("Recolha", "Carga", strCarga)
            If Not lstEncomendas.Contains(oRecolha("Encomenda")) Then Return Cancelado("A encomenda " & oRecolha("Encomenda") & " já tem produtos recolhidos na carga " & strCarga & "!")
        Next
        oCarga("Viatura") = UCase(strViatura)
        oCarga("Data") = Format(dtmData, "yyyy-MM-dd")
        oCarga("Hora") = Format(dtmHora, "HH:mm")
        GuardaEncomendas(strCarga, lstEncomendas)
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_CRI_VerificaEncomendaRecolha", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_CRI_VerificaEncomendaRecolha(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strEncomenda As String) As sttResultadoOperacao
        If Linhas("Recolha", "Carga", strCarga, "Encomenda", strEncomenda).Any() Then Return Cancelado("A encomenda " & strEncomenda & " já tem produtos recolhidos na carga " & strCarga & "!")
        Return Sucesso()
    End Function

    ''' <summary>Prints a load's orders and their lines on the summary printer.</summary>
    <WebMethod(), SoapDocumentMethod(NS & "/CAR_CRI_ImprimirResumoEncomendas", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_CRI_ImprimirResumoEncomendas(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strNomeImpressoraResumo As String) As sttResultadoOperacao
        Dim oCarga As DataRow = Linha("Carga", "Numero", strCarga)
        If oCarga Is Nothing Then Return Cancelado("A carga " & strCarga & " não existe!")
        Dim oTexto As New Text.StringBuilder(CStr("Resumo da carga " & strCarga & vbLf & "Distribuidor " & oCarga("Distribuidor") & " Viatura " & oCarga("Viatura") & " " & Format(Data(oCarga("Data")), "dd-MM-yyyy") & " " & oCarga("Hora") & vbLf))
        For Each oEncomenda As DataRow In Linhas("CargaEncomenda", "Carga", strCarga)
            oTexto.Append("Encomenda " & oEncomenda("Encomenda") & " " & Linha("Encomenda", "Numero", oEncomenda("Encomenda"))("Cliente") & vbLf)
            For Each oLinha As DataRow In Linhas("LinhaEncomenda", "Numero", oEncomenda("Encomenda"))
                oTexto.Append("  " & oLinha("Produto") & " " & Descricao(Produto(oLinha("Produto"))) & " " & oLinha("Qtd") & vbLf)
            Next
        Next
        Imprime(strNomeImpressoraResumo, oTexto.ToString().TrimEnd())
        Return Sucesso()
    End Function

#End Region

#Region "Recolher carga"

    Private Shared Function EncomendasDaCarga(ByVal strCarga As String) As List(Of String)
        Return Linhas("CargaEncomenda", "Carga", strCarga).Select(Function(o) CStr(o("Encomenda"))).ToList()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_REC_PesquisaCargasEmCurso", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_REC_PesquisaCargasEmCurso(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strCargasEmCurso As String, ByVal strSerie As String) As sttResultadoOperacao
        Dim lstCargas As List(Of String) = Linhas("Carga", "Serie", strSerie, "Estado", "A").Select(Function(o) CStr(o("Numero") & " (" & o("Distribuidor") & " " & Format(Data(o("Data")), "dd-MM-yyyy") & ")")).ToList()
        strCargasEmCurso = If(lstCargas.Count = 0, "", "Cargas em curso:" & vbCrLf & String.Join(vbCrLf, lstCargas))
        Return Sucesso()
    End Function

    ''' <summary>A load with its distributor, vehicle, state, and the distributor's default warehouse and location.</summary>
    <WebMethod(), SoapDocumentMethod(NS & "/CAR_REC_ValidaCarga", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_REC_ValidaCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByRef strCarga As String, ByRef strEstado As String, ByRef strDescEstado As String, ByRef strDistribuidor As String, ByRef strDescDistribuidor As String, ByRef strViatura As String, ByRef strDescViatura As String, ByRef strIdTransaccao As String, ByRef strArmazemPorDefeito As String, ByRef strDescricaoArmazem As String, ByRef blnValidaLocal As Boolean, ByRef strLocalPorDefeito As String, ByRef strDescricaoLocal As String) As sttResultadoOperacao
        Dim oCarga As DataRow = Linha("Carga", "Serie", strSerie, "Numero", strCarga)
        If oCarga Is Nothing Then Return Cancelado("A carga " & strCarga & " não existe na série " & strSerie & "!")
        strEstado = oCarga("Estado")
        strDescEstado = If(strEstado = "A", "Aberta", "Finalizada")
        Dim oDistribuidor As DataRow = Linha("Distribuidor", "Codigo", oCarga("Distribuidor"))
        strDistribuidor = oDistribuidor("Codigo")
        strDescDistribuidor = oDistribuidor("Descricao")
        strViatura = oCarga("Viatura")
        strDescViatura = Linha("Viatura", "Matricula", strViatura)("Descricao")
        strIdTransaccao = oCarga("IdTransaccao")
        Dim oArmazem As DataRow = Linha("Armazem", "Codigo", oDistribuidor("ArmazemPorDefeito"))
        Dim oLocal As DataRow = Linha("Local", "Armazem", oDistribuidor("ArmazemPorDefeito"), "Codigo", oDistribuidor("LocalPorDefeito"))
        strArmazemPorDefeito = If(oArmazem Is Nothing, "", oArmazem("Codigo"))
        strDescricaoArmazem = If(oArmazem Is Nothing, "", oArmazem("Descricao"))
        blnValidaLocal = oArmazem Is Nothing OrElse oArmazem("ValidaLocal") = "S"
        strLocalPorDefeito = If(oLocal Is Nothing, "", oLocal("Codigo"))
        strDescricaoLocal = If(oLocal Is Nothing, "", oLocal("Descricao"))
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_REC_ValidaEncomenda", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_REC_ValidaEncomenda(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strSerieEncomenda As String, ByRef strEncomenda As String) As sttResultadoOperacao
        If Linha("Encomenda", "Serie", strSerieEncomenda, "Numero", strEncomenda) Is Nothing Then Return Cancelado("A encomenda " & strEncomenda & " não existe na série " & strSerieEncomenda & "!")
        If Not EncomendasDaCarga(strCarga).Contains(strEncomenda) Then Return Cancelado("A encomenda " & strEncomenda & " não está na carga " & strCarga & "!")
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_REC_ValidaArmazem", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_REC_ValidaArmazem(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strArmazem As String, ByRef strDescricao As String, ByRef blnValidaLocal As Boolean) As sttResultadoOperacao
        Return ValidaArmazem(strUtilizador, strPalavraChave, strArmazem, strDescricao, blnValidaLocal)
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_REC_ValidaLocal", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_REC_ValidaLocal(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strArmazem As String, ByRef strLocal As String, ByRef strDescricao As String) As sttResultadoOperacao
        Return ValidaLocal(strUtilizador, strPalavraChave, strLocal, strArmazem, strDescricao)
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_REC_ValidaProduto", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_REC_ValidaProduto(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strProduto As String, ByVal strEncomenda As String, ByVal dQtdRecolher As Decimal) As sttResultadoOperacao
        If Linha("LinhaEncomenda", "Numero", strEncomenda, "Produto", strProduto) Is Nothing Then Return Cancelado("O produto " & strProduto & " não faz parte da encomenda " & strEncomenda & "!")
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_REC_ValidaLote", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_REC_ValidaLote(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByRef strLote As String, ByVal strArmazem As String, ByVal strLocal As String, ByVal blnValidadeNaoUltrapassada As Boolean) As sttResultadoOperacao
        Dim oLote As DataRow = Linha("Lote", "Produto", strProduto, "Lote", strLote)
        If oLote Is Nothing Then Return Cancelado("O lote " & strLote & " não existe para o produto " & strProduto & "!")
        If blnValidadeNaoUltrapassada AndAlso Data(oLote("DataValidade")) < Date.Today Then Return Cancelado("O lote " & strLote & " está fora de validade!")
        strLote = oLote("Lote")
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_REC_ValidaCaixaM", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_REC_ValidaCaixaM(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByRef strCaixaM As String, ByRef strDescricao As String, ByRef dblQtd As Double, ByRef strCodBarras As String) As sttResultadoOperacao
        Return ValidaCaixaM(strUtilizador, strPalavraChave, strProduto, strCaixaM, strDescricao, dblQtd, strCodBarras)
    End Function

    ''' <summary>
    ''' Registers a picked line in an open load: the product must be in the order, the stock there,
    ''' and all that is picked of it no more than ordered plus the allowed percentage. The stock
    ''' leaves the warehouse.
    ''' </summary>
    <WebMethod(), SoapDocumentMethod(NS & "/CAR_REC_RegistarRecolha", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_REC_RegistarRecolha(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal strProduto As String, ByVal strArmazem As String, ByVal strLocal As String, ByVal strLote As String, ByVal dblQtd As Double, ByVal dblVolumes As Double, ByVal strCaixaM As String, ByVal dblQtdCaixaM As Double, ByVal strSerie As String, ByVal strDistribuidor As String, ByVal strMatricula As String, ByVal intNumDias As Integer, ByVal dblPercentagemPermitida As Double, ByVal intPesoVariavel As Integer, ByVal strEncomenda As String, ByVal strRequisicao As String) As sttResultadoOperacao
        Dim oRecusa As sttResultadoOperacao = Nothing
        If DocumentoAberto("Carga", strDocumento, "A carga " & strDocumento, "finalizada", oRecusa) Is Nothing Then Return oRecusa
        If dblQtd <= 0 Then Return FaltaDados("Falta a quantidade recolhida!", "Qtd")
        Dim oLinhaEncomenda As DataRow = Linha("LinhaEncomenda", "Numero", strEncomenda, "Produto", strProduto)
        If oLinhaEncomenda Is Nothing Then Return Cancelado("O produto " & strProduto & " não faz parte da encomenda " & strEncomenda & "!")
        If Stock(strArmazem, strLocal, strProduto, strLote) < dblQtd Then Return Cancelado("Stock insuficiente do produto " & strProduto & " lote " & strLote & " em " & Trim(strArmazem & " " & strLocal) & "!")
        Dim dblRecolhida As Double = Linhas("Recolha", "Carga", strDocumento, "Encomenda", strEncomenda, "Produto", strProduto).Sum(Function(o) Val(o("Qtd")))
        If dblRecolhida + dblQtd > Val(oLinhaEncomenda("Qtd")) * (1 + dblPercentagemPermitida / 100) Then Return Cancelado("A quantidade recolhida do produto " & strProduto & " excede a encomendada (" & oLinhaEncomenda("Qtd") & ") em mais de " & dblPercentagemPermitida & "%!")
        NovaLinha("Recolha", "Carga", strDocumento, "Linha", ProximaLinha(Linhas("Recolha", "Carga", strDocumento)), "Encomenda", strEncomenda, "Requisicao", strRequisicao, "Produto", strProduto, "Armazem", strArmazem, "Local", strLocal, "Lote", strLote, "Volumes", Numero(dblVolumes), "CaixaM", strCaixaM, "Qtd", Numero(dblQtd))
        MoveStock(strArmazem, strLocal, strProduto, strLote, -dblQtd)
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_REC_RemoverLinha", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_REC_RemoverLinha(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal intLinha As Integer) As sttResultadoOperacao
        Dim oRecusa As sttResultadoOperacao = Nothing
        If DocumentoAberto("Carga", strCarga, "A carga " & strCarga, "finalizada", oRecusa) Is Nothing Then Return oRecusa
        Dim oRecolha As DataRow = Linha("Recolha", "Carga", strCarga, "Linha", CStr(intLinha))
        If oRecolha Is Nothing Then Return Cancelado("A linha " & intLinha & " da carga " & strCarga & " não existe!")
        MoveStock(oRecolha("Armazem"), oRecolha("Local"), oRecolha("Produto"), oRecolha("Lote"), Val(oRecolha("Qtd")))
        oRecolha.Table.Rows.Remove(oRecolha)
        Return Sucesso()
    End Function

    ''' <summary>A load's picked lines; its products with the ordered and picked quantities; its orders' lines (of strEncomenda alone, where given).</summary>
    <WebMethod(), SoapDocumentMethod(NS & "/CAR_REC_RefrescaCarga", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_REC_RefrescaCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strEncomenda As String, ByRef dsResumo As DataSet, ByRef dsEncomendas As DataSet, ByRef dsProdutosCarga As DataSet) As sttResultadoOperacao
        If Linha("Carga", "Numero", strCarga) Is Nothing Then Return Cancelado("A carga " & strCarga & " não existe!")
        Dim dtProdutos As DataTable = NovaTabela("ProdutosCarga", "Linha", "Encomenda", "Requisicao", "Produto", "Descricao", "Lote", "Volumes", "CaixaM", "Qtd", "Armazem", "Local")
        For Each o As DataRow In Linhas("Recolha", "Carga", strCarga)
            dtProdutos.Rows.Add(o("Linha"), o("Encomenda"), o("Requisicao"), o("Produto"), Descricao(Produto(o("Produto"))), o("Lote"), o("Volumes"), o("CaixaM"), o("Qtd"), o("Armazem"), o("Local"))
        Next
        Dim lstEncomendas As List(Of String) = EncomendasDaCarga(strCarga)
        Dim dtResumo As DataTable = NovaTabela("ResumoCarga", "Produto", "Descricao", "QtdEncomendada", "QtdRecolhida")
        For Each oGrupo In LinhasEncomendas(strCarga, lstEncomendas).Tables(0).Rows.Cast(Of DataRow).GroupBy(Function(o) o("Produto").ToString())
            dtResumo.Rows.Add(oGrupo.Key, oGrupo.First()("Descricao"), Numero(oGrupo.Sum(Function(o) Val(o("Qtd")))), Numero(oGrupo.Sum(Function(o) Val(o("QtdRecolhida")))))
        Next
        dsEncomendas = LinhasEncomendas(strCarga, If(strEncomenda = "", lstEncomendas, New List(Of String) From {strEncomenda}))
        dsResumo = dtResumo.DataSet
        dsProdutosCarga = dtProdutos.DataSet
        Return Sucesso()
    End Function

    ''' <summary>The lines of a load's orders whose picked quantity differs from the ordered one.</summary>
    <WebMethod(), SoapDocumentMethod(NS & "/CAR_REC_ValidaEncomendasDirefencaRecolha", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_REC_ValidaEncomendasDirefencaRecolha(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByRef dtResult As DataTable) As sttResultadoOperacao
        If Linha("Carga", "Numero", strCarga) Is Nothing Then Return Cancelado("A carga " & strCarga & " não existe!")
        dtResult = NovaTabela("Diferencas", "Encomenda", "Produto", "Qtd", "QtdRecolhida")
        For Each o As DataRow In LinhasEncomendas(strCarga, EncomendasDaCarga(strCarga)).Tables(0).Rows
            If Val(o("Qtd")) <> Val(o("QtdRecolhida")) Then dtResult.Rows.Add(o("Encomenda"), o("Produto"), o("Qtd"), o("QtdRecolhida"))
        Next
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_REC_FinalizarCarga", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_REC_FinalizarCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String) As sttResultadoOperacao
        Dim oRecusa As sttResultadoOperacao = Nothing
        Dim oCarga As DataRow = DocumentoAberto("Carga", strCarga, "A carga " & strCarga, "finalizada", oRecusa)
        If oCarga Is Nothing Then Return oRecusa
        oCarga("Estado") = "F"
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_REC_ReabrirCarga", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_REC_ReabrirCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String) As sttResultadoOperacao
        Dim oCarga As DataRow = Linha("Carga", "Numero", strCarga)
        If oCarga Is Nothing Then Return Cancelado("A carga " & strCarga & " não existe!")
        If oCarga("Estado") = "A" Then Return Cancelado("A carga " & strCarga & " já está aberta!")
        oCarga("Estado") = "A"
        Return Sucesso()
    End Function

    ''' <summary>Prints a test invoice of a load: its picked lines, on the invoice printer's file.</summary>
    <WebMethod(), SoapDocumentMethod(NS & "/CAR_REC_ImpressaoFaturaTeste", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_REC_ImpressaoFaturaTeste(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFatura As String, ByVal IdTransaccaoAnterior As String) As sttResultadoOperacao
        Dim oCarga As DataRow = Linha("Carga", "Numero", strFatura)
        If oCarga Is Nothing Then Return Cancelado("A carga " & strFatura & " não existe!")
        Imprime("FaturaTeste", "Fatura de teste da carga " & strFatura & " (" & IdTransaccaoAnterior & ")" & vbLf & "Distribuidor " & oCarga("Distribuidor") & vbLf &
                String.Join(vbLf, Linhas("Recolha", "Carga", strFatura).Select(Function(o) o("Encomenda") & " " & o("Produto") & " " & Descricao(Produto(o("Produto"))) & " " & o("Lote") & " " & o("Qtd"))))
        Return Sucesso()
    End Function

    'Passos do ecrã de recolha (intAccao do cliente), que chegam como iAtalho
    Private Const CAR_REC_PASSO_CARGA As Integer = 1, CAR_REC_PASSO_ENCOMENDA As Integer = 2, CAR_REC_PASSO_ARMAZEM As Integer = 4, CAR_REC_PASSO_LOCAL As Integer = 5, CAR_REC_PASSO_PRODUTO As Integer = 6, CAR_REC_PASSO_LOTE As Integer = 7, CAR_REC_PASSO_CAIXAM As Integer = 9

    <WebMethod(), SoapDocumentMethod(NS & "/CAR_REC_ObtemDadosSeleccao", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function CAR_REC_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strCarga As String, ByVal strProduto As String, ByVal strArmazem As String, ByVal strLocal As String, ByVal strEncomenda As String, ByVal strFiltro As String, ByVal blnSoAbertas As Boolean, ByVal blnValidadeNaoUltrapassada As Boolean, ByVal blnComExistencia As Boolean, ByVal intNumDias As Integer, ByVal strSerie As String, ByRef dsSel As DataSet) As sttResultadoOperacao
        Select Case iAtalho
            Case CAR_REC_PASSO_CARGA
                dsSel = Seleccao(strFiltro, {"Carga", "Distribuidor", "Data", "Estado"}, From o In Linhas("Carga", "Serie", strSerie) Where Not blnSoAbertas OrElse o("Estado") = "A"
                                                                                         Select New Object() {o("Numero"), o("Distribuidor"), o("Data"), o("Estado")})
            Case CAR_REC_PASSO_ENCOMENDA
                dsSel = Seleccao(strFiltro, {"Encomenda", "Cliente"}, EncomendasDaCarga(strCarga).Select(Function(e) New Object() {e, Linha("Encomenda", "Numero", e)("Cliente")}))
            Case CAR_REC_PASSO_ARMAZEM
                dsSel = SeleccaoArmazens(strFiltro)
            Case CAR_REC_PASSO_LOCAL
                dsSel = SeleccaoLocais(strArmazem, strFiltro)
            Case CAR_REC_PASSO_PRODUTO
                dsSel = Seleccao(strFiltro, {"Produto", "Descricao", "Qtd", "QtdRecolhida"}, LinhasEncomendas(strCarga, {strEncomenda}).Tables(0).Rows.Cast(Of DataRow).Select(Function(o) New Object() {o("Produto"), o("Descricao"), o("Qtd"), o("QtdRecolhida")}))
            Case CAR_REC_PASSO_LOTE
                dsSel = SeleccaoLotes(strProduto, strArmazem, strLocal, strFiltro, blnValidadeNaoUltrapassada, blnComExistencia)
            Case CAR_REC_PASSO_CAIXAM
                dsSel = SeleccaoCaixas(strProduto, strFiltro)
            Case Else
                Return Cancelado("Este passo não tem lista!")
        End Select
        Return Sucesso()
    End Function

#End Region

#Region "Desmanchar paletes"

    <WebMethod(), SoapDocumentMethod(NS & "/PAL_PesquisaPaletesEmCurso", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)>
    Public Function PAL_PesquisaPaletesEmCurso(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strPaletesEmCurso As String) As sttResultadoOperacao
        Dim lstPaletes As List(Of String) = Linhas("Palete", "Estado", "A").Select(Function(o) CStr(o("Numero") & " (" & Format(Data(o("Data")), "dd-MM-yyyy") & ")")).ToList()
        strPaletesEmCurso = If(lstPaletes.Count = 0, "", "Paletes em curso:" & vbCrLf & String.Join(vbCrLf, lstPaletes))
        Return Sucesso()
    End Function

    ''' <summary>
    ''' A pallet document with its lines and their sums by product and lot, and its last line's
    ''' product and lot; an empty number opens a new document of the series on dtmData.
    ''' </summary>
    <WebMethod(), SoapDocumentMethod(NS & "/PAL_ValidaPalete", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)>
    Public Function PAL_ValidaPalete(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strSerie As String, ByRef strDocumento As String, ByRef strEstado As String, ByRef strDescEstado As String, ByRef dtmData As Date, ByRef strProduto As String, ByRef strDescProduto As String, ByRef strLote As String, ByRef dtmDataProducao As Date, ByRef dtmDataValidade As Date, ByRef dsProdutosPalete As DataSet, ByRef dsResumoPalete As DataSet) As sttResultadoOperacao
        If strDocumento = "" Then
            If dtmData = Date.MinValue Then Return FaltaDados("Falta a data do documento!", "Data")
            strDocumento = ProximoNumero("Palete", strSerie)
            NovaLinha("Palete", "Serie", strSerie, "Numero", strDocumento, "Data", Format(dtmData, "yyyy-MM-dd"), "Estado", "A")
        End If
        Dim oPalete As DataRow = Linha("Palete", "Serie", strSerie, "Numero", strDocumento)
        If oPalete Is Nothing Then Return Cancelado("O documento " & strDocumento & " não existe na série " & strSerie & "!")
        strEstado = oPalete("Estado")
        strDescEstado = If(strEstado = "A", "Aberto", "Finalizado")
        dtmData = Data(oPalete("Data"))
        Dim dtProdutos As DataTable = NovaTabela("ProdutosPalete", "Linha", "Produto", "Descricao", "Lote", "Volumes", "CaixaM", "Qtd", "UnidStk")
        For Each o As DataRow In Linhas("PaleteLinha", "Numero", strDocumento)
            Dim oProduto As DataRow = Produto(o("Produto"))
            dtProdutos.Rows.Add(o("Linha"), o("Produto"), Descricao(oProduto), o("Lote"), o("Volumes"), o("CaixaM"), o("Qtd"), oProduto("UnidStk"))
        Next
        Dim dtResumo As DataTable = NovaTabela("ResumoPalete", "Produto", "Descricao", "Lote", "Volumes", "Qtd", "UnidStk")
        For Each oGrupo In dtProdutos.Rows.Cast(Of DataRow).GroupBy(Function(o) o("Produto") & "|" & o("Lote"))
            Dim o As DataRow = oGrupo.First()
            dtResumo.Rows.Add(o("Produto"), o("Descricao"), o("Lote"), Numero(oGrupo.Sum(Function(x) Val(x("Volumes")))), Numero(oGrupo.Sum(Function(x) Val(x("Qtd")))), o("UnidStk"))
        Next
        Dim oUltima As DataRow = dtProdutos.Rows.Cast(Of DataRow).LastOrDefault()
        If oUltima IsNot Nothing Then
            strProduto = oUltima("Produto")
            strDescProduto = oUltima("Descricao")
            strLote = oUltima("Lote")
            Dim oLote As DataRow = Linha("Lote", "Produto", strProduto, "Lote", strLote)
            If oLote IsNot Nothing Then
                dtmDataProducao = Data(oLote("DataProducao"))
                dtmDataValidade = Data(oLote("DataValidade"))
            End If
        End If
        dsProdutosPalete = dtProdutos.DataSet
        dsResumoPalete = dtResumo.DataSet
        Return Sucesso()
    End Function

    ''' <summary>Adds a line to an open pallet document (a new one of the series where none is given); its number comes back in ValorRetorno.</summary>
    <WebMethod(), SoapDocumentMethod(NS & "/PAL_CriarAlterarPalete", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function PAL_CriarAlterarPalete(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal strProduto As String, ByVal strLote As String, ByVal dbVolumes As Double, ByVal strCaixaM As String, ByVal dbQtd As Double, ByVal strSerie As String) As sttResultadoOperacao
        Dim oRecusa As sttResultadoOperacao = Nothing
        If dbQtd <= 0 Then Return FaltaDados("Falta a quantidade!", "Qtd")
        Dim oProduto As DataRow = Produto(strProduto)
        If oProduto Is Nothing Then Return Cancelado("O produto " & strProduto & " não existe!")
        If oProduto("TemLote") = "S" AndAlso Linha("Lote", "Produto", strProduto, "Lote", strLote) Is Nothing Then Return FaltaDados("Falta o lote do produto " & strProduto & "!", "Lote")
        If strDocumento = "" Then
            strDocumento = ProximoNumero("Palete", strSerie)
            NovaLinha("Palete", "Serie", strSerie, "Numero", strDocumento, "Data", Format(Date.Today, "yyyy-MM-dd"), "Estado", "A")
        ElseIf DocumentoAberto("Palete", strDocumento, "O documento " & strDocumento, "finalizado", oRecusa) Is Nothing Then
            Return oRecusa
        End If
        NovaLinha("PaleteLinha", "Numero", strDocumento, "Linha", ProximaLinha(Linhas("PaleteLinha", "Numero", strDocumento)), "Produto", strProduto, "Lote", strLote, "Volumes", Numero(dbVolumes), "CaixaM", strCaixaM, "Qtd", Numero(dbQtd))
        Return Sucesso(strDocumento)
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/PAL_AnularLinhaPalete", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)>
    Public Function PAL_AnularLinhaPalete(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal iLinha As Integer) As sttResultadoOperacao
        Dim oRecusa As sttResultadoOperacao = Nothing
        If DocumentoAberto("Palete", strDocumento, "O documento " & strDocumento, "finalizado", oRecusa) Is Nothing Then Return oRecusa
        Dim oLinha As DataRow = Linha("PaleteLinha", "Numero", strDocumento, "Linha", CStr(iLinha))
        If oLinha Is Nothing Then Return Cancelado("A linha " & iLinha & " do documento " & strDocumento & " não existe!")
        oLinha.Table.Rows.Remove(oLinha)
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/PAL_FinalizaPalete", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)>
    Public Function PAL_FinalizaPalete(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String) As sttResultadoOperacao
        Dim oRecusa As sttResultadoOperacao = Nothing
        Dim oPalete As DataRow = DocumentoAberto("Palete", strDocumento, "O documento " & strDocumento, "finalizado", oRecusa)
        If oPalete Is Nothing Then Return oRecusa
        If Not Linhas("PaleteLinha", "Numero", strDocumento).Any() Then Return FaltaDados("O documento " & strDocumento & " não tem linhas!", "Produto")
        oPalete("Estado") = "F"
        Return Sucesso()
    End Function

    <WebMethod(), SoapDocumentMethod(NS & "/PAL_ReaberturaPalete", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)>
    Public Function PAL_ReaberturaPalete(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String) As sttResultadoOperacao
        Dim oPalete As DataRow = Linha("Palete", "Numero", strDocumento)
        If oPalete Is Nothing Then Return Cancelado("O documento " & strDocumento & " não existe!")
        If oPalete("Estado") = "A" Then Return Cancelado("O documento " & strDocumento & " já está aberto!")
        oPalete("Estado") = "A"
        Return Sucesso()
    End Function

    'Passos do ecrã de paletes (intAccao do cliente), que chegam como iAtalho
    Private Const PAL_PASSO_PALETE As Integer = 2, PAL_PASSO_PRODUTO As Integer = 3, PAL_PASSO_LOTE As Integer = 4, PAL_PASSO_CAIXAM As Integer = 6

    <WebMethod(), SoapDocumentMethod(NS & "/PAL_ObtemDadosSeleccao", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)>
    Public Function PAL_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strProduto As String, ByVal strFiltro As String, ByVal blnSoAbertas As Boolean, ByVal blnValidadeNaoUltrapassada As Boolean, ByRef dsSel As DataSet) As sttResultadoOperacao
        Select Case iAtalho
            Case PAL_PASSO_PALETE
                dsSel = Seleccao(strFiltro, {"Documento", "Data", "Estado"}, From o As DataRow In Dados.Tables("Palete").Rows Where Not blnSoAbertas OrElse o("Estado") = "A"
                                                                             Select New Object() {o("Numero"), o("Data"), o("Estado")})
            Case PAL_PASSO_PRODUTO
                dsSel = SeleccaoProdutos("", "", strFiltro, False)
            Case PAL_PASSO_LOTE
                dsSel = Seleccao(strFiltro, {"Lote", "Validade"}, From o In Linhas("Lote", "Produto", strProduto) Where Not blnValidadeNaoUltrapassada OrElse Data(o("DataValidade")) >= Date.Today
                                                                  Select New Object() {o("Lote"), Format(Data(o("DataValidade")), "dd-MM-yyyy")})
            Case PAL_PASSO_CAIXAM
                dsSel = SeleccaoCaixas(strProduto, strFiltro)
            Case Else
                Return Cancelado("Este passo não tem lista!")
        End Select
        Return Sucesso()
    End Function

#End Region

End Class
