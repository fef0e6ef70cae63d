' Exposes remote SOAP operations as typed methods on the web-service proxy class, most as a
' blocking call plus a Begin/End asynchronous pair. A blocking method passes its own name and an
' argument array to Invoke. Invoke posts the request and returns an object array. Slot 0 of that
' array is the operation's sttResultadoOperacao, and the following slots hold the ByRef outputs in
' declaration order; the method copies them back into its ByRef parameters. A Begin method sends
' the same array through BeginInvoke. Its IAsyncResult must later go to the matching End method,
' which unpacks the same slots.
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
        ''' Completes an asynchronous call started through BeginInvoke for this operation. The
        ''' operation has no outputs besides its result, so only slot 0 of the reply is read.
        ''' </summary>
        Public Function EndCAR_CRI_AlterarCarga(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            ' EndInvoke waits for the reply if it has not arrived yet and rethrows any error the
            ' call raised, so failures surface here rather than in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' The attribute supplies the SOAPAction header and the request and response namespaces.
        ''' With literal use and wrapped style, the arguments travel as child elements of an element
        ''' named after the operation, so renaming a parameter changes the XML the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_CRI_ImprimirResumoEncomend"& _ 
            "as", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_CRI_ImprimirResumoEncomendas(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strNomeImpressoraResumo As String) As sttResultadoOperacao
            ' Invoke finds this method by the name passed here and serializes the array against
            ' its signature. The string must therefore equal the method name, and the array must
            ' list arguments in parameter order. All four arguments are inputs, so only slot 0 is
            ' read from the reply.
            Dim results() As Object = Me.Invoke("CAR_CRI_ImprimirResumoEncomendas", New Object() {strUtilizador, strPalavraChave, strCarga, strNomeImpressoraResumo})
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs when the reply is ready, and
        ''' asyncState is handed back through the IAsyncResult's AsyncState.
        ''' </summary>
        Public Function BeginCAR_CRI_ImprimirResumoEncomendas(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strNomeImpressoraResumo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CAR_CRI_ImprimirResumoEncomendas", New Object() {strUtilizador, strPalavraChave, strCarga, strNomeImpressoraResumo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginCAR_CRI_ImprimirResumoEncomendas; the
        ''' result is read from slot 0, as in the blocking form.
        ''' </summary>
        Public Function EndCAR_CRI_ImprimirResumoEncomendas(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' The SOAPAction text is split over two lines only by string concatenation. The joined
        ''' value is what goes in the header, so an edit must keep both pieces intact.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_CRI_VerificaEncomendaReco"& _ 
            "lha", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_CRI_VerificaEncomendaRecolha(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strEncomenda As String) As sttResultadoOperacao
            ' strCarga and strEncomenda are both inputs. The outcome is reported only through the
            ' returned sttResultadoOperacao, with no output parameters.
            Dim results() As Object = Me.Invoke("CAR_CRI_VerificaEncomendaRecolha", New Object() {strUtilizador, strPalavraChave, strCarga, strEncomenda})
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Takes exactly the inputs of the blocking form, in the same order, followed by the
        ''' callback and state.
        ''' </summary>
        Public Function BeginCAR_CRI_VerificaEncomendaRecolha(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strEncomenda As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CAR_CRI_VerificaEncomendaRecolha", New Object() {strUtilizador, strPalavraChave, strCarga, strEncomenda}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass the IAsyncResult from BeginCAR_CRI_VerificaEncomendaRecolha; a result from a
        ''' different Begin method would be unpacked against the wrong reply.
        ''' </summary>
        Public Function EndCAR_CRI_VerificaEncomendaRecolha(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' strCargasEmCurso is ByRef: the caller's current value is sent in the request, and the
        ''' value from the reply replaces it on return.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_PesquisaCargasEmCurso", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_PesquisaCargasEmCurso(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strCargasEmCurso As String, ByVal strSerie As String) As sttResultadoOperacao
            ' strCargasEmCurso sits at index 2 of the request array because request indices follow
            ' the full parameter list, inputs included.
            Dim results() As Object = Me.Invoke("CAR_REC_PesquisaCargasEmCurso", New Object() {strUtilizador, strPalavraChave, strCargasEmCurso, strSerie})
            ' Reply slots are numbered differently from the request: slot 0 is the return value
            ' and slot 1 is the first ByRef parameter, here strCargasEmCurso. A null slot leaves
            ' the string as Nothing.
            strCargasEmCurso = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' The asynchronous form takes strCargasEmCurso ByVal because here it is only sent; the
        ''' server's value is recovered through EndCAR_REC_PesquisaCargasEmCurso.
        ''' </summary>
        Public Function BeginCAR_REC_PesquisaCargasEmCurso(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCargasEmCurso As String, ByVal strSerie As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CAR_REC_PesquisaCargasEmCurso", New Object() {strUtilizador, strPalavraChave, strCargasEmCurso, strSerie}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Writes the returned value into the caller's strCargasEmCurso before returning the
        ''' result. If EndInvoke throws, the assignment never runs and the caller's variable keeps
        ''' its old value.
        ''' </summary>
        Public Function EndCAR_REC_PesquisaCargasEmCurso(ByVal asyncResult As System.IAsyncResult, ByRef strCargasEmCurso As String) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strCargasEmCurso = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' blnSoAbertas travels as a boolean element. dsSel is serialized into the request as well,
        ''' then replaced by the DataSet from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_PesquisaCarga", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_PesquisaCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFiltro As String, ByVal blnSoAbertas As Boolean, ByVal strSerie As String, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.Invoke("CAR_REC_PesquisaCarga", New Object() {strUtilizador, strPalavraChave, strFiltro, blnSoAbertas, strSerie, dsSel})
            ' The caller's variable is rebound to the DataSet deserialized from slot 1 rather than
            ' refilled in place, so other references to the old DataSet keep seeing its old
            ' contents.
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' dsSel is ByVal here because it is only sent; the returned DataSet arrives through
        ''' EndCAR_REC_PesquisaCarga.
        ''' </summary>
        Public Function BeginCAR_REC_PesquisaCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFiltro As String, ByVal blnSoAbertas As Boolean, ByVal strSerie As String, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CAR_REC_PesquisaCarga", New Object() {strUtilizador, strPalavraChave, strFiltro, blnSoAbertas, strSerie, dsSel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Unpacks slot 1 into dsSel and slot 0 as the result, exactly as the blocking form does.
        ''' </summary>
        Public Function EndCAR_REC_PesquisaCarga(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Of sixteen parameters, the first three are plain inputs and the other thirteen are
        ''' ByRef. Each ByRef value, strCarga included, is sent with its current contents and then
        ''' overwritten from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_ValidaCarga", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_ValidaCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByRef strCarga As String, ByRef strEstado As String, ByRef strDescEstado As String, ByRef strDistribuidor As String, ByRef strDescDistribuidor As String, ByRef strViatura As String, ByRef strDescViatura As String, ByRef strIdTransaccao As String, ByRef strArmazemPorDefeito As String, ByRef strDescricaoArmazem As String, ByRef blnValidaLocal As Boolean, ByRef strLocalPorDefeito As String, ByRef strDescricaoLocal As String) As sttResultadoOperacao
            ' The request array has sixteen entries in signature order, so strCarga is at index 3
            ' here but is read back from reply slot 1.
            Dim results() As Object = Me.Invoke("CAR_REC_ValidaCarga", New Object() {strUtilizador, strPalavraChave, strSerie, strCarga, strEstado, strDescEstado, strDistribuidor, strDescDistribuidor, strViatura, strDescViatura, strIdTransaccao, strArmazemPorDefeito, strDescricaoArmazem, blnValidaLocal, strLocalPorDefeito, strDescricaoLocal})
            ' Reply slots 1 to 13 follow the order of the ByRef parameters only. For example,
            ' strIdTransaccao is the eighth ByRef parameter and so comes from results(8); the
            ' three ByVal inputs take no reply slot.
            strCarga = CType(results(1),String)
            strEstado = CType(results(2),String)
            strDescEstado = CType(results(3),String)
            strDistribuidor = CType(results(4),String)
            strDescDistribuidor = CType(results(5),String)
            strViatura = CType(results(6),String)
            strDescViatura = CType(results(7),String)
            strIdTransaccao = CType(results(8),String)
            strArmazemPorDefeito = CType(results(9),String)
            strDescricaoArmazem = CType(results(10),String)
            ' CType maps a null slot to False for a Boolean, so an absent value reads as False
            ' rather than raising an error.
            blnValidaLocal = CType(results(11),Boolean)
            strLocalPorDefeito = CType(results(12),String)
            strDescricaoLocal = CType(results(13),String)
            ' The result is read after every output has been copied, so the ByRef variables are
            ' already updated when the caller inspects it.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' All thirteen output values must still be supplied here, because the server receives them
        ''' as inputs. The array must keep the same order as in the blocking call.
        ''' </summary>
        Public Function BeginCAR_REC_ValidaCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strCarga As String, ByVal strEstado As String, ByVal strDescEstado As String, ByVal strDistribuidor As String, ByVal strDescDistribuidor As String, ByVal strViatura As String, ByVal strDescViatura As String, ByVal strIdTransaccao As String, ByVal strArmazemPorDefeito As String, ByVal strDescricaoArmazem As String, ByVal blnValidaLocal As Boolean, ByVal strLocalPorDefeito As String, ByVal strDescricaoLocal As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CAR_REC_ValidaCarga", New Object() {strUtilizador, strPalavraChave, strSerie, strCarga, strEstado, strDescEstado, strDistribuidor, strDescDistribuidor, strViatura, strDescViatura, strIdTransaccao, strArmazemPorDefeito, strDescricaoArmazem, blnValidaLocal, strLocalPorDefeito, strDescricaoLocal}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' After asyncResult, takes only the thirteen ByRef outputs, in the same order as the reply
        ''' slots 1 to 13 they are filled from.
        ''' </summary>
        Public Function EndCAR_REC_ValidaCarga(ByVal asyncResult As System.IAsyncResult, ByRef strCarga As String, ByRef strEstado As String, ByRef strDescEstado As String, ByRef strDistribuidor As String, ByRef strDescDistribuidor As String, ByRef strViatura As String, ByRef strDescViatura As String, ByRef strIdTransaccao As String, ByRef strArmazemPorDefeito As String, ByRef strDescricaoArmazem As String, ByRef blnValidaLocal As Boolean, ByRef strLocalPorDefeito As String, ByRef strDescricaoLocal As String) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strCarga = CType(results(1),String)
            strEstado = CType(results(2),String)
            strDescEstado = CType(results(3),String)
            strDistribuidor = CType(results(4),String)
            strDescDistribuidor = CType(results(5),String)
            strViatura = CType(results(6),String)
            strDescViatura = CType(results(7),String)
            strIdTransaccao = CType(results(8),String)
            strArmazemPorDefeito = CType(results(9),String)
            strDescricaoArmazem = CType(results(10),String)
            blnValidaLocal = CType(results(11),Boolean)
            strLocalPorDefeito = CType(results(12),String)
            strDescricaoLocal = CType(results(13),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Sends strFiltro and receives a DataSet in dsSel. The tables and columns of that DataSet
        ''' are whatever the server returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_PesquisaArmazem", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_PesquisaArmazem(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFiltro As String, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' dsSel is the last request entry and the only ByRef one, so it maps to reply slot 1.
            Dim results() As Object = Me.Invoke("CAR_REC_PesquisaArmazem", New Object() {strUtilizador, strPalavraChave, strFiltro, dsSel})
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Same four inputs as the blocking form; the DataSet from the reply is read by
        ''' EndCAR_REC_PesquisaArmazem.
        ''' </summary>
        Public Function BeginCAR_REC_PesquisaArmazem(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFiltro As String, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CAR_REC_PesquisaArmazem", New Object() {strUtilizador, strPalavraChave, strFiltro, dsSel}, callback, asyncState)
        End Function
        
        Public Function EndCAR_REC_PesquisaArmazem(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' strArmazem is sent and returned, so the caller's value may be replaced by the server's
        ''' value, together with strDescricao and blnValidaLocal.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_ValidaArmazem", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_ValidaArmazem(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strArmazem As String, ByRef strDescricao As String, ByRef blnValidaLocal As Boolean) As sttResultadoOperacao
            ' Request order is strUtilizador, strPalavraChave, strArmazem, strDescricao,
            ' blnValidaLocal. Reply slots 1 to 3 hold the last three of these, in that order.
            Dim results() As Object = Me.Invoke("CAR_REC_ValidaArmazem", New Object() {strUtilizador, strPalavraChave, strArmazem, strDescricao, blnValidaLocal})
            strArmazem = CType(results(1),String)
            strDescricao = CType(results(2),String)
            ' blnValidaLocal comes from slot 3, and CType turns a null slot into False.
            blnValidaLocal = CType(results(3),Boolean)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' The three output values are sent ByVal here; their returned values come back through
        ''' EndCAR_REC_ValidaArmazem.
        ''' </summary>
        Public Function BeginCAR_REC_ValidaArmazem(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strArmazem As String, ByVal strDescricao As String, ByVal blnValidaLocal As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CAR_REC_ValidaArmazem", New Object() {strUtilizador, strPalavraChave, strArmazem, strDescricao, blnValidaLocal}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Fills strArmazem, strDescricao and blnValidaLocal from slots 1 to 3 before returning
        ''' slot 0.
        ''' </summary>
        Public Function EndCAR_REC_ValidaArmazem(ByVal asyncResult As System.IAsyncResult, ByRef strArmazem As String, ByRef strDescricao As String, ByRef blnValidaLocal As Boolean) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strArmazem = CType(results(1),String)
            strDescricao = CType(results(2),String)
            blnValidaLocal = CType(results(3),Boolean)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' G_StrPosto is the only input besides strUtilizador and strPalavraChave. The two port
        ''' names, two integers and the printer name are ByRef outputs, read from reply slots 1 to 5
        ''' in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_LeParametrizacaoBalan"& _ 
            "ca", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_LeParametrizacaoBalanca(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal G_StrPosto As String, ByRef G_StrPortName As String, ByRef G_intTipoBalanca As Integer, ByRef G_StrPortName2 As String, ByRef G_intTipoBalanca2 As Integer, ByRef G_StrImpressora1 As String) As sttResultadoOperacao
            ' Request indices 3 to 7 carry the current values of the five outputs, so the caller's
            ' variables are sent even though the reply overwrites them.
            Dim results() As Object = Me.Invoke("CAR_REC_LeParametrizacaoBalanca", New Object() {strUtilizador, strPalavraChave, G_StrPosto, G_StrPortName, G_intTipoBalanca, G_StrPortName2, G_intTipoBalanca2, G_StrImpressora1})
            G_StrPortName = CType(results(1),String)
            ' CType maps a null slot to 0 for the Integer outputs, so a returned 0 cannot be told
            ' apart from an absent value.
            G_intTipoBalanca = CType(results(2),Integer)
            G_StrPortName2 = CType(results(3),String)
            G_intTipoBalanca2 = CType(results(4),Integer)
            G_StrImpressora1 = CType(results(5),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Both integer outputs are passed by value here only so they can be sent; their returned
        ''' values are read by EndCAR_REC_LeParametrizacaoBalanca.
        ''' </summary>
        Public Function BeginCAR_REC_LeParametrizacaoBalanca(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal G_StrPosto As String, ByVal G_StrPortName As String, ByVal G_intTipoBalanca As Integer, ByVal G_StrPortName2 As String, ByVal G_intTipoBalanca2 As Integer, ByVal G_StrImpressora1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CAR_REC_LeParametrizacaoBalanca", New Object() {strUtilizador, strPalavraChave, G_StrPosto, G_StrPortName, G_intTipoBalanca, G_StrPortName2, G_intTipoBalanca2, G_StrImpressora1}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Writes the five outputs in slot order 1 to 5, matching the parameter order after
        ''' asyncResult.
        ''' </summary>
        Public Function EndCAR_REC_LeParametrizacaoBalanca(ByVal asyncResult As System.IAsyncResult, ByRef G_StrPortName As String, ByRef G_intTipoBalanca As Integer, ByRef G_StrPortName2 As String, ByRef G_intTipoBalanca2 As Integer, ByRef G_StrImpressora1 As String) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            G_StrPortName = CType(results(1),String)
            G_intTipoBalanca = CType(results(2),Integer)
            G_StrPortName2 = CType(results(3),String)
            G_intTipoBalanca2 = CType(results(4),Integer)
            G_StrImpressora1 = CType(results(5),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' strArmazem and strFiltro are inputs. The reply's DataSet replaces the caller's dsSel.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_PesquisaLocal", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_PesquisaLocal(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strArmazem As String, ByVal strFiltro As String, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' dsSel is the fifth request entry but the first ByRef parameter, so it returns in
            ' slot 1.
            Dim results() As Object = Me.Invoke("CAR_REC_PesquisaLocal", New Object() {strUtilizador, strPalavraChave, strArmazem, strFiltro, dsSel})
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Same inputs as the blocking form, followed by the callback and state.
        ''' </summary>
        Public Function BeginCAR_REC_PesquisaLocal(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strArmazem As String, ByVal strFiltro As String, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CAR_REC_PesquisaLocal", New Object() {strUtilizador, strPalavraChave, strArmazem, strFiltro, dsSel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rebinds dsSel to the DataSet from slot 1; an exception from EndInvoke leaves the
        ''' caller's dsSel untouched.
        ''' </summary>
        Public Function EndCAR_REC_PesquisaLocal(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' strArmazem is input only. strLocal and strDescricao go out with their current values and
        ''' are replaced by the reply's values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_ValidaLocal", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_ValidaLocal(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strArmazem As String, ByRef strLocal As String, ByRef strDescricao As String) As sttResultadoOperacao
            ' Reply slot 1 is strLocal and slot 2 is strDescricao, following their order as ByRef
            ' parameters.
            Dim results() As Object = Me.Invoke("CAR_REC_ValidaLocal", New Object() {strUtilizador, strPalavraChave, strArmazem, strLocal, strDescricao})
            strLocal = CType(results(1),String)
            strDescricao = CType(results(2),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' strLocal and strDescricao are passed ByVal only to be sent; EndCAR_REC_ValidaLocal
        ''' returns their new values.
        ''' </summary>
        Public Function BeginCAR_REC_ValidaLocal(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strArmazem As String, ByVal strLocal As String, ByVal strDescricao As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CAR_REC_ValidaLocal", New Object() {strUtilizador, strPalavraChave, strArmazem, strLocal, strDescricao}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Copies slots 1 and 2 into strLocal and strDescricao, then returns slot 0.
        ''' </summary>
        Public Function EndCAR_REC_ValidaLocal(ByVal asyncResult As System.IAsyncResult, ByRef strLocal As String, ByRef strDescricao As String) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strLocal = CType(results(1),String)
            strDescricao = CType(results(2),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' strCarga and strFiltro are inputs. The matching rows come back as a DataSet that
        ''' replaces the caller's dsSel.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_PesquisaEncomenda", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_PesquisaEncomenda(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strFiltro As String, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.Invoke("CAR_REC_PesquisaEncomenda", New Object() {strUtilizador, strPalavraChave, strCarga, strFiltro, dsSel})
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' dsSel is sent with the inputs; pass the IAsyncResult returned here to
        ''' EndCAR_REC_PesquisaEncomenda to collect the reply.
        ''' </summary>
        Public Function BeginCAR_REC_PesquisaEncomenda(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strFiltro As String, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CAR_REC_PesquisaEncomenda", New Object() {strUtilizador, strPalavraChave, strCarga, strFiltro, dsSel}, callback, asyncState)
        End Function
        
        Public Function EndCAR_REC_PesquisaEncomenda(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As in the blocking form, the DataSet in slot 1 replaces the caller's reference
            ' before the result from slot 0 is returned.
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
    End Class
    
End Namespace
