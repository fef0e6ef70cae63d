' Client-side SOAP calls to the logistics web service, covering load reception, invoice-driven
' checking of products, lots and boxes, and pallet creation. Synchronous and Begin functions pack
' their arguments into an object array in declaration order and pass it to the inherited Invoke or
' BeginInvoke, which serialize a document/literal wrapped request. Invoke and EndInvoke return the
' reply as an object array in which slot 0 always holds the operation result and later slots hold
' the ByRef values in the order they are declared. Begin/End pairs split one round trip in two,
' and the End function must be given the IAsyncResult that its own Begin returned. The proxy keeps
' no state of its own between calls, so any order of operations is passed to the server unchanged.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsLogisticaDortano
    
    Partial Public Class ServLogisticaDortano
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The first attribute argument becomes the SOAPAction header, and the two namespaces must
        ''' match the service's XML namespace or the wrapped element will not be recognised and the
        ''' reply will not deserialize. Wrapped style sends one element named after the method, with
        ''' one child element for each parameter, so the parameter names below are part of the wire
        ''' format and renaming them changes the XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_RemoverLinha", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_RemoverLinha(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal intLinha As Integer) As sttResultadoOperacao
            ' Invoke finds this method's SOAP metadata through the name string, so the string must
            ' stay equal to the function name. The array must list the arguments in exactly the
            ' signature's order, because they are serialized by position against that metadata. A
            ' SOAP fault is raised here as a SoapException and a transport failure as a
            ' WebException, so the line below does not run on error.
            Dim results() As Object = Me.Invoke("CAR_REC_RemoverLinha", New Object() {strUtilizador, strPalavraChave, strCarga, intLinha})
            ' The operation has no ByRef parameters, so slot 0 holds the only value the reply
            ' carries.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs when the reply arrives, and
        ''' asyncState comes back as the AsyncState of the returned IAsyncResult, so a caller can
        ''' tell concurrent calls apart.
        ''' </summary>
        Public Function BeginCAR_REC_RemoverLinha(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal intLinha As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CAR_REC_RemoverLinha", New Object() {strUtilizador, strPalavraChave, strCarga, intLinha}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginCAR_REC_RemoverLinha. EndInvoke blocks
        ''' until the reply is complete and rethrows any fault the request produced.
        ''' </summary>
        Public Function EndCAR_REC_RemoverLinha(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Uses the same single-result pattern as the line removal call, sending only the
        ''' credentials and the load identifier, so the returned sttResultadoOperacao is the only
        ''' way the caller learns how the step went.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_FinalizarCarga", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_FinalizarCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String) As sttResultadoOperacao
            Dim results() As Object = Me.Invoke("CAR_REC_FinalizarCarga", New Object() {strUtilizador, strPalavraChave, strCarga})
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        Public Function BeginCAR_REC_FinalizarCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CAR_REC_FinalizarCarga", New Object() {strUtilizador, strPalavraChave, strCarga}, callback, asyncState)
        End Function
        
        Public Function EndCAR_REC_FinalizarCarga(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' The proxy records nothing about finalized loads, so calls to this and
        ''' CAR_REC_FinalizarCarga go out in whatever order the caller makes them, and the caller
        ''' must read the returned result to learn whether each step was accepted.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_ReabrirCarga", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_ReabrirCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String) As sttResultadoOperacao
            Dim results() As Object = Me.Invoke("CAR_REC_ReabrirCarga", New Object() {strUtilizador, strPalavraChave, strCarga})
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        Public Function BeginCAR_REC_ReabrirCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CAR_REC_ReabrirCarga", New Object() {strUtilizador, strPalavraChave, strCarga}, callback, asyncState)
        End Function
        
        Public Function EndCAR_REC_ReabrirCarga(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' IdTransaccaoAnterior is request-only: because it is passed ByVal, the reply carries no
        ''' updated copy of it, and slot 0 is the only value read back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_ImpressaoFaturaTeste", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_ImpressaoFaturaTeste(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFatura As String, ByVal IdTransaccaoAnterior As String) As sttResultadoOperacao
            Dim results() As Object = Me.Invoke("CAR_REC_ImpressaoFaturaTeste", New Object() {strUtilizador, strPalavraChave, strFatura, IdTransaccaoAnterior})
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Like the other Begin functions, this only starts the request; the result becomes
        ''' available through EndCAR_REC_ImpressaoFaturaTeste.
        ''' </summary>
        Public Function BeginCAR_REC_ImpressaoFaturaTeste(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFatura As String, ByVal IdTransaccaoAnterior As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CAR_REC_ImpressaoFaturaTeste", New Object() {strUtilizador, strPalavraChave, strFatura, IdTransaccaoAnterior}, callback, asyncState)
        End Function
        
        Public Function EndCAR_REC_ImpressaoFaturaTeste(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' The credentials, series and invoice are passed ByVal and are only sent. The eleven ByRef
        ''' parameters are sent with their current values and then overwritten from the reply, so
        ''' whatever the caller passes in for them is replaced after the call returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CON_ValidaProdutoFactura", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CON_ValidaProdutoFactura(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strFactura As String, ByRef strProduto As String, ByRef strDescricao1 As String, ByRef strDescricao2 As String, ByRef strDescricao3 As String, ByRef strCaixaM As String, ByRef blnTemCaixaM As Boolean, ByRef strDescCaixaM As String, ByRef dblQtdCaixaM As Double, ByRef strUnidStk As String, ByRef strCodBarras As String, ByRef blnTemLote As Boolean) As sttResultadoOperacao
            ' The request array carries all fifteen parameters, but only twelve reply slots are
            ' read: the result plus the eleven ByRef values.
            Dim results() As Object = Me.Invoke("CON_ValidaProdutoFactura", New Object() {strUtilizador, strPalavraChave, strSerie, strFactura, strProduto, strDescricao1, strDescricao2, strDescricao3, strCaixaM, blnTemCaixaM, strDescCaixaM, dblQtdCaixaM, strUnidStk, strCodBarras, blnTemLote})
            ' Slots follow the ByRef declaration order and skip every ByVal parameter. strProduto
            ' is the fifth argument sent yet comes back at slot 1, and blnTemLote, the fifteenth,
            ' comes back at slot 11. Reordering these assignments would silently swap fields of
            ' the same type.
            strProduto = CType(results(1),String)
            strDescricao1 = CType(results(2),String)
            strDescricao2 = CType(results(3),String)
            strDescricao3 = CType(results(4),String)
            strCaixaM = CType(results(5),String)
            ' CType unboxes the object; a Nothing slot would yield False here and 0 for the Double
            ' below rather than throwing.
            blnTemCaixaM = CType(results(6),Boolean)
            strDescCaixaM = CType(results(7),String)
            dblQtdCaixaM = CType(results(8),Double)
            strUnidStk = CType(results(9),String)
            strCodBarras = CType(results(10),String)
            blnTemLote = CType(results(11),Boolean)
            ' The outputs above are assigned whether or not this result reports success, so
            ' callers should check it before relying on them.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' The ByRef parameters become ByVal here because starting an asynchronous call cannot
        ''' write values back. They are only sent, and the server's values are collected by
        ''' EndCON_ValidaProdutoFactura.
        ''' </summary>
        Public Function BeginCON_ValidaProdutoFactura(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strFactura As String, ByVal strProduto As String, ByVal strDescricao1 As String, ByVal strDescricao2 As String, ByVal strDescricao3 As String, ByVal strCaixaM As String, ByVal blnTemCaixaM As Boolean, ByVal strDescCaixaM As String, ByVal dblQtdCaixaM As Double, ByVal strUnidStk As String, ByVal strCodBarras As String, ByVal blnTemLote As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CON_ValidaProdutoFactura", New Object() {strUtilizador, strPalavraChave, strSerie, strFactura, strProduto, strDescricao1, strDescricao2, strDescricao3, strCaixaM, blnTemCaixaM, strDescCaixaM, dblQtdCaixaM, strUnidStk, strCodBarras, blnTemLote}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Takes only the eleven output parameters, in the same order as the synchronous version,
        ''' and fills them from the same slot positions once EndInvoke returns.
        ''' </summary>
        Public Function EndCON_ValidaProdutoFactura(ByVal asyncResult As System.IAsyncResult, ByRef strProduto As String, ByRef strDescricao1 As String, ByRef strDescricao2 As String, ByRef strDescricao3 As String, ByRef strCaixaM As String, ByRef blnTemCaixaM As Boolean, ByRef strDescCaixaM As String, ByRef dblQtdCaixaM As Double, ByRef strUnidStk As String, ByRef strCodBarras As String, ByRef blnTemLote As Boolean) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strProduto = CType(results(1),String)
            strDescricao1 = CType(results(2),String)
            strDescricao2 = CType(results(3),String)
            strDescricao3 = CType(results(4),String)
            strCaixaM = CType(results(5),String)
            blnTemCaixaM = CType(results(6),Boolean)
            strDescCaixaM = CType(results(7),String)
            dblQtdCaixaM = CType(results(8),Double)
            strUnidStk = CType(results(9),String)
            strCodBarras = CType(results(10),String)
            blnTemLote = CType(results(11),Boolean)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' strLote travels both ways: the value the caller passes is sent in the request and then
        ''' replaced by the one in reply slot 1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CON_ValidaLoteFactura", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CON_ValidaLoteFactura(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strFactura As String, ByVal strProduto As String, ByRef strLote As String) As sttResultadoOperacao
            Dim results() As Object = Me.Invoke("CON_ValidaLoteFactura", New Object() {strUtilizador, strPalavraChave, strSerie, strFactura, strProduto, strLote})
            ' The lot is overwritten even when slot 0 reports a failure, so check the returned
            ' result before using it.
            strLote = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' strLote is only sent from here; the server's lot is read through
        ''' EndCON_ValidaLoteFactura.
        ''' </summary>
        Public Function BeginCON_ValidaLoteFactura(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strFactura As String, ByVal strProduto As String, ByVal strLote As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CON_ValidaLoteFactura", New Object() {strUtilizador, strPalavraChave, strSerie, strFactura, strProduto, strLote}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Unpacks slots 1 and 0 exactly as the synchronous call does, so both paths give the
        ''' caller the same values.
        ''' </summary>
        Public Function EndCON_ValidaLoteFactura(ByVal asyncResult As System.IAsyncResult, ByRef strLote As String) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strLote = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Three in-out values come back at slots 1 to 3 in declaration order: strCaixaM, then
        ''' strDescricao, then dblQtd.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CON_ValidaCaixaMFactura", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CON_ValidaCaixaMFactura(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strFactura As String, ByVal strProduto As String, ByRef strCaixaM As String, ByRef strDescricao As String, ByRef dblQtd As Double) As sttResultadoOperacao
            Dim results() As Object = Me.Invoke("CON_ValidaCaixaMFactura", New Object() {strUtilizador, strPalavraChave, strSerie, strFactura, strProduto, strCaixaM, strDescricao, dblQtd})
            strCaixaM = CType(results(1),String)
            strDescricao = CType(results(2),String)
            ' CType turns a Nothing slot into 0, which the caller cannot tell apart from a
            ' quantity of zero.
            dblQtd = CType(results(3),Double)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' The three box values are only sent here and are read back by EndCON_ValidaCaixaMFactura.
        ''' </summary>
        Public Function BeginCON_ValidaCaixaMFactura(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strFactura As String, ByVal strProduto As String, ByVal strCaixaM As String, ByVal strDescricao As String, ByVal dblQtd As Double, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CON_ValidaCaixaMFactura", New Object() {strUtilizador, strPalavraChave, strSerie, strFactura, strProduto, strCaixaM, strDescricao, dblQtd}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Slot positions match the synchronous version, so the two paths stay interchangeable.
        ''' </summary>
        Public Function EndCON_ValidaCaixaMFactura(ByVal asyncResult As System.IAsyncResult, ByRef strCaixaM As String, ByRef strDescricao As String, ByRef dblQtd As Double) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strCaixaM = CType(results(1),String)
            strDescricao = CType(results(2),String)
            dblQtd = CType(results(3),Double)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' strRota is ByVal even though it sits between ByRef parameters, so it gets no reply slot.
        ''' results(1) is strFactura, (2) is strTerceiro, (3) is dsFactura and (4) is dsProdutos,
        ''' while strRota, the sixth argument sent, is skipped.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CON_ValidaFactura", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CON_ValidaFactura(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByRef strFactura As String, ByRef strTerceiro As String, ByVal strRota As String, ByRef dsFactura As System.Data.DataSet, ByRef dsProdutos As System.Data.DataSet) As sttResultadoOperacao
            ' Both DataSets are serialized into the request as passed. Afterwards the caller's
            ' references point to DataSets deserialized from the reply rather than to the
            ' originals filled in place.
            Dim results() As Object = Me.Invoke("CON_ValidaFactura", New Object() {strUtilizador, strPalavraChave, strSerie, strFactura, strTerceiro, strRota, dsFactura, dsProdutos})
            ' After the call, strFactura holds the server's value from slot 1 instead of the one
            ' that was sent.
            strFactura = CType(results(1),String)
            strTerceiro = CType(results(2),String)
            dsFactura = CType(results(3),System.Data.DataSet)
            dsProdutos = CType(results(4),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Every argument, including the two DataSets, is only sent here; the returned invoice,
        ''' third party and DataSets arrive through EndCON_ValidaFactura.
        ''' </summary>
        Public Function BeginCON_ValidaFactura(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strFactura As String, ByVal strTerceiro As String, ByVal strRota As String, ByVal dsFactura As System.Data.DataSet, ByVal dsProdutos As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CON_ValidaFactura", New Object() {strUtilizador, strPalavraChave, strSerie, strFactura, strTerceiro, strRota, dsFactura, dsProdutos}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Omits strRota because it has no reply slot, and unpacks slots 1 to 4 in the same order
        ''' as the synchronous call.
        ''' </summary>
        Public Function EndCON_ValidaFactura(ByVal asyncResult As System.IAsyncResult, ByRef strFactura As String, ByRef strTerceiro As String, ByRef dsFactura As System.Data.DataSet, ByRef dsProdutos As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strFactura = CType(results(1),String)
            strTerceiro = CType(results(2),String)
            dsFactura = CType(results(3),System.Data.DataSet)
            dsProdutos = CType(results(4),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Only dsSel returns; iAtalho, strFiltro, intNumDias and the other selectors are
        ''' request-only values passed as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CON_ObtemDadosSeleccao", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CON_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strSerie As String, ByVal strRota As String, ByVal strProduto As String, ByVal strFactura As String, ByVal strFiltro As String, ByVal intNumDias As Integer, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' Ten arguments go out but only two slots are read back: the result at 0 and dsSel at
            ' 1.
            Dim results() As Object = Me.Invoke("CON_ObtemDadosSeleccao", New Object() {strUtilizador, strPalavraChave, iAtalho, strSerie, strRota, strProduto, strFactura, strFiltro, intNumDias, dsSel})
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' dsSel is sent as passed and the replacement DataSet is obtained through
        ''' EndCON_ObtemDadosSeleccao.
        ''' </summary>
        Public Function BeginCON_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strSerie As String, ByVal strRota As String, ByVal strProduto As String, ByVal strFactura As String, ByVal strFiltro As String, ByVal intNumDias As Integer, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CON_ObtemDadosSeleccao", New Object() {strUtilizador, strPalavraChave, iAtalho, strSerie, strRota, strProduto, strFactura, strFiltro, intNumDias, dsSel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Replaces the caller's dsSel reference with the one from slot 1, exactly as the
        ''' synchronous call does.
        ''' </summary>
        Public Function EndCON_ObtemDadosSeleccao(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' All twelve parameters are ByVal, so nothing but the result comes back. Quantities and
        ''' volumes travel as Double, so a fractional value such as 2.5 is passed through unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CON_CriarConferencia", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CON_CriarConferencia(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strFactura As String, ByVal strProduto As String, ByVal strLote As String, ByVal dblQtd As Double, ByVal dblVolumes As Double, ByVal strCaixaM As String, ByVal strRotina As String, ByVal strVersao As String, ByVal strRota As String) As sttResultadoOperacao
            Dim results() As Object = Me.Invoke("CON_CriarConferencia", New Object() {strUtilizador, strPalavraChave, strSerie, strFactura, strProduto, strLote, dblQtd, dblVolumes, strCaixaM, strRotina, strVersao, strRota})
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Sends the same twelve values in the same order, which must keep matching the synchronous
        ''' signature because both share one SOAP metadata entry.
        ''' </summary>
        Public Function BeginCON_CriarConferencia(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strFactura As String, ByVal strProduto As String, ByVal strLote As String, ByVal dblQtd As Double, ByVal dblVolumes As Double, ByVal strCaixaM As String, ByVal strRotina As String, ByVal strVersao As String, ByVal strRota As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CON_CriarConferencia", New Object() {strUtilizador, strPalavraChave, strSerie, strFactura, strProduto, strLote, dblQtd, dblVolumes, strCaixaM, strRotina, strVersao, strRota}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns only the result at slot 0, since the operation has no outputs.
        ''' </summary>
        Public Function EndCON_CriarConferencia(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Whatever this operation reports reaches the caller only through the returned
        ''' sttResultadoOperacao, because no ByRef detail comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CON_ValidaQtdConferida", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CON_ValidaQtdConferida(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strFactura As String, ByVal strRota As String) As sttResultadoOperacao
            Dim results() As Object = Me.Invoke("CON_ValidaQtdConferida", New Object() {strUtilizador, strPalavraChave, strSerie, strFactura, strRota})
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Takes the same five values as the synchronous call, followed by the usual callback and
        ''' state.
        ''' </summary>
        Public Function BeginCON_ValidaQtdConferida(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strFactura As String, ByVal strRota As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CON_ValidaQtdConferida", New Object() {strUtilizador, strPalavraChave, strSerie, strFactura, strRota}, callback, asyncState)
        End Function
        
        Public Function EndCON_ValidaQtdConferida(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' intLinha and intContador are Integer, so they must fit the 32-bit signed range. They go
        ''' out with the invoice and dblQtd as separate wrapped elements, in declaration order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CON_AnularLinhaConferencia", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CON_AnularLinhaConferencia(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFactura As String, ByVal intLinha As Integer, ByVal intContador As Integer, ByVal dblQtd As Double) As sttResultadoOperacao
            Dim results() As Object = Me.Invoke("CON_AnularLinhaConferencia", New Object() {strUtilizador, strPalavraChave, strFactura, intLinha, intContador, dblQtd})
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' The invoice, line, counter and quantity are only sent, and EndCON_AnularLinhaConferencia
        ''' reads back just the result.
        ''' </summary>
        Public Function BeginCON_AnularLinhaConferencia(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFactura As String, ByVal intLinha As Integer, ByVal intContador As Integer, ByVal dblQtd As Double, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CON_AnularLinhaConferencia", New Object() {strUtilizador, strPalavraChave, strFactura, intLinha, intContador, dblQtd}, callback, asyncState)
        End Function
        
        Public Function EndCON_AnularLinhaConferencia(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' These parameters use db rather than dbl prefixes, and since parameter names become
        ''' element names in the wrapped request, they must stay as the service expects. The call
        ''' blocks until the reply arrives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/PAL_CriarAlterarPalete", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PAL_CriarAlterarPalete(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal strProduto As String, ByVal strLote As String, ByVal dbVolumes As Double, ByVal strCaixaM As String, ByVal dbQtd As Double, ByVal strSerie As String) As sttResultadoOperacao
            ' strSerie is last in this array, whereas in the invoice calls it follows the
            ' password, because each array follows its own signature.
            Dim results() As Object = Me.Invoke("PAL_CriarAlterarPalete", New Object() {strUtilizador, strPalavraChave, strDocumento, strProduto, strLote, dbVolumes, strCaixaM, dbQtd, strSerie})
            ' Only the result comes back, so the caller learns the outcome for the pallet solely
            ' through it.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
    End Class
    
End Namespace
