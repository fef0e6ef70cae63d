' Calls a remote SOAP service that searches and validates loads, distributors, vehicles and
' orders, reads selection data and order lines, and creates or alters loads. Every operation packs
' its arguments in declaration order into an Object array and hands it by operation name to the
' inherited Invoke or BeginInvoke. The reply is unpacked with element 0 as the
' sttResultadoOperacao result and later elements copied into the ByRef parameters in order. End
' methods must receive the IAsyncResult from their matching Begin method. No state is kept between
' calls apart from what the base class holds, such as Url, and strUtilizador and strPalavraChave
' travel as the first two arguments of every call.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsLogisticaDortano
    
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(Object())),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServLogisticaDortanoSoap", [Namespace]:="http://127.0.0.1/Dortano/wsLogisticaDortano")>  _
    Partial Public Class ServLogisticaDortano
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            ' MyBase.New must be the first statement of a VB constructor; the defaults the
            ' inherited client protocol sets up stay in force except for Url, which is replaced on
            ' the next line.
            MyBase.New
            ' The endpoint is fixed here for every new instance; a caller targeting another server
            ' must set Url after construction and before the first Invoke or BeginInvoke, because
            ' each request is built from the Url current at call time.
            Me.Url = "http://10.254.0.1/wsLogisticaDortano/ServLogisticaDortano.asmx"
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_CRI_PesquisaCarga", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CAR_CRI_PesquisaCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFiltro As String, ByVal strSerie As String, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' Invoke finds the operation by this string among the class's own methods and uses
            ' that method's SoapDocumentMethod attribute, so the string and the Function name must
            ' stay identical. The array lists the parameters in declaration order, including
            ' dsSel, because a ByRef DataSet is also sent as input; Bare style puts each value
            ' directly in the SOAP body without a wrapper element.
            Dim results() As Object = Me.Invoke("CAR_CRI_PesquisaCarga", New Object() {strUtilizador, strPalavraChave, strFiltro, strSerie, dsSel})
            ' The reply array holds the return value first, then each ByRef parameter in
            ' declaration order, so here it has two elements: 0 is the result and 1 is the new
            ' dsSel. CType throws InvalidCastException if element 1 is not a DataSet, and a
            ' Nothing element sets dsSel to Nothing.
            dsSel = CType(results(1),System.Data.DataSet)
            ' The ByRef parameter is assigned before returning, so the caller gets the new DataSet
            ' alongside the result; a SOAP fault or transport error is thrown by Invoke before
            ' either assignment runs.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_CRI_PesquisaCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFiltro As String, ByVal strSerie As String, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke reads the SOAP metadata of the synchronous method named by the string,
            ' so the name and argument order must match it. dsSel is ByVal here, so its reply copy
            ' reaches the caller only through EndCAR_CRI_PesquisaCarga; callback runs when the
            ' reply arrives and asyncState comes back in the IAsyncResult.
            Return Me.BeginInvoke("CAR_CRI_PesquisaCarga", New Object() {strUtilizador, strPalavraChave, strFiltro, strSerie, dsSel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_CRI_PesquisaCarga(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' EndInvoke waits for the reply if it has not arrived and rethrows any fault from the
            ' request; the IAsyncResult must come from BeginCAR_CRI_PesquisaCarga, since the
            ' unpacking below assumes its two-element layout.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 1 maps to dsSel exactly as in the synchronous method, so a change to the
            ' parameter list must be made in all three methods together.
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_CRI_ValidaCarga", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CAR_CRI_ValidaCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByRef strCarga As String, ByRef strEstado As String, ByRef strDescEstado As String, ByRef strDistribuidor As String, ByRef strDescDistribuidor As String, ByRef strMatricula As String, ByRef strDescMatricula As String, ByRef strDataCarga As String, ByRef strHoraCarga As String, ByRef dsEncomendas As System.Data.DataSet, ByRef dsLinhasEncomendas As System.Data.DataSet, ByRef strIdTransaccao As String) As sttResultadoOperacao
            ' Fifteen values are sent: three ByVal inputs and twelve ByRef values, which go out
            ' with whatever the caller put in them, Nothing included, and come back refreshed. The
            ' order must match the signature exactly, because array positions are paired with the
            ' declared parameters.
            Dim results() As Object = Me.Invoke("CAR_CRI_ValidaCarga", New Object() {strUtilizador, strPalavraChave, strSerie, strCarga, strEstado, strDescEstado, strDistribuidor, strDescDistribuidor, strMatricula, strDescMatricula, strDataCarga, strHoraCarga, dsEncomendas, dsLinhasEncomendas, strIdTransaccao})
            ' The reply has thirteen elements: 0 is the result and 1 to 12 are the ByRef
            ' parameters in declaration order, from strCarga at 1 to strIdTransaccao at 12.
            ' strUtilizador, strPalavraChave and strSerie are ByVal and are not echoed, which is
            ' why strCarga is at 1 and not at 4.
            strCarga = CType(results(1),String)
            strEstado = CType(results(2),String)
            strDescEstado = CType(results(3),String)
            strDistribuidor = CType(results(4),String)
            strDescDistribuidor = CType(results(5),String)
            strMatricula = CType(results(6),String)
            strDescMatricula = CType(results(7),String)
            strDataCarga = CType(results(8),String)
            strHoraCarga = CType(results(9),String)
            ' Elements 10 and 11 are the two DataSets among the strings; swapping their
            ' declarations would swap which DataSet the caller receives with no cast error,
            ' because both casts target the same type.
            dsEncomendas = CType(results(10),System.Data.DataSet)
            dsLinhasEncomendas = CType(results(11),System.Data.DataSet)
            ' As the last ByRef parameter, strIdTransaccao takes the final index, 12; inserting a
            ' ByRef parameter anywhere earlier shifts every later index by one.
            strIdTransaccao = CType(results(12),String)
            ' The ByRef parameters are assigned one by one before the result is returned, so if a
            ' cast throws partway, the earlier ones are already overwritten while the later ones
            ' keep the values the caller sent.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_CRI_ValidaCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strCarga As String, ByVal strEstado As String, ByVal strDescEstado As String, ByVal strDistribuidor As String, ByVal strDescDistribuidor As String, ByVal strMatricula As String, ByVal strDescMatricula As String, ByVal strDataCarga As String, ByVal strHoraCarga As String, ByVal dsEncomendas As System.Data.DataSet, ByVal dsLinhasEncomendas As System.Data.DataSet, ByVal strIdTransaccao As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The twelve values that are ByRef in the synchronous method are ByVal here and only
            ' sent; their reply copies are delivered by EndCAR_CRI_ValidaCarga, which declares the
            ' same twelve as ByRef, without the three inputs.
            Return Me.BeginInvoke("CAR_CRI_ValidaCarga", New Object() {strUtilizador, strPalavraChave, strSerie, strCarga, strEstado, strDescEstado, strDistribuidor, strDescDistribuidor, strMatricula, strDescMatricula, strDataCarga, strHoraCarga, dsEncomendas, dsLinhasEncomendas, strIdTransaccao}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_CRI_ValidaCarga(ByVal asyncResult As System.IAsyncResult, ByRef strCarga As String, ByRef strEstado As String, ByRef strDescEstado As String, ByRef strDistribuidor As String, ByRef strDescDistribuidor As String, ByRef strMatricula As String, ByRef strDescMatricula As String, ByRef strDataCarga As String, ByRef strHoraCarga As String, ByRef dsEncomendas As System.Data.DataSet, ByRef dsLinhasEncomendas As System.Data.DataSet, ByRef strIdTransaccao As String) As sttResultadoOperacao
            ' EndInvoke yields the same thirteen-element array as Invoke, so the unpacking below
            ' repeats indices 1 to 12 of CAR_CRI_ValidaCarga and must change along with it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strCarga = CType(results(1),String)
            strEstado = CType(results(2),String)
            strDescEstado = CType(results(3),String)
            strDistribuidor = CType(results(4),String)
            strDescDistribuidor = CType(results(5),String)
            strMatricula = CType(results(6),String)
            strDescMatricula = CType(results(7),String)
            strDataCarga = CType(results(8),String)
            strHoraCarga = CType(results(9),String)
            dsEncomendas = CType(results(10),System.Data.DataSet)
            dsLinhasEncomendas = CType(results(11),System.Data.DataSet)
            strIdTransaccao = CType(results(12),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_CRI_PesquisaDistribuidor", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CAR_CRI_PesquisaDistribuidor(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFiltro As String, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' Four values go out: strFiltro is only an input, while dsSel is sent and then
            ' replaced by the reply.
            Dim results() As Object = Me.Invoke("CAR_CRI_PesquisaDistribuidor", New Object() {strUtilizador, strPalavraChave, strFiltro, dsSel})
            ' The reply has two elements, 0 the result and 1 dsSel, the same layout as the load
            ' search.
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_CRI_PesquisaDistribuidor(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFiltro As String, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' dsSel is ByVal here; the DataSet returned by the service reaches the caller only
            ' through EndCAR_CRI_PesquisaDistribuidor.
            Return Me.BeginInvoke("CAR_CRI_PesquisaDistribuidor", New Object() {strUtilizador, strPalavraChave, strFiltro, dsSel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_CRI_PesquisaDistribuidor(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' The IAsyncResult must come from BeginCAR_CRI_PesquisaDistribuidor, because the reply
            ' is unpacked with that operation's two-element layout.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_CRI_ValidaDistribuidor", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CAR_CRI_ValidaDistribuidor(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strDistribuidor As String, ByRef strDescDistribuidor As String) As sttResultadoOperacao
            ' strDistribuidor and strDescDistribuidor are both ByRef, so both are sent with their
            ' current values and both are overwritten from the reply.
            Dim results() As Object = Me.Invoke("CAR_CRI_ValidaDistribuidor", New Object() {strUtilizador, strPalavraChave, strDistribuidor, strDescDistribuidor})
            ' The reply layout is 0 result, 1 strDistribuidor, 2 strDescDistribuidor; the caller's
            ' strDistribuidor is replaced even if the service echoes it unchanged, and a Nothing
            ' element clears it.
            strDistribuidor = CType(results(1),String)
            strDescDistribuidor = CType(results(2),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_CRI_ValidaDistribuidor(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDistribuidor As String, ByVal strDescDistribuidor As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Both strings are ByVal here and only sent; EndCAR_CRI_ValidaDistribuidor returns the
            ' copies from the reply.
            Return Me.BeginInvoke("CAR_CRI_ValidaDistribuidor", New Object() {strUtilizador, strPalavraChave, strDistribuidor, strDescDistribuidor}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_CRI_ValidaDistribuidor(ByVal asyncResult As System.IAsyncResult, ByRef strDistribuidor As String, ByRef strDescDistribuidor As String) As sttResultadoOperacao
            ' The three-element array is unpacked as in the synchronous method, using the handle
            ' from BeginCAR_CRI_ValidaDistribuidor.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strDistribuidor = CType(results(1),String)
            strDescDistribuidor = CType(results(2),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_CRI_PesquisaViatura", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CAR_CRI_PesquisaViatura(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFiltro As String, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' The vehicle search has the same shape as the distributor search: three inputs, plus
            ' dsSel, which is sent and then replaced.
            Dim results() As Object = Me.Invoke("CAR_CRI_PesquisaViatura", New Object() {strUtilizador, strPalavraChave, strFiltro, dsSel})
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_CRI_PesquisaViatura(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFiltro As String, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The reply copy of dsSel comes back only through EndCAR_CRI_PesquisaViatura.
            Return Me.BeginInvoke("CAR_CRI_PesquisaViatura", New Object() {strUtilizador, strPalavraChave, strFiltro, dsSel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_CRI_PesquisaViatura(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' The reply has two elements with dsSel at index 1; the handle must come from
            ' BeginCAR_CRI_PesquisaViatura.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_CRI_ValidaViatura", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CAR_CRI_ValidaViatura(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strViatura As String, ByRef strDescViatura As String) As sttResultadoOperacao
            ' This mirrors the distributor validation: strViatura and strDescViatura both travel
            ' out and back, so after the call they hold the reply's values, not the ones sent.
            Dim results() As Object = Me.Invoke("CAR_CRI_ValidaViatura", New Object() {strUtilizador, strPalavraChave, strViatura, strDescViatura})
            ' Index 1 is strViatura and index 2 is strDescViatura; swapping their declaration
            ' order would swap the indices needed here.
            strViatura = CType(results(1),String)
            strDescViatura = CType(results(2),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_CRI_ValidaViatura(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strViatura As String, ByVal strDescViatura As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The strings are sent as ByVal copies only; the results arrive through
            ' EndCAR_CRI_ValidaViatura.
            Return Me.BeginInvoke("CAR_CRI_ValidaViatura", New Object() {strUtilizador, strPalavraChave, strViatura, strDescViatura}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_CRI_ValidaViatura(ByVal asyncResult As System.IAsyncResult, ByRef strViatura As String, ByRef strDescViatura As String) As sttResultadoOperacao
            ' The three-element reply is unpacked exactly as in the synchronous method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strViatura = CType(results(1),String)
            strDescViatura = CType(results(2),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_CRI_PesquisaEncomenda", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CAR_CRI_PesquisaEncomenda(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strDistribuidor As String, ByVal intNumDias As Integer, ByVal strFiltro As String, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' intNumDias is boxed into the Object array as an Integer and serialized as an XML
            ' int; as a value type it cannot be Nothing, so a number, 0 by default, is always
            ' sent.
            Dim results() As Object = Me.Invoke("CAR_CRI_PesquisaEncomenda", New Object() {strUtilizador, strPalavraChave, strCarga, strDistribuidor, intNumDias, strFiltro, dsSel})
            ' Only dsSel is ByRef, so the reply has two elements even though seven values were
            ' sent.
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_CRI_PesquisaEncomenda(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strDistribuidor As String, ByVal intNumDias As Integer, ByVal strFiltro As String, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same seven values are sent in the same order as the synchronous call, with the
            ' Integer boxed here as well.
            Return Me.BeginInvoke("CAR_CRI_PesquisaEncomenda", New Object() {strUtilizador, strPalavraChave, strCarga, strDistribuidor, intNumDias, strFiltro, dsSel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_CRI_PesquisaEncomenda(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' The two-element reply is unpacked from the handle returned by
            ' BeginCAR_CRI_PesquisaEncomenda.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_CRI_ValidaEncomenda", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CAR_CRI_ValidaEncomenda(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strDistribuidor As String, ByVal intNumDias As Integer, ByVal strSerieEncomenda As String, ByRef strEncomenda As String) As sttResultadoOperacao
            ' Seven values are sent and only strEncomenda is ByRef; the other six, including
            ' intNumDias and strSerieEncomenda, are inputs only.
            Dim results() As Object = Me.Invoke("CAR_CRI_ValidaEncomenda", New Object() {strUtilizador, strPalavraChave, strCarga, strDistribuidor, intNumDias, strSerieEncomenda, strEncomenda})
            ' Worked layout: seven values sent, two returned, with 0 the result and 1 the new
            ' strEncomenda.
            strEncomenda = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_CRI_ValidaEncomenda(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal strDistribuidor As String, ByVal intNumDias As Integer, ByVal strSerieEncomenda As String, ByVal strEncomenda As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' strEncomenda is ByVal here; its value from the reply is available only through
            ' EndCAR_CRI_ValidaEncomenda.
            Return Me.BeginInvoke("CAR_CRI_ValidaEncomenda", New Object() {strUtilizador, strPalavraChave, strCarga, strDistribuidor, intNumDias, strSerieEncomenda, strEncomenda}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_CRI_ValidaEncomenda(ByVal asyncResult As System.IAsyncResult, ByRef strEncomenda As String) As sttResultadoOperacao
            ' The same two elements are unpacked, using the handle from
            ' BeginCAR_CRI_ValidaEncomenda.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strEncomenda = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_CRI_ObtemDadosSeleccao", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CAR_CRI_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strCarga As String, ByVal strDistribuidor As String, ByVal strMatricula As String, ByVal strFiltro As String, ByVal intNumDias As Integer, ByVal strSerie As String, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' Ten values are sent: nine inputs, among them the Integers iAtalho and intNumDias,
            ' plus dsSel as the only ByRef parameter. iAtalho must stay third and intNumDias
            ' eighth, because both are Integer and a swap would not fail but would send each
            ' number in the other's place.
            Dim results() As Object = Me.Invoke("CAR_CRI_ObtemDadosSeleccao", New Object() {strUtilizador, strPalavraChave, iAtalho, strCarga, strDistribuidor, strMatricula, strFiltro, intNumDias, strSerie, dsSel})
            ' The nine inputs are not echoed back, so the reply has two elements and dsSel is at
            ' index 1.
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_CRI_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strCarga As String, ByVal strDistribuidor As String, ByVal strMatricula As String, ByVal strFiltro As String, ByVal intNumDias As Integer, ByVal strSerie As String, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same ten values are sent in the same order; the reply copy of dsSel arrives
            ' through EndCAR_CRI_ObtemDadosSeleccao.
            Return Me.BeginInvoke("CAR_CRI_ObtemDadosSeleccao", New Object() {strUtilizador, strPalavraChave, iAtalho, strCarga, strDistribuidor, strMatricula, strFiltro, intNumDias, strSerie, dsSel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_CRI_ObtemDadosSeleccao(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' Index 1 is unpacked as dsSel, matching the synchronous layout.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_CRI_PesquisaLinhasEncomendasCarga", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CAR_CRI_PesquisaLinhasEncomendasCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal dsEncomendas As System.Data.DataSet, ByRef dsLinhasEncomendas As System.Data.DataSet) As sttResultadoOperacao
            ' dsEncomendas is ByVal and travels only as input, while dsLinhasEncomendas is ByRef,
            ' so both DataSets are serialized into the request but only the second comes back.
            Dim results() As Object = Me.Invoke("CAR_CRI_PesquisaLinhasEncomendasCarga", New Object() {strUtilizador, strPalavraChave, strCarga, dsEncomendas, dsLinhasEncomendas})
            ' The reply layout is 0 result, 1 dsLinhasEncomendas; dsEncomendas keeps the caller's
            ' reference because it is not in the reply.
            dsLinhasEncomendas = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_CRI_PesquisaLinhasEncomendasCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCarga As String, ByVal dsEncomendas As System.Data.DataSet, ByVal dsLinhasEncomendas As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Both DataSets are ByVal here; only dsLinhasEncomendas comes back, through
            ' EndCAR_CRI_PesquisaLinhasEncomendasCarga.
            Return Me.BeginInvoke("CAR_CRI_PesquisaLinhasEncomendasCarga", New Object() {strUtilizador, strPalavraChave, strCarga, dsEncomendas, dsLinhasEncomendas}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_CRI_PesquisaLinhasEncomendasCarga(ByVal asyncResult As System.IAsyncResult, ByRef dsLinhasEncomendas As System.Data.DataSet) As sttResultadoOperacao
            ' The two-element layout is the same as the synchronous call, and the handle must come
            ' from the matching Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            dsLinhasEncomendas = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_CRI_CriarCarga", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CAR_CRI_CriarCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strDistribuidor As String, ByVal strViatura As String, ByVal dtmData As Date, ByVal dtmHora As Date, ByVal dsEncomendas As System.Data.DataSet) As sttResultadoOperacao
            ' Every parameter is ByVal, so the reply carries only the result and the caller's
            ' dsEncomendas reference is never replaced. dtmData and dtmHora are serialized as
            ' separate full Date values, each with both a date part and a time part.
            Dim results() As Object = Me.Invoke("CAR_CRI_CriarCarga", New Object() {strUtilizador, strPalavraChave, strSerie, strDistribuidor, strViatura, dtmData, dtmHora, dsEncomendas})
            ' With no ByRef parameters, the reply array has a single element, at index 0.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_CRI_CriarCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strDistribuidor As String, ByVal strViatura As String, ByVal dtmData As Date, ByVal dtmHora As Date, ByVal dsEncomendas As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same eight values are sent in the same order as CAR_CRI_CriarCarga.
            Return Me.BeginInvoke("CAR_CRI_CriarCarga", New Object() {strUtilizador, strPalavraChave, strSerie, strDistribuidor, strViatura, dtmData, dtmHora, dsEncomendas}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCAR_CRI_CriarCarga(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            ' Only index 0 is read, because this operation returns nothing besides the result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/CAR_CRI_AlterarCarga", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CAR_CRI_AlterarCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strCarga As String, ByVal strViatura As String, ByVal dtmData As Date, ByVal dtmHora As Date, ByVal dsEncomendas As System.Data.DataSet) As sttResultadoOperacao
            ' This works like load creation but with strCarga as the fourth value instead of
            ' strDistribuidor; all eight values are inputs only, and the reply carries just the
            ' result.
            Dim results() As Object = Me.Invoke("CAR_CRI_AlterarCarga", New Object() {strUtilizador, strPalavraChave, strSerie, strCarga, strViatura, dtmData, dtmHora, dsEncomendas})
            ' The reply has a single element, the result at index 0.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginCAR_CRI_AlterarCarga(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strCarga As String, ByVal strViatura As String, ByVal dtmData As Date, ByVal dtmHora As Date, ByVal dsEncomendas As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The alteration is started asynchronously with the same eight values in the same
            ' order as CAR_CRI_AlterarCarga; the returned IAsyncResult is what EndInvoke needs to
            ' obtain the result.
            Return Me.BeginInvoke("CAR_CRI_AlterarCarga", New Object() {strUtilizador, strPalavraChave, strSerie, strCarga, strViatura, dtmData, dtmHora, dsEncomendas}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
