' Client-side SOAP calls that send a user name and password with each request to look up
' configuration, log in, read company data, and search or validate distributors, registrations,
' warehouses, locations and products, each returning an sttResultadoOperacao status. Every
' operation comes in three forms: a blocking call through Invoke, and a Begin/End pair through
' BeginInvoke and EndInvoke that must be used together with the same IAsyncResult. Arguments go
' out as an Object array in signature order. The reply comes back as an Object array whose element
' 0 is the operation result and whose later elements are the ByRef parameters in declared order,
' which are copied back to the caller. All methods share the endpoint URL, timeout and other
' connection settings held by the SoapHttpClientProtocol base.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsLogisticaDortano
    
    Partial Public Class ServLogisticaDortano
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The attribute fixes the SOAP action and namespaces. With Literal use and Wrapped style,
        ''' the request body is one element named after the operation, with each parameter as a
        ''' child element named after it. Renaming or reordering parameters therefore changes the
        ''' message the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/LeConfig_v8i", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LeConfig_v8i(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strChave1 As String, ByVal strChave2 As String, ByVal strChave3 As String, ByVal strChave4 As String, ByRef strParametro As String) As sttResultadoOperacao
            ' Invoke finds this method's SOAP metadata by the name string, so the string must
            ' match the method name exactly. strParametro's current value is sent as well, because
            ' ByRef parameters travel in both directions.
            Dim results() As Object = Me.Invoke("LeConfig_v8i", New Object() {strUtilizador, strPalavraChave, strChave1, strChave2, strChave3, strChave4, strParametro})
            ' The reply array holds only the return value and the ByRef parameters. Index 0 is the
            ' status and index 1 is the server's strParametro, which overwrites the caller's
            ' variable.
            strParametro = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. strParametro is ByVal here because only its
        ''' outgoing value is needed; the returned value is delivered by EndLeConfig_v8i. The
        ''' callback runs when the reply arrives, and asyncState is handed back through the
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginLeConfig_v8i(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strChave1 As String, ByVal strChave2 As String, ByVal strChave3 As String, ByVal strChave4 As String, ByVal strParametro As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the sync method's name so BeginInvoke picks up the same attribute metadata;
            ' this method carries none of its own.
            Return Me.BeginInvoke("LeConfig_v8i", New Object() {strUtilizador, strPalavraChave, strChave1, strChave2, strChave3, strChave4, strParametro}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginLeConfig_v8i. The reply indexes are the
        ''' same as in the synchronous version.
        ''' </summary>
        Public Function EndLeConfig_v8i(ByVal asyncResult As System.IAsyncResult, ByRef strParametro As String) As sttResultadoOperacao
            ' Blocks until the reply is ready, and rethrows any SOAP fault or transport error
            ' raised during the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strParametro = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Same pattern as above. strFilial is both sent and replaced by the reply, so whatever the
        ''' caller leaves in it reaches the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/Login", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Login(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strFilial As String) As sttResultadoOperacao
            ' With a single ByRef parameter, the reply has two elements: the status and strFilial.
            Dim results() As Object = Me.Invoke("Login", New Object() {strUtilizador, strPalavraChave, strFilial})
            strFilial = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' strFilial is only sent here; the returned value is read through EndLogin.
        ''' </summary>
        Public Function BeginLogin(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFilial As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Login", New Object() {strUtilizador, strPalavraChave, strFilial}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass the IAsyncResult from BeginLogin; results(1) is strFilial, as in the sync call.
        ''' </summary>
        Public Function EndLogin(ByVal asyncResult As System.IAsyncResult, ByRef strFilial As String) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strFilial = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' intNumEmpresa is ByVal, so it is sent but never appears in the reply array. dsEmpresa,
        ''' the only ByRef parameter, lands at index 1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/LerDadosEmpresa", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LerDadosEmpresa(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal intNumEmpresa As Integer, ByRef dsEmpresa As System.Data.DataSet) As sttResultadoOperacao
            ' dsEmpresa, which may be Nothing, is serialized into the request. The caller's
            ' variable is then pointed at whatever DataSet the reply carries.
            Dim results() As Object = Me.Invoke("LerDadosEmpresa", New Object() {strUtilizador, strPalavraChave, intNumEmpresa, dsEmpresa})
            dsEmpresa = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' dsEmpresa goes out with the request; the DataSet from the reply is only available
        ''' through EndLerDadosEmpresa.
        ''' </summary>
        Public Function BeginLerDadosEmpresa(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal intNumEmpresa As Integer, ByVal dsEmpresa As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LerDadosEmpresa", New Object() {strUtilizador, strPalavraChave, intNumEmpresa, dsEmpresa}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Index layout matches LerDadosEmpresa: status at 0, DataSet at 1.
        ''' </summary>
        Public Function EndLerDadosEmpresa(ByVal asyncResult As System.IAsyncResult, ByRef dsEmpresa As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            dsEmpresa = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Acesso has no ByRef parameters, so its reply carries only the status, and its End method
        ''' takes no extra arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/Acesso", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Acesso(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strNegocio As String) As sttResultadoOperacao
            ' Only element 0 is read; strNegocio is sent but nothing else comes back.
            Dim results() As Object = Me.Invoke("Acesso", New Object() {strUtilizador, strPalavraChave, strNegocio})
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' All three strings are sent in signature order.
        ''' </summary>
        Public Function BeginAcesso(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strNegocio As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Acesso", New Object() {strUtilizador, strPalavraChave, strNegocio}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass the IAsyncResult from BeginAcesso; any fault raised by the call surfaces here.
        ''' </summary>
        Public Function EndAcesso(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' strFiltro is sent as given. The DataSet the server sends back replaces dsSel at index 1,
        ''' and the current dsSel is sent as well.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/PesquisaDistribuidor", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PesquisaDistribuidor(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFiltro As String, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.Invoke("PesquisaDistribuidor", New Object() {strUtilizador, strPalavraChave, strFiltro, dsSel})
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' dsSel is sent with the request; the returned DataSet is collected by
        ''' EndPesquisaDistribuidor.
        ''' </summary>
        Public Function BeginPesquisaDistribuidor(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFiltro As String, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PesquisaDistribuidor", New Object() {strUtilizador, strPalavraChave, strFiltro, dsSel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same layout as the sync version: status at 0, DataSet at 1.
        ''' </summary>
        Public Function EndPesquisaDistribuidor(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Both strDistribuidor and strDescDistribuidor are ByRef, so they fill indexes 1 and 2 in
        ''' declaration order. The two assignments below depend on that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/ValidaDistribuidor", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidaDistribuidor(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strDistribuidor As String, ByRef strDescDistribuidor As String) As sttResultadoOperacao
            ' The request carries four values. The reply carries three: the status, the
            ' distributor value, then its description.
            Dim results() As Object = Me.Invoke("ValidaDistribuidor", New Object() {strUtilizador, strPalavraChave, strDistribuidor, strDescDistribuidor})
            strDistribuidor = CType(results(1),String)
            strDescDistribuidor = CType(results(2),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Both ByRef strings are passed ByVal so their starting values can be sent.
        ''' </summary>
        Public Function BeginValidaDistribuidor(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDistribuidor As String, ByVal strDescDistribuidor As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ValidaDistribuidor", New Object() {strUtilizador, strPalavraChave, strDistribuidor, strDescDistribuidor}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the same indexes as ValidaDistribuidor; changing the order in one must be mirrored
        ''' in the other.
        ''' </summary>
        Public Function EndValidaDistribuidor(ByVal asyncResult As System.IAsyncResult, ByRef strDistribuidor As String, ByRef strDescDistribuidor As String) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strDistribuidor = CType(results(1),String)
            strDescDistribuidor = CType(results(2),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Same shape as PesquisaDistribuidor: a filter string out, a DataSet back in dsSel at
        ''' index 1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/PesquisaMatricula", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PesquisaMatricula(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFiltro As String, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.Invoke("PesquisaMatricula", New Object() {strUtilizador, strPalavraChave, strFiltro, dsSel})
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        Public Function BeginPesquisaMatricula(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFiltro As String, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PesquisaMatricula", New Object() {strUtilizador, strPalavraChave, strFiltro, dsSel}, callback, asyncState)
        End Function
        
        Public Function EndPesquisaMatricula(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Same shape as ValidaDistribuidor: the registration at index 1 and its description at
        ''' index 2, both sent and overwritten.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/ValidaMatricula", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidaMatricula(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strMatricula As String, ByRef strDescricao As String) As sttResultadoOperacao
            Dim results() As Object = Me.Invoke("ValidaMatricula", New Object() {strUtilizador, strPalavraChave, strMatricula, strDescricao})
            strMatricula = CType(results(1),String)
            strDescricao = CType(results(2),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        Public Function BeginValidaMatricula(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strMatricula As String, ByVal strDescricao As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ValidaMatricula", New Object() {strUtilizador, strPalavraChave, strMatricula, strDescricao}, callback, asyncState)
        End Function
        
        Public Function EndValidaMatricula(ByVal asyncResult As System.IAsyncResult, ByRef strMatricula As String, ByRef strDescricao As String) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strMatricula = CType(results(1),String)
            strDescricao = CType(results(2),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Three ByRef parameters occupy indexes 1 to 3, and blnValidaLocal is read back from the
        ''' server along with the warehouse and its description.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/ValidaArmazem", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidaArmazem(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strArmazem As String, ByRef strDescricao As String, ByRef blnValidaLocal As Boolean) As sttResultadoOperacao
            Dim results() As Object = Me.Invoke("ValidaArmazem", New Object() {strUtilizador, strPalavraChave, strArmazem, strDescricao, blnValidaLocal})
            strArmazem = CType(results(1),String)
            strDescricao = CType(results(2),String)
            ' If that element is Nothing, CType yields False rather than throwing, so an absent
            ' value reads as False.
            blnValidaLocal = CType(results(3),Boolean)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' blnValidaLocal's starting value is sent too, like every other ByRef value.
        ''' </summary>
        Public Function BeginValidaArmazem(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strArmazem As String, ByVal strDescricao As String, ByVal blnValidaLocal As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ValidaArmazem", New Object() {strUtilizador, strPalavraChave, strArmazem, strDescricao, blnValidaLocal}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The three outputs use the same indexes as ValidaArmazem.
        ''' </summary>
        Public Function EndValidaArmazem(ByVal asyncResult As System.IAsyncResult, ByRef strArmazem As String, ByRef strDescricao As String, ByRef blnValidaLocal As Boolean) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strArmazem = CType(results(1),String)
            strDescricao = CType(results(2),String)
            blnValidaLocal = CType(results(3),Boolean)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' strArmazem sits between two ByRef parameters but is ByVal, so it is sent yet skipped in
        ''' the reply. For arguments (user, key, local, armazem, desc), the reply is (status, local,
        ''' desc), so strDescricao reads index 2, not 4.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/ValidaLocal", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidaLocal(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strLocal As String, ByVal strArmazem As String, ByRef strDescricao As String) As sttResultadoOperacao
            ' All five values, including the current strLocal and strDescricao, go out in
            ' signature order.
            Dim results() As Object = Me.Invoke("ValidaLocal", New Object() {strUtilizador, strPalavraChave, strLocal, strArmazem, strDescricao})
            strLocal = CType(results(1),String)
            strDescricao = CType(results(2),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' strArmazem is placed fourth here as well, because the request order must match the sync
        ''' signature.
        ''' </summary>
        Public Function BeginValidaLocal(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strLocal As String, ByVal strArmazem As String, ByVal strDescricao As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ValidaLocal", New Object() {strUtilizador, strPalavraChave, strLocal, strArmazem, strDescricao}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' There is no strArmazem parameter because that value is never returned.
        ''' </summary>
        Public Function EndValidaLocal(ByVal asyncResult As System.IAsyncResult, ByRef strLocal As String, ByRef strDescricao As String) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strLocal = CType(results(1),String)
            strDescricao = CType(results(2),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Of its 24 parameters, the credentials and strArmazem are ByVal, leaving 21 ByRef values
        ''' that come back at indexes 1 to 21.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/ValidaProdutoOrigemInterna", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidaProdutoOrigemInterna(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strProduto As String, ByVal strArmazem As String, ByRef strTipoProduto As String, ByRef iPesoLiquidoEscorrido As Integer, ByRef dblPercentagemAgua As Double, ByRef dbPercentagemRecMP As Double, ByRef strUnidStk As String, ByRef strDescricao1 As String, ByRef strDescricao2 As String, ByRef strDescricao3 As String, ByRef strDescricao4 As String, ByRef strDescricao5 As String, ByRef blnTemCaixasM As Boolean, ByRef blnTemVariasCaixasM As Boolean, ByRef strCaixaM As String, ByRef strDescCaixaM As String, ByRef dblQtdCaixaM As Double, ByRef strCodBarras As String, ByRef blnTemLote As Boolean, ByRef iTipoLote As Integer, ByRef intPesoVariavel As Integer, ByRef strApresentacao As String) As sttResultadoOperacao
            ' Every ByRef value is also sent, even those the server fills, so the request array
            ' has 24 entries while the reply has 22.
            Dim results() As Object = Me.Invoke("ValidaProdutoOrigemInterna", New Object() {strUtilizador, strPalavraChave, strProduto, strArmazem, strTipoProduto, iPesoLiquidoEscorrido, dblPercentagemAgua, dbPercentagemRecMP, strUnidStk, strDescricao1, strDescricao2, strDescricao3, strDescricao4, strDescricao5, blnTemCaixasM, blnTemVariasCaixasM, strCaixaM, strDescCaixaM, dblQtdCaixaM, strCodBarras, blnTemLote, iTipoLote, intPesoVariavel, strApresentacao})
            ' Index 1 is strProduto. Because the ByVal strArmazem is absent from the reply, each
            ' later output's index is its 1-based signature position minus 3. For example,
            ' strTipoProduto at position 5 reads index 2, and strApresentacao at position 24 reads
            ' index 21.
            strProduto = CType(results(1),String)
            strTipoProduto = CType(results(2),String)
            iPesoLiquidoEscorrido = CType(results(3),Integer)
            dblPercentagemAgua = CType(results(4),Double)
            dbPercentagemRecMP = CType(results(5),Double)
            strUnidStk = CType(results(6),String)
            strDescricao1 = CType(results(7),String)
            strDescricao2 = CType(results(8),String)
            strDescricao3 = CType(results(9),String)
            strDescricao4 = CType(results(10),String)
            strDescricao5 = CType(results(11),String)
            blnTemCaixasM = CType(results(12),Boolean)
            blnTemVariasCaixasM = CType(results(13),Boolean)
            strCaixaM = CType(results(14),String)
            strDescCaixaM = CType(results(15),String)
            dblQtdCaixaM = CType(results(16),Double)
            strCodBarras = CType(results(17),String)
            blnTemLote = CType(results(18),Boolean)
            ' CType to Integer or Double yields 0 for a Nothing element, so a zero here can be a
            ' real zero or an absent value.
            iTipoLote = CType(results(19),Integer)
            intPesoVariavel = CType(results(20),Integer)
            strApresentacao = CType(results(21),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Every ByRef value is taken ByVal so its starting value can be sent. The 21 returned
        ''' values are only collected by EndValidaProdutoOrigemInterna.
        ''' </summary>
        Public Function BeginValidaProdutoOrigemInterna(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByVal strArmazem As String, ByVal strTipoProduto As String, ByVal iPesoLiquidoEscorrido As Integer, ByVal dblPercentagemAgua As Double, ByVal dbPercentagemRecMP As Double, ByVal strUnidStk As String, ByVal strDescricao1 As String, ByVal strDescricao2 As String, ByVal strDescricao3 As String, ByVal strDescricao4 As String, ByVal strDescricao5 As String, ByVal blnTemCaixasM As Boolean, ByVal blnTemVariasCaixasM As Boolean, ByVal strCaixaM As String, ByVal strDescCaixaM As String, ByVal dblQtdCaixaM As Double, ByVal strCodBarras As String, ByVal blnTemLote As Boolean, ByVal iTipoLote As Integer, ByVal intPesoVariavel As Integer, ByVal strApresentacao As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ValidaProdutoOrigemInterna", New Object() {strUtilizador, strPalavraChave, strProduto, strArmazem, strTipoProduto, iPesoLiquidoEscorrido, dblPercentagemAgua, dbPercentagemRecMP, strUnidStk, strDescricao1, strDescricao2, strDescricao3, strDescricao4, strDescricao5, blnTemCaixasM, blnTemVariasCaixasM, strCaixaM, strDescCaixaM, dblQtdCaixaM, strCodBarras, blnTemLote, iTipoLote, intPesoVariavel, strApresentacao}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' strArmazem and the credentials are omitted because they are never returned. The ByRef
        ''' parameters are filled with the same indexes as the synchronous version, so a change to
        ''' one must be made in the other.
        ''' </summary>
        Public Function EndValidaProdutoOrigemInterna(ByVal asyncResult As System.IAsyncResult, ByRef strProduto As String, ByRef strTipoProduto As String, ByRef iPesoLiquidoEscorrido As Integer, ByRef dblPercentagemAgua As Double, ByRef dbPercentagemRecMP As Double, ByRef strUnidStk As String, ByRef strDescricao1 As String, ByRef strDescricao2 As String, ByRef strDescricao3 As String, ByRef strDescricao4 As String, ByRef strDescricao5 As String, ByRef blnTemCaixasM As Boolean, ByRef blnTemVariasCaixasM As Boolean, ByRef strCaixaM As String, ByRef strDescCaixaM As String, ByRef dblQtdCaixaM As Double, ByRef strCodBarras As String, ByRef blnTemLote As Boolean, ByRef iTipoLote As Integer, ByRef intPesoVariavel As Integer, ByRef strApresentacao As String) As sttResultadoOperacao
            ' The reply array here also has 22 elements; a shorter array would make a later index
            ' throw.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strProduto = CType(results(1),String)
            strTipoProduto = CType(results(2),String)
            iPesoLiquidoEscorrido = CType(results(3),Integer)
            dblPercentagemAgua = CType(results(4),Double)
            dbPercentagemRecMP = CType(results(5),Double)
            strUnidStk = CType(results(6),String)
            strDescricao1 = CType(results(7),String)
            strDescricao2 = CType(results(8),String)
            strDescricao3 = CType(results(9),String)
            strDescricao4 = CType(results(10),String)
            strDescricao5 = CType(results(11),String)
            blnTemCaixasM = CType(results(12),Boolean)
            blnTemVariasCaixasM = CType(results(13),Boolean)
            strCaixaM = CType(results(14),String)
            strDescCaixaM = CType(results(15),String)
            dblQtdCaixaM = CType(results(16),Double)
            strCodBarras = CType(results(17),String)
            blnTemLote = CType(results(18),Boolean)
            iTipoLote = CType(results(19),Integer)
            intPesoVariavel = CType(results(20),Integer)
            strApresentacao = CType(results(21),String)
            ' The status is read last. If any cast above throws, the caller's earlier ByRef
            ' variables have already been overwritten and no status is returned.
            Return CType(results(0),sttResultadoOperacao)
        End Function
    End Class
    
End Namespace
