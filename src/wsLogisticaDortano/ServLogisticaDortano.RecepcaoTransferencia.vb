' Client-side proxy for a SOAP web service's goods-receipt, stock-transfer and label-printing
' operations, each exposed as a blocking call plus a Begin/End asynchronous pair. Every operation
' packs its arguments into an object array in declared order and hands it to the base protocol's
' Invoke or BeginInvoke, which serialise them as document/literal wrapped XML. Replies come back
' as an object array whose slot 0 is the sttResultadoOperacao result and whose later slots hold
' the ByRef parameters, in declared order. For the async pair, Begin sends the ByRef values as
' plain inputs and the matching End copies the returned slots back into its ByRef arguments.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsLogisticaDortano
    
    Partial Public Class ServLogisticaDortano
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The SOAP action and the request and response namespaces in this attribute must match the
        ''' service contract exactly, or the server cannot route the call. Wrapped style places the
        ''' parameters inside one element named after the operation, so argument names and order
        ''' form part of the wire format.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/REC_ValidaOrdCompra", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function REC_ValidaOrdCompra(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strFornecedor As String, ByRef strSubconta As String, ByRef strOrdCompra As String, ByVal blnExigeOrdCompra As Boolean, ByVal blnValidaDataEntrega As Boolean) As sttResultadoOperacao
            ' Invoke finds this method's SOAP metadata by the name passed as a string, so the
            ' string must stay equal to the method name. strFornecedor, strSubconta and
            ' strOrdCompra are ByRef and travel in both directions: their current values go out in
            ' the request, and the server's values come back.
            Dim results() As Object = Me.Invoke("REC_ValidaOrdCompra", New Object() {strUtilizador, strPalavraChave, strFornecedor, strSubconta, strOrdCompra, blnExigeOrdCompra, blnValidaDataEntrega})
            ' Reply slots follow ByRef declaration order after the return value. With three ByRef
            ' strings the array has four entries: 0 is the result, and 1 to 3 are supplier,
            ' subaccount and purchase order. A null slot simply sets the caller's variable to
            ' Nothing.
            strFornecedor = CType(results(1),String)
            strSubconta = CType(results(2),String)
            strOrdCompra = CType(results(3),String)
            ' The result is read last, so the ByRef outputs are already written when the caller
            ' inspects it. A SOAP fault or transport error is raised by Invoke as an exception,
            ' and none of these assignments then run.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' All seven values go out by value. The updated supplier, subaccount and order only reach
        ''' the caller through EndREC_ValidaOrdCompra. BeginInvoke uses the synchronous method's
        ''' name, and through it that method's attribute, so this method needs no attribute of its
        ''' own.
        ''' </summary>
        Public Function BeginREC_ValidaOrdCompra(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFornecedor As String, ByVal strSubconta As String, ByVal strOrdCompra As String, ByVal blnExigeOrdCompra As Boolean, ByVal blnValidaDataEntrega As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("REC_ValidaOrdCompra", New Object() {strUtilizador, strPalavraChave, strFornecedor, strSubconta, strOrdCompra, blnExigeOrdCompra, blnValidaDataEntrega}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be called once with the IAsyncResult returned by BeginREC_ValidaOrdCompra. Any
        ''' exception raised by the remote call surfaces here rather than in Begin.
        ''' </summary>
        Public Function EndREC_ValidaOrdCompra(ByVal asyncResult As System.IAsyncResult, ByRef strFornecedor As String, ByRef strSubconta As String, ByRef strOrdCompra As String) As sttResultadoOperacao
            ' EndInvoke blocks until the reply arrives if the call has not yet completed. It
            ' returns the same slot layout as the synchronous Invoke.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strFornecedor = CType(results(1),String)
            strSubconta = CType(results(2),String)
            strOrdCompra = CType(results(3),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Same namespace and action conventions as the other operations. Here every parameter is
        ''' ByVal, so the reply carries only the result slot.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/REC_ValidaProdutoEncForLin", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function REC_ValidaProdutoEncForLin(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFornecedor As String, ByVal strSubconta As String, ByVal strProduto As String, ByVal blnExigeOrdCompra As Boolean, ByVal strOrdCompra As String, ByVal iLinhaOrdCompra As Integer, ByVal blnValidaDataEntrega As Boolean) As sttResultadoOperacao
            ' Arguments are sent in declared order: credentials, supplier and subaccount, product,
            ' the two validation flags, then the purchase order and its line number. Reordering
            ' them would shift values onto the wrong wire elements.
            Dim results() As Object = Me.Invoke("REC_ValidaProdutoEncForLin", New Object() {strUtilizador, strPalavraChave, strFornecedor, strSubconta, strProduto, blnExigeOrdCompra, strOrdCompra, iLinhaOrdCompra, blnValidaDataEntrega})
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Mirrors the synchronous parameter list, followed by the callback and the state object.
        ''' Because nothing comes back except the result, the matching End method takes only the
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginREC_ValidaProdutoEncForLin(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFornecedor As String, ByVal strSubconta As String, ByVal strProduto As String, ByVal blnExigeOrdCompra As Boolean, ByVal strOrdCompra As String, ByVal iLinhaOrdCompra As Integer, ByVal blnValidaDataEntrega As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("REC_ValidaProdutoEncForLin", New Object() {strUtilizador, strPalavraChave, strFornecedor, strSubconta, strProduto, blnExigeOrdCompra, strOrdCompra, iLinhaOrdCompra, blnValidaDataEntrega}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' With no ByRef parameters, only slot 0 of the reply is read. A result that is not an
        ''' sttResultadoOperacao makes CType throw.
        ''' </summary>
        Public Function EndREC_ValidaProdutoEncForLin(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' The largest receipt call. It carries two Date values, which are value types: an unset
        ''' date is sent as its default value rather than omitted. eCMP_RecolhaEntrada is the only
        ''' ByRef argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/REC_RecolhaEntrada", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function REC_RecolhaEntrada(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal strProduto As String, ByVal dbPercentagemRecMP As Double, ByVal strArmazem As String, ByVal strLote As String, ByVal strFornecedor As String, ByVal dblQtd As Double, ByVal dblVolumes As Double, ByVal strSerie As String, ByVal strMatricula As String, ByVal strSubConta As String, ByVal strDocOrigem As String, ByVal dtmDataProducao As Date, ByVal dtmDataValidade As Date, ByVal strLocal As String, ByVal strCaixaM As String, ByVal blnExigeOrdCompra As Boolean, ByVal strOrdCompra As String, ByVal iLinhaOrdCompra As Integer, ByVal blnValidaDataEntrega As Boolean, ByRef eCMP_RecolhaEntrada As eRecolhaEntrada, ByVal strImpValidade As String) As sttResultadoOperacao
            ' eCMP_RecolhaEntrada appears in the request array at its declared position, second to
            ' last, so its incoming value is sent to the server as well. strImpValidade follows
            ' it, since the array mirrors the parameter list exactly.
            Dim results() As Object = Me.Invoke("REC_RecolhaEntrada", New Object() {strUtilizador, strPalavraChave, strDocumento, strProduto, dbPercentagemRecMP, strArmazem, strLote, strFornecedor, dblQtd, dblVolumes, strSerie, strMatricula, strSubConta, strDocOrigem, dtmDataProducao, dtmDataValidade, strLocal, strCaixaM, blnExigeOrdCompra, strOrdCompra, iLinhaOrdCompra, blnValidaDataEntrega, eCMP_RecolhaEntrada, strImpValidade})
            ' Slot 1 holds the single ByRef value, eCMP_RecolhaEntrada, which overwrites the
            ' caller's variable. This happens whatever the result in slot 0 reports, as long as no
            ' exception occurred.
            eCMP_RecolhaEntrada = CType(results(1),eRecolhaEntrada)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' The eCMP_RecolhaEntrada value goes out by value here. The server's updated value is only
        ''' recovered through EndREC_RecolhaEntrada's ByRef argument.
        ''' </summary>
        Public Function BeginREC_RecolhaEntrada(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal strProduto As String, ByVal dbPercentagemRecMP As Double, ByVal strArmazem As String, ByVal strLote As String, ByVal strFornecedor As String, ByVal dblQtd As Double, ByVal dblVolumes As Double, ByVal strSerie As String, ByVal strMatricula As String, ByVal strSubConta As String, ByVal strDocOrigem As String, ByVal dtmDataProducao As Date, ByVal dtmDataValidade As Date, ByVal strLocal As String, ByVal strCaixaM As String, ByVal blnExigeOrdCompra As Boolean, ByVal strOrdCompra As String, ByVal iLinhaOrdCompra As Integer, ByVal blnValidaDataEntrega As Boolean, ByVal eCMP_RecolhaEntrada As eRecolhaEntrada, ByVal strImpValidade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("REC_RecolhaEntrada", New Object() {strUtilizador, strPalavraChave, strDocumento, strProduto, dbPercentagemRecMP, strArmazem, strLote, strFornecedor, dblQtd, dblVolumes, strSerie, strMatricula, strSubConta, strDocOrigem, dtmDataProducao, dtmDataValidade, strLocal, strCaixaM, blnExigeOrdCompra, strOrdCompra, iLinhaOrdCompra, blnValidaDataEntrega, eCMP_RecolhaEntrada, strImpValidade}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Writes slot 1 back into eCMP_RecolhaEntrada, then returns slot 0, matching the
        ''' synchronous method's reply layout.
        ''' </summary>
        Public Function EndREC_RecolhaEntrada(ByVal asyncResult As System.IAsyncResult, ByRef eCMP_RecolhaEntrada As eRecolhaEntrada) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            eCMP_RecolhaEntrada = CType(results(1),eRecolhaEntrada)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Selection query for the receipt screens. dsSel is ByRef and is the only parameter
        ''' carrying data back. intNumDias comes after dsSel in the signature, so it also follows it
        ''' on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/REC_ObtemDadosSeleccao", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function REC_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strProduto As String, ByVal strFornecedor As String, ByVal strSubconta As String, ByVal strArmazem As String, ByVal blnExigeOrdCompra As Boolean, ByVal strOrdCompra As String, ByVal blnValidaDataEntrega As Boolean, ByVal strFiltro As String, ByRef dsSel As System.Data.DataSet, ByVal intNumDias As Integer) As sttResultadoOperacao
            ' dsSel is serialised into the request even though its role is output. Passing Nothing
            ' is accepted by the array, and the server's DataSet replaces it on return.
            Dim results() As Object = Me.Invoke("REC_ObtemDadosSeleccao", New Object() {strUtilizador, strPalavraChave, iAtalho, strProduto, strFornecedor, strSubconta, strArmazem, blnExigeOrdCompra, strOrdCompra, blnValidaDataEntrega, strFiltro, dsSel, intNumDias})
            ' The caller's dsSel variable is reassigned to the DataSet read from the response.
            ' Code that kept a reference to the DataSet passed in will not see the returned rows
            ' through that reference.
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' The same thirteen service arguments as the synchronous call are sent, including dsSel by
        ''' value. The returned DataSet must be collected through EndREC_ObtemDadosSeleccao.
        ''' </summary>
        Public Function BeginREC_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strProduto As String, ByVal strFornecedor As String, ByVal strSubconta As String, ByVal strArmazem As String, ByVal blnExigeOrdCompra As Boolean, ByVal strOrdCompra As String, ByVal blnValidaDataEntrega As Boolean, ByVal strFiltro As String, ByVal dsSel As System.Data.DataSet, ByVal intNumDias As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("REC_ObtemDadosSeleccao", New Object() {strUtilizador, strPalavraChave, iAtalho, strProduto, strFornecedor, strSubconta, strArmazem, blnExigeOrdCompra, strOrdCompra, blnValidaDataEntrega, strFiltro, dsSel, intNumDias}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads slot 1 into dsSel and returns slot 0. If the server sends no DataSet, dsSel
        ''' becomes Nothing, so callers should check it before use.
        ''' </summary>
        Public Function EndREC_ObtemDadosSeleccao(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Reverses a receipt line identified by series, document and line number. lngLinha is a
        ''' Long and goes out as a 64-bit integer, unlike the Integer line numbers used by other
        ''' operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/REC_AnularLinhaRecepcao", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function REC_AnularLinhaRecepcao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strDocumento As String, ByVal lngLinha As Long, ByVal strProduto As String, ByVal strArm As String, ByVal strTpMov As String, ByVal strLote As String, ByVal dblQtd As Double, ByVal datData As Date, ByVal stridTransaccao As String) As sttResultadoOperacao
            ' All twelve values are inputs, including datData and stridTransaccao, so the reply
            ' carries only the result.
            Dim results() As Object = Me.Invoke("REC_AnularLinhaRecepcao", New Object() {strUtilizador, strPalavraChave, strSerie, strDocumento, lngLinha, strProduto, strArm, strTpMov, strLote, dblQtd, datData, stridTransaccao})
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Fire-and-collect form of the line cancellation. The IAsyncResult must be passed to
        ''' EndREC_AnularLinhaRecepcao to obtain the result or any raised exception.
        ''' </summary>
        Public Function BeginREC_AnularLinhaRecepcao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strDocumento As String, ByVal lngLinha As Long, ByVal strProduto As String, ByVal strArm As String, ByVal strTpMov As String, ByVal strLote As String, ByVal dblQtd As Double, ByVal datData As Date, ByVal stridTransaccao As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("REC_AnularLinhaRecepcao", New Object() {strUtilizador, strPalavraChave, strSerie, strDocumento, lngLinha, strProduto, strArm, strTpMov, strLote, dblQtd, datData, stridTransaccao}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns slot 0 only, since no ByRef parameters exist for this operation.
        ''' </summary>
        Public Function EndREC_AnularLinhaRecepcao(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Three ByRef parameters: the transfer identifier and two DataSets. The server can both
        ''' read what the caller supplies and replace all three.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/TRA_ValidaTransferencia", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TRA_ValidaTransferencia(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByRef strTransferencia As String, ByRef dsProdutosTransferencia As System.Data.DataSet, ByRef dsResumoTransferencia As System.Data.DataSet) As sttResultadoOperacao
            ' strTransferencia, dsProdutosTransferencia and dsResumoTransferencia are sent in
            ' declared order after the series. Their positions here fix which reply slot each one
            ' comes back in.
            Dim results() As Object = Me.Invoke("TRA_ValidaTransferencia", New Object() {strUtilizador, strPalavraChave, strSerie, strTransferencia, dsProdutosTransferencia, dsResumoTransferencia})
            ' Slot 1 is the transfer string, slot 2 the products DataSet and slot 3 the summary
            ' DataSet. A reply with four entries is therefore expected; fewer would make the
            ' indexing throw.
            strTransferencia = CType(results(1),String)
            dsProdutosTransferencia = CType(results(2),System.Data.DataSet)
            dsResumoTransferencia = CType(results(3),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' The two DataSets and the transfer string go out by value. Their server-side replacements
        ''' only reach the caller through EndTRA_ValidaTransferencia.
        ''' </summary>
        Public Function BeginTRA_ValidaTransferencia(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strTransferencia As String, ByVal dsProdutosTransferencia As System.Data.DataSet, ByVal dsResumoTransferencia As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TRA_ValidaTransferencia", New Object() {strUtilizador, strPalavraChave, strSerie, strTransferencia, dsProdutosTransferencia, dsResumoTransferencia}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Unpacks slots 1 to 3 into the three ByRef arguments in the same order as the synchronous
        ''' method, then returns slot 0.
        ''' </summary>
        Public Function EndTRA_ValidaTransferencia(ByVal asyncResult As System.IAsyncResult, ByRef strTransferencia As String, ByRef dsProdutosTransferencia As System.Data.DataSet, ByRef dsResumoTransferencia As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strTransferencia = CType(results(1),String)
            dsProdutosTransferencia = CType(results(2),System.Data.DataSet)
            dsResumoTransferencia = CType(results(3),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Moves a quantity of a product and lot from an origin warehouse and location to a
        ''' destination warehouse and location. Every argument is an input, and only a result is
        ''' returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/TRA_Transferencia", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TRA_Transferencia(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal strProduto As String, ByVal iTipoLote As Integer, ByVal strArmazemOrigem As String, ByVal strLote As String, ByVal dblQtd As Double, ByVal dblVolumes As Double, ByVal strLocalOrigem As String, ByVal strSerie As String, ByVal strCaixaM As String, ByVal strArmazemDestino As String, ByVal strLocalDestino As String) As sttResultadoOperacao
            ' Fourteen values are sent in declared order. The origin fields precede the series and
            ' the box value, and the destination fields come last, so they must not be swapped
            ' when the signature changes.
            Dim results() As Object = Me.Invoke("TRA_Transferencia", New Object() {strUtilizador, strPalavraChave, strDocumento, strProduto, iTipoLote, strArmazemOrigem, strLote, dblQtd, dblVolumes, strLocalOrigem, strSerie, strCaixaM, strArmazemDestino, strLocalDestino})
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of the transfer. The same fourteen service arguments come first,
        ''' followed by the callback and the state object.
        ''' </summary>
        Public Function BeginTRA_Transferencia(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal strProduto As String, ByVal iTipoLote As Integer, ByVal strArmazemOrigem As String, ByVal strLote As String, ByVal dblQtd As Double, ByVal dblVolumes As Double, ByVal strLocalOrigem As String, ByVal strSerie As String, ByVal strCaixaM As String, ByVal strArmazemDestino As String, ByVal strLocalDestino As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TRA_Transferencia", New Object() {strUtilizador, strPalavraChave, strDocumento, strProduto, iTipoLote, strArmazemOrigem, strLote, dblQtd, dblVolumes, strLocalOrigem, strSerie, strCaixaM, strArmazemDestino, strLocalDestino}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes BeginTRA_Transferencia and returns its result. A fault from the server is
        ''' rethrown here.
        ''' </summary>
        Public Function EndTRA_Transferencia(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Selection query for the transfer screens, filtered by series, product, origin and
        ''' destination, lot, free-text filter and two Boolean flags. dsSel is the last parameter
        ''' and the only ByRef one.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/TRA_ObtemDadosSeleccao", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TRA_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strSerie As String, ByVal strProduto As String, ByVal strArmOrigem As String, ByVal strLocalOrigem As String, ByVal strArmDestino As String, ByVal strLote As String, ByVal strFiltro As String, ByVal blnValidadeNaoUltrapassada As Boolean, ByVal blnComExistencia As Boolean, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' dsSel travels in the request at the final position. The server's DataSet arrives in
            ' slot 1 of the reply.
            Dim results() As Object = Me.Invoke("TRA_ObtemDadosSeleccao", New Object() {strUtilizador, strPalavraChave, iAtalho, strSerie, strProduto, strArmOrigem, strLocalOrigem, strArmDestino, strLote, strFiltro, blnValidadeNaoUltrapassada, blnComExistencia, dsSel})
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' dsSel is sent by value here. The populated DataSet is only available from
        ''' EndTRA_ObtemDadosSeleccao.
        ''' </summary>
        Public Function BeginTRA_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strSerie As String, ByVal strProduto As String, ByVal strArmOrigem As String, ByVal strLocalOrigem As String, ByVal strArmDestino As String, ByVal strLote As String, ByVal strFiltro As String, ByVal blnValidadeNaoUltrapassada As Boolean, ByVal blnComExistencia As Boolean, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TRA_ObtemDadosSeleccao", New Object() {strUtilizador, strPalavraChave, iAtalho, strSerie, strProduto, strArmOrigem, strLocalOrigem, strArmDestino, strLote, strFiltro, blnValidadeNaoUltrapassada, blnComExistencia, dsSel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Assigns slot 1 to dsSel before returning the slot 0 result, as the synchronous method
        ''' does.
        ''' </summary>
        Public Function EndTRA_ObtemDadosSeleccao(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Cancels one transfer line, identified by document and Integer line number. Unlike
        ''' REC_AnularLinhaRecepcao, it needs no series, product or quantity.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/TRA_AnularLinhaTransferencia", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TRA_AnularLinhaTransferencia(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal iLinha As Integer) As sttResultadoOperacao
            ' Four inputs, and the reply carries only the result slot.
            Dim results() As Object = Me.Invoke("TRA_AnularLinhaTransferencia", New Object() {strUtilizador, strPalavraChave, strDocumento, iLinha})
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Begins the line cancellation. The returned IAsyncResult must be completed with
        ''' EndTRA_AnularLinhaTransferencia.
        ''' </summary>
        Public Function BeginTRA_AnularLinhaTransferencia(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal iLinha As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TRA_AnularLinhaTransferencia", New Object() {strUtilizador, strPalavraChave, strDocumento, iLinha}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns slot 0 and rethrows any error from the remote call.
        ''' </summary>
        Public Function EndTRA_AnularLinhaTransferencia(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Sends a label print request with thirty-one arguments, among them two printer names,
        ''' five description lines, the production and validity dates, and a company DataSet. The
        ''' only output is the result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/ImprimeEtiqueta", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImprimeEtiqueta(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strImpressora As String, ByVal intNumEmpresa As Integer, ByVal strProduto As String, ByVal strTipoProduto As String, ByVal iPesoLiquidoEscorrido As Integer, ByVal dblPercentagemAgua As Double, ByVal strUnidStk As String, ByVal strDescProduto1 As String, ByVal strDescProduto2 As String, ByVal strDescProduto3 As String, ByVal strDescProduto4 As String, ByVal strDescProduto5 As String, ByVal dblQtd As Double, ByVal strLote As String, ByVal datDataProducao As Date, ByVal datDataValidade As Date, ByVal intVolumes As Integer, ByVal strCaixaM As String, ByVal strDescCaixaM As String, ByVal blnImprimeA4 As Boolean, ByVal strImpressoraA4 As String, ByVal strCodBarras As String, ByVal strDocOrigem As String, ByVal dsEmpresa As System.Data.DataSet, ByVal strImpValidade As String, ByVal strImpProducao As String, ByVal strDescricaoArtePesca As String, ByVal strDescricaoSubzonaCaptura As String, ByVal strIngredientes As String) As sttResultadoOperacao
            ' Argument order is the wire contract. Adding a parameter means inserting it at the
            ' same position in this array, in the Begin array, and in the service definition.
            ' dsEmpresa is serialised as part of the request.
            Dim results() As Object = Me.Invoke("ImprimeEtiqueta", New Object() {strUtilizador, strPalavraChave, strImpressora, intNumEmpresa, strProduto, strTipoProduto, iPesoLiquidoEscorrido, dblPercentagemAgua, strUnidStk, strDescProduto1, strDescProduto2, strDescProduto3, strDescProduto4, strDescProduto5, dblQtd, strLote, datDataProducao, datDataValidade, intVolumes, strCaixaM, strDescCaixaM, blnImprimeA4, strImpressoraA4, strCodBarras, strDocOrigem, dsEmpresa, strImpValidade, strImpProducao, strDescricaoArtePesca, strDescricaoSubzonaCaptura, strIngredientes})
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of the label request, taking the same thirty-one service arguments
        ''' followed by the callback and the state object.
        ''' </summary>
        Public Function BeginImprimeEtiqueta(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strImpressora As String, ByVal intNumEmpresa As Integer, ByVal strProduto As String, ByVal strTipoProduto As String, ByVal iPesoLiquidoEscorrido As Integer, ByVal dblPercentagemAgua As Double, ByVal strUnidStk As String, ByVal strDescProduto1 As String, ByVal strDescProduto2 As String, ByVal strDescProduto3 As String, ByVal strDescProduto4 As String, ByVal strDescProduto5 As String, ByVal dblQtd As Double, ByVal strLote As String, ByVal datDataProducao As Date, ByVal datDataValidade As Date, ByVal intVolumes As Integer, ByVal strCaixaM As String, ByVal strDescCaixaM As String, ByVal blnImprimeA4 As Boolean, ByVal strImpressoraA4 As String, ByVal strCodBarras As String, ByVal strDocOrigem As String, ByVal dsEmpresa As System.Data.DataSet, ByVal strImpValidade As String, ByVal strImpProducao As String, ByVal strDescricaoArtePesca As String, ByVal strDescricaoSubzonaCaptura As String, ByVal strIngredientes As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ImprimeEtiqueta", New Object() {strUtilizador, strPalavraChave, strImpressora, intNumEmpresa, strProduto, strTipoProduto, iPesoLiquidoEscorrido, dblPercentagemAgua, strUnidStk, strDescProduto1, strDescProduto2, strDescProduto3, strDescProduto4, strDescProduto5, dblQtd, strLote, datDataProducao, datDataValidade, intVolumes, strCaixaM, strDescCaixaM, blnImprimeA4, strImpressoraA4, strCodBarras, strDocOrigem, dsEmpresa, strImpValidade, strImpProducao, strDescricaoArtePesca, strDescricaoSubzonaCaptura, strIngredientes}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes BeginImprimeEtiqueta and returns the result from slot 0. Printing failures
        ''' reported as SOAP faults surface here as exceptions.
        ''' </summary>
        Public Function EndImprimeEtiqueta(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
    End Class
    
End Namespace
