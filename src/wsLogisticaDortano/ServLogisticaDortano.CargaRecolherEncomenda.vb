' Calls a remote SOAP web service through the SoapHttpClientProtocol base class, with one group of
' methods per service operation. Each operation has three forms: a blocking call, a Begin method
' that starts the request and returns an IAsyncResult, and an End method that waits for that
' request and unpacks the reply. Every form goes through the inherited Invoke, BeginInvoke or
' EndInvoke, so all calls share the endpoint address, timeout and credentials held by the
' instance. A reply arrives as an object array: element 0 is the operation's sttResultadoOperacao,
' and the later elements are the values for the ByRef parameters, in declaration order. A Begin
' call must be finished by the End method of the same operation, passing the IAsyncResult that
' Begin returned.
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
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_HF_ValidaEncomenda", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_HF_ValidaEncomenda(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal intNumDias As Integer, ByVal strSerieEncomenda As String, ByRef strEncomenda As String, ByVal strFamilia As String) As sttResultadoOperacao
            ' Invoke finds the SOAP action and message layout by looking up the attributed method
            ' whose name matches this string, so the string must equal the method name exactly.
            ' Arguments are matched to parameters by position, so the array must follow the
            ' parameter order. strEncomenda is included because a ByRef parameter is sent as input
            ' as well as read back.
            Dim results() As Object = Me.Invoke("CAR_REC_HF_ValidaEncomenda", New Object() {strUtilizador, strPalavraChave, strCarga, intNumDias, strSerieEncomenda, strEncomenda, strFamilia})
            ' results(1) holds the value the server returned for strEncomenda, the only ByRef
            ' parameter here, and it overwrites the caller's variable before the method returns.
            strEncomenda = CType(results(1),String)
            ' Element 0 is the operation's return value; the write-back above runs first, so the
            ' caller sees both the result and the updated order value.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_REC_HF_ValidaEncomenda(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal intNumDias As Integer, ByVal strSerieEncomenda As String, ByVal strEncomenda As String, ByVal strFamilia As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' strEncomenda is ByVal here because a Begin call cannot write back to the caller. The
            ' server's updated value reaches the caller only through
            ' EndCAR_REC_HF_ValidaEncomenda. BeginInvoke uses the name string, so the SOAP details
            ' come from the attribute on the blocking method.
            Return Me.BeginInvoke("CAR_REC_HF_ValidaEncomenda", New Object() {strUtilizador, strPalavraChave, strCarga, intNumDias, strSerieEncomenda, strEncomenda, strFamilia}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_REC_HF_ValidaEncomenda(ByVal asyncResult As System.IAsyncResult, ByRef strEncomenda As String) As sttResultadoOperacao
            ' EndInvoke waits until the request completes and returns the same reply array that
            ' the blocking call reads; asyncResult must be the object returned by
            ' BeginCAR_REC_HF_ValidaEncomenda.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The index layout matches the blocking call: index 1 carries strEncomenda back
            ' through the ByRef parameter.
            strEncomenda = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_ValidaEncomenda", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_ValidaEncomenda(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strSerieEncomenda As String, ByRef strEncomenda As String) As sttResultadoOperacao
            ' Compared with CAR_REC_HF_ValidaEncomenda, this sends five arguments, leaving out
            ' intNumDias and strFamilia, so the reply is read with the same indices.
            Dim results() As Object = Me.Invoke("CAR_REC_ValidaEncomenda", New Object() {strUtilizador, strPalavraChave, strCarga, strSerieEncomenda, strEncomenda})
            ' strEncomenda is in/out again: the caller's value goes into the request, and the
            ' value at index 1 of the reply replaces it.
            strEncomenda = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_REC_ValidaEncomenda(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strSerieEncomenda As String, ByVal strEncomenda As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Both the operation name and the argument order must stay in step with
            ' CAR_REC_ValidaEncomenda, whose attribute defines the message.
            Return Me.BeginInvoke("CAR_REC_ValidaEncomenda", New Object() {strUtilizador, strPalavraChave, strCarga, strSerieEncomenda, strEncomenda}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_REC_ValidaEncomenda(ByVal asyncResult As System.IAsyncResult, ByRef strEncomenda As String) As sttResultadoOperacao
            ' Finishes a request started by BeginCAR_REC_ValidaEncomenda; the reply holds the
            ' result and one ByRef value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Only here does the caller receive the server's order value for an asynchronous call,
            ' because the Begin method took it ByVal.
            strEncomenda = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_PesquisaProduto", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_PesquisaProduto(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strEncomenda As String, ByVal strArmazem As String, ByVal strFiltro As String, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' dsSel is ByRef, so the caller's DataSet variable is serialized into the request
            ' along with the filter strings, in the position it has in the parameter list.
            Dim results() As Object = Me.Invoke("CAR_REC_PesquisaProduto", New Object() {strUtilizador, strPalavraChave, strCarga, strEncomenda, strArmazem, strFiltro, dsSel})
            ' The caller's dsSel variable is reassigned to the DataSet object at index 1 of the
            ' reply.
            dsSel = CType(results(1),System.Data.DataSet)
            ' The result structure is returned separately from the data, so a caller reads it to
            ' judge the outcome; the DataSet alone does not show it.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_REC_PesquisaProduto(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strEncomenda As String, ByVal strArmazem As String, ByVal strFiltro As String, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The DataSet is taken ByVal and only sent; the returned one is available only through
            ' EndCAR_REC_PesquisaProduto.
            Return Me.BeginInvoke("CAR_REC_PesquisaProduto", New Object() {strUtilizador, strPalavraChave, strCarga, strEncomenda, strArmazem, strFiltro, dsSel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_REC_PesquisaProduto(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' Finishes a request started by BeginCAR_REC_PesquisaProduto; the reply has the same
            ' two elements as the blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 1 is the returned DataSet, which replaces whatever the caller's variable held.
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_ValidaProduto", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_ValidaProduto(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strProduto As String, ByVal strEncomenda As String, ByVal dQtdRecolher As Decimal) As sttResultadoOperacao
            ' No parameter is ByRef, so only element 0 of the reply is read. dQtdRecolher travels
            ' as a Decimal, unlike the Double quantities used by CAR_REC_ValidaCaixaM and
            ' CAR_REC_RegistarRecolha.
            Dim results() As Object = Me.Invoke("CAR_REC_ValidaProduto", New Object() {strUtilizador, strPalavraChave, strCarga, strProduto, strEncomenda, dQtdRecolher})
            ' The returned structure is the only output of this operation.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_REC_ValidaProduto(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strProduto As String, ByVal strEncomenda As String, ByVal dQtdRecolher As Decimal, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order matches CAR_REC_ValidaProduto, so strProduto comes before
            ' strEncomenda, the reverse of CAR_REC_PesquisaProduto.
            Return Me.BeginInvoke("CAR_REC_ValidaProduto", New Object() {strUtilizador, strPalavraChave, strCarga, strProduto, strEncomenda, dQtdRecolher}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_REC_ValidaProduto(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            ' With no ByRef parameters, this End method takes only the IAsyncResult.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is the only value read from the reply.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_PesquisaLote", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_PesquisaLote(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strArmazem As String, ByVal strLocal As String, ByVal strProduto As String, ByVal blnValidadeNaoUltrapassada As Boolean, ByVal blnComExistencia As Boolean, ByVal strFiltro As String, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' The two Boolean flags sit between strProduto and strFiltro. Swapping them in the
            ' array would still compile but send each flag under the other's parameter, because
            ' elements are matched to parameters by position.
            Dim results() As Object = Me.Invoke("CAR_REC_PesquisaLote", New Object() {strUtilizador, strPalavraChave, strArmazem, strLocal, strProduto, blnValidadeNaoUltrapassada, blnComExistencia, strFiltro, dsSel})
            ' As in the other search calls, index 1 is the DataSet returned by the server.
            dsSel = CType(results(1),System.Data.DataSet)
            ' The result structure comes from element 0, independent of whether a DataSet was
            ' returned.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_REC_PesquisaLote(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strArmazem As String, ByVal strLocal As String, ByVal strProduto As String, ByVal blnValidadeNaoUltrapassada As Boolean, ByVal blnComExistencia As Boolean, ByVal strFiltro As String, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same nine-element argument order as CAR_REC_PesquisaLote; dsSel is only
            ' sent here.
            Return Me.BeginInvoke("CAR_REC_PesquisaLote", New Object() {strUtilizador, strPalavraChave, strArmazem, strLocal, strProduto, blnValidadeNaoUltrapassada, blnComExistencia, strFiltro, dsSel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_REC_PesquisaLote(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' Finishes a request started by BeginCAR_REC_PesquisaLote.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The returned DataSet replaces the caller's variable through the ByRef parameter.
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_ValidaLote", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_ValidaLote(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByRef strLote As String, ByVal strArmazem As String, ByVal strLocal As String, ByVal blnValidadeNaoUltrapassada As Boolean) As sttResultadoOperacao
            ' strLote is the fourth argument and ByRef, so the caller's lot code is sent, and the
            ' server may send a different value back at index 1.
            Dim results() As Object = Me.Invoke("CAR_REC_ValidaLote", New Object() {strUtilizador, strPalavraChave, strProduto, strLote, strArmazem, strLocal, blnValidadeNaoUltrapassada})
            ' The caller's strLote is overwritten with the value the server returned for it.
            strLote = CType(results(1),String)
            ' The result structure is read after the lot code has been written back.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_REC_ValidaLote(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByVal strLote As String, ByVal strArmazem As String, ByVal strLocal As String, ByVal blnValidadeNaoUltrapassada As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' strLote is sent ByVal; the server's value for it can be read only through
            ' EndCAR_REC_ValidaLote.
            Return Me.BeginInvoke("CAR_REC_ValidaLote", New Object() {strUtilizador, strPalavraChave, strProduto, strLote, strArmazem, strLocal, blnValidadeNaoUltrapassada}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_REC_ValidaLote(ByVal asyncResult As System.IAsyncResult, ByRef strLote As String) As sttResultadoOperacao
            ' Finishes a request started by BeginCAR_REC_ValidaLote; the reply layout is the same
            ' as the blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 1 is the lot code value returned by the server.
            strLote = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_PesquisaCaixaM", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_PesquisaCaixaM(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByVal strFiltro As String, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' This search takes only the product and filter beside the two leading credentials and
            ' the ByRef DataSet, so the array has five elements.
            Dim results() As Object = Me.Invoke("CAR_REC_PesquisaCaixaM", New Object() {strUtilizador, strPalavraChave, strProduto, strFiltro, dsSel})
            ' Index 1 of the reply is assigned to dsSel.
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_REC_PesquisaCaixaM(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByVal strFiltro As String, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order must match CAR_REC_PesquisaCaixaM, because BeginInvoke uses that
            ' method's message description.
            Return Me.BeginInvoke("CAR_REC_PesquisaCaixaM", New Object() {strUtilizador, strPalavraChave, strProduto, strFiltro, dsSel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_REC_PesquisaCaixaM(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' Finishes a request started by BeginCAR_REC_PesquisaCaixaM.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The caller's dsSel is replaced by the DataSet at index 1.
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_ValidaCaixaM", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_ValidaCaixaM(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByRef strCaixaM As String, ByRef strDescricao As String, ByRef dblQtd As Double, ByRef strCodBarras As String) As sttResultadoOperacao
            ' Four ByRef parameters follow strProduto, so the reply array has five elements: the
            ' result plus one value for each. Their current values are sent in the request as
            ' well.
            Dim results() As Object = Me.Invoke("CAR_REC_ValidaCaixaM", New Object() {strUtilizador, strPalavraChave, strProduto, strCaixaM, strDescricao, dblQtd, strCodBarras})
            ' Example: for a reply of {result, box code, description, quantity, barcode}, index 1
            ' goes to strCaixaM, 2 to strDescricao, 3 to dblQtd and 4 to strCodBarras.
            strCaixaM = CType(results(1),String)
            strDescricao = CType(results(2),String)
            ' If element 3 were Nothing, CType would give 0 rather than raise an error, so a zero
            ' quantity cannot be told apart from a missing one at this point.
            dblQtd = CType(results(3),Double)
            strCodBarras = CType(results(4),String)
            ' The result is returned only after all four ByRef parameters have been assigned.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_REC_ValidaCaixaM(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByVal strCaixaM As String, ByVal strDescricao As String, ByVal dblQtd As Double, ByVal strCodBarras As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' All four in/out values are sent ByVal; dblQtd is boxed into the object array as a
            ' Double.
            Return Me.BeginInvoke("CAR_REC_ValidaCaixaM", New Object() {strUtilizador, strPalavraChave, strProduto, strCaixaM, strDescricao, dblQtd, strCodBarras}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_REC_ValidaCaixaM(ByVal asyncResult As System.IAsyncResult, ByRef strCaixaM As String, ByRef strDescricao As String, ByRef dblQtd As Double, ByRef strCodBarras As String) As sttResultadoOperacao
            ' Finishes a request started by BeginCAR_REC_ValidaCaixaM; the reply has the same
            ' five-element layout as the blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The assignments use the same indices as the blocking method, so any change to the
            ' parameter order must be made in both places.
            strCaixaM = CType(results(1),String)
            strDescricao = CType(results(2),String)
            dblQtd = CType(results(3),Double)
            strCodBarras = CType(results(4),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_RefrescaCarga", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_RefrescaCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strEncomenda As String, ByRef dsResumo As System.Data.DataSet, ByRef dsEncomendas As System.Data.DataSet, ByRef dsProdutosCarga As System.Data.DataSet) As sttResultadoOperacao
            ' Three DataSets are passed ByRef, and each one is sent in the request and replaced
            ' from the reply.
            Dim results() As Object = Me.Invoke("CAR_REC_RefrescaCarga", New Object() {strUtilizador, strPalavraChave, strCarga, strEncomenda, dsResumo, dsEncomendas, dsProdutosCarga})
            ' Indices 1, 2 and 3 map, in that order, to dsResumo, dsEncomendas and
            ' dsProdutosCarga, following their order in the parameter list.
            dsResumo = CType(results(1),System.Data.DataSet)
            dsEncomendas = CType(results(2),System.Data.DataSet)
            dsProdutosCarga = CType(results(3),System.Data.DataSet)
            ' The result at index 0 is returned after all three DataSets have been reassigned.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_REC_RefrescaCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strEncomenda As String, ByVal dsResumo As System.Data.DataSet, ByVal dsEncomendas As System.Data.DataSet, ByVal dsProdutosCarga As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The three DataSets are only sent here; the refreshed ones come back through
            ' EndCAR_REC_RefrescaCarga.
            Return Me.BeginInvoke("CAR_REC_RefrescaCarga", New Object() {strUtilizador, strPalavraChave, strCarga, strEncomenda, dsResumo, dsEncomendas, dsProdutosCarga}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_REC_RefrescaCarga(ByVal asyncResult As System.IAsyncResult, ByRef dsResumo As System.Data.DataSet, ByRef dsEncomendas As System.Data.DataSet, ByRef dsProdutosCarga As System.Data.DataSet) As sttResultadoOperacao
            ' Finishes a request started by BeginCAR_REC_RefrescaCarga.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The index-to-parameter mapping matches the blocking call: 1 summary, 2 orders, 3
            ' products, as the parameter names give them.
            dsResumo = CType(results(1),System.Data.DataSet)
            dsEncomendas = CType(results(2),System.Data.DataSet)
            dsProdutosCarga = CType(results(3),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_ValidaEncomendasDirefencaRe" & _ 
            "colha", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_ValidaEncomendasDirefencaRecolha(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByRef dtResult As System.Data.DataTable) As sttResultadoOperacao
            ' The string must match the method name exactly as it is spelled, including the split
            ' attribute action. dtResult is a DataTable, not a DataSet like the other calls, and
            ' it is sent and read back through the ByRef parameter.
            Dim results() As Object = Me.Invoke("CAR_REC_ValidaEncomendasDirefencaRecolha", New Object() {strUtilizador, strPalavraChave, strCarga, dtResult})
            ' Index 1 is cast to DataTable, so the reply must carry a table for this cast to
            ' succeed.
            dtResult = CType(results(1),System.Data.DataTable)
            ' The operation result comes from element 0, as in every other operation here.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_REC_ValidaEncomendasDirefencaRecolha(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal dtResult As System.Data.DataTable, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' dtResult is only sent; the server's table is read through
            ' EndCAR_REC_ValidaEncomendasDirefencaRecolha.
            Return Me.BeginInvoke("CAR_REC_ValidaEncomendasDirefencaRecolha", New Object() {strUtilizador, strPalavraChave, strCarga, dtResult}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_REC_ValidaEncomendasDirefencaRecolha(ByVal asyncResult As System.IAsyncResult, ByRef dtResult As System.Data.DataTable) As sttResultadoOperacao
            ' Finishes a request started by BeginCAR_REC_ValidaEncomendasDirefencaRecolha.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The caller's dtResult is replaced by the table at index 1.
            dtResult = CType(results(1),System.Data.DataTable)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_ObtemDadosSeleccao", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strCarga As String, ByVal strProduto As String, ByVal strArmazem As String, ByVal strLocal As String, ByVal strEncomenda As String, ByVal strFiltro As String, ByVal blnSoAbertas As Boolean, ByVal blnValidadeNaoUltrapassada As Boolean, ByVal blnComExistencia As Boolean, ByVal intNumDias As Integer, ByVal strSerie As String, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' The fifteen arguments must stay in parameter order. Among them, three Booleans sit
            ' next to each other and intNumDias sits between them and strSerie, so a positional
            ' slip would still compile but send wrong values.
            Dim results() As Object = Me.Invoke("CAR_REC_ObtemDadosSeleccao", New Object() {strUtilizador, strPalavraChave, iAtalho, strCarga, strProduto, strArmazem, strLocal, strEncomenda, strFiltro, blnSoAbertas, blnValidadeNaoUltrapassada, blnComExistencia, intNumDias, strSerie, dsSel})
            ' dsSel is the only ByRef parameter, so index 1 is the only element read besides the
            ' result.
            dsSel = CType(results(1),System.Data.DataSet)
            ' The result from element 0 is returned separately from the selection data.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_REC_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strCarga As String, ByVal strProduto As String, ByVal strArmazem As String, ByVal strLocal As String, ByVal strEncomenda As String, ByVal strFiltro As String, ByVal blnSoAbertas As Boolean, ByVal blnValidadeNaoUltrapassada As Boolean, ByVal blnComExistencia As Boolean, ByVal intNumDias As Integer, ByVal strSerie As String, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same fifteen-element argument order as CAR_REC_ObtemDadosSeleccao, with
            ' dsSel only sent.
            Return Me.BeginInvoke("CAR_REC_ObtemDadosSeleccao", New Object() {strUtilizador, strPalavraChave, iAtalho, strCarga, strProduto, strArmazem, strLocal, strEncomenda, strFiltro, blnSoAbertas, blnValidadeNaoUltrapassada, blnComExistencia, intNumDias, strSerie, dsSel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_REC_ObtemDadosSeleccao(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' Finishes a request started by BeginCAR_REC_ObtemDadosSeleccao.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The DataSet at index 1 replaces the caller's dsSel.
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_REC_RegistarRecolha", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAR_REC_RegistarRecolha(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal strProduto As String, ByVal strArmazem As String, ByVal strLocal As String, ByVal strLote As String, ByVal dblQtd As Double, ByVal dblVolumes As Double, ByVal strCaixaM As String, ByVal dblQtdCaixaM As Double, ByVal strSerie As String, ByVal strDistribuidor As String, ByVal strMatricula As String, ByVal intNumDias As Integer, ByVal dblPercentagemPermitida As Double, ByVal intPesoVariavel As Integer, ByVal strEncomenda As String, ByVal strRequisicao As String) As sttResultadoOperacao
            ' There are nineteen arguments, all ByVal. Several neighbours share a type, such as
            ' dblQtd and dblVolumes, or strArmazem, strLocal and strLote, so swapping two of them
            ' compiles but sends wrong values.
            Dim results() As Object = Me.Invoke("CAR_REC_RegistarRecolha", New Object() {strUtilizador, strPalavraChave, strDocumento, strProduto, strArmazem, strLocal, strLote, dblQtd, dblVolumes, strCaixaM, dblQtdCaixaM, strSerie, strDistribuidor, strMatricula, intNumDias, dblPercentagemPermitida, intPesoVariavel, strEncomenda, strRequisicao})
            ' Nothing is written back to the caller, so the returned structure is the only
            ' feedback from this operation.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_REC_RegistarRecolha(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal strProduto As String, ByVal strArmazem As String, ByVal strLocal As String, ByVal strLote As String, ByVal dblQtd As Double, ByVal dblVolumes As Double, ByVal strCaixaM As String, ByVal dblQtdCaixaM As Double, ByVal strSerie As String, ByVal strDistribuidor As String, ByVal strMatricula As String, ByVal intNumDias As Integer, ByVal dblPercentagemPermitida As Double, ByVal intPesoVariavel As Integer, ByVal strEncomenda As String, ByVal strRequisicao As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same nineteen-element array as CAR_REC_RegistarRecolha; the result is read
            ' through EndCAR_REC_RegistarRecolha.
            Return Me.BeginInvoke("CAR_REC_RegistarRecolha", New Object() {strUtilizador, strPalavraChave, strDocumento, strProduto, strArmazem, strLocal, strLote, dblQtd, dblVolumes, strCaixaM, dblQtdCaixaM, strSerie, strDistribuidor, strMatricula, intNumDias, dblPercentagemPermitida, intPesoVariavel, strEncomenda, strRequisicao}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_REC_RegistarRecolha(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            ' Finishes a request started by BeginCAR_REC_RegistarRecolha; with no ByRef
            ' parameters, only the IAsyncResult is needed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is the only value in the reply that this method reads.
            Return CType(results(0),sttResultadoOperacao)
        End Function
    End Class
    
End Namespace
