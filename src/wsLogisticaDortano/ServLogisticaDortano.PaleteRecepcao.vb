' Client proxy methods that send document/literal SOAP requests with bare parameters to remote
' operations and turn each reply into an sttResultadoOperacao plus output arguments. Most
' operations come as three methods: a blocking one built on Invoke, a Begin one built on
' BeginInvoke that returns an IAsyncResult at once, and an End one that hands that IAsyncResult to
' EndInvoke. All three rely on one reply layout: an object array whose element 0 is the return
' value and whose later elements are the ByRef arguments in declaration order. Every request array
' starts with strUtilizador and strPalavraChave, and PAL_CriarAlterarPalete appears here only as a
' Begin/End pair. Option Strict Off lets the CType casts from Object compile as late conversions,
' so a type mismatch in a reply shows up only at run time.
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
        Public Function BeginPAL_CriarAlterarPalete(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal strProduto As String, ByVal strLote As String, ByVal dbVolumes As Double, ByVal strCaixaM As String, ByVal dbQtd As Double, ByVal strSerie As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The nine request values go into the array in parameter order because the protocol
            ' serializes the array by position against the operation named by the string, so
            ' reordering it would send values under the wrong element names or fail on a type
            ' mismatch. The call returns without waiting; callback, if not Nothing, runs when the
            ' reply is in, and asyncState comes back through the returned IAsyncResult.
            Return Me.BeginInvoke("PAL_CriarAlterarPalete", New Object() {strUtilizador, strPalavraChave, strDocumento, strProduto, strLote, dbVolumes, strCaixaM, dbQtd, strSerie}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPAL_CriarAlterarPalete(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            ' EndInvoke waits if the reply is not yet in and rethrows any SOAP fault or transport
            ' error from the call, so exceptions from the asynchronous request appear here rather
            ' than in BeginPAL_CriarAlterarPalete. The IAsyncResult must be the one that the Begin
            ' call returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This operation has no output parameters, so element 0, the return value, is the only
            ' part of the reply that is read.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/PAL_AnularLinhaPalete", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function PAL_AnularLinhaPalete(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal iLinha As Integer) As sttResultadoOperacao
            ' Invoke blocks the calling thread until the reply or a fault arrives, using the Url
            ' and Timeout set on this proxy instance. iLinha is boxed as an Integer, so it is
            ' serialized with its numeric type.
            Dim results() As Object = Me.Invoke("PAL_AnularLinhaPalete", New Object() {strUtilizador, strPalavraChave, strDocumento, iLinha})
            ' A SOAP fault is raised as an exception by Invoke, so reaching this line only means a
            ' reply was parsed; whether the operation succeeded has to be read from the returned
            ' sttResultadoOperacao.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginPAL_AnularLinhaPalete(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal iLinha As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array has the same four values in the same order as PAL_AnularLinhaPalete; the
            ' caller must later pass the returned IAsyncResult to EndPAL_AnularLinhaPalete to
            ' collect the result and see any fault.
            Return Me.BeginInvoke("PAL_AnularLinhaPalete", New Object() {strUtilizador, strPalavraChave, strDocumento, iLinha}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPAL_AnularLinhaPalete(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            ' Waits for the call started by BeginPAL_AnularLinhaPalete if it has not yet
            ' completed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/PAL_FinalizaPalete", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function PAL_FinalizaPalete(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String) As sttResultadoOperacao
            ' Only the two leading strings and strDocumento are sent, and with no ByRef parameters
            ' the reply array is read at index 0 alone.
            Dim results() As Object = Me.Invoke("PAL_FinalizaPalete", New Object() {strUtilizador, strPalavraChave, strDocumento})
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginPAL_FinalizaPalete(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order matches PAL_FinalizaPalete; the result is collected with
            ' EndPAL_FinalizaPalete.
            Return Me.BeginInvoke("PAL_FinalizaPalete", New Object() {strUtilizador, strPalavraChave, strDocumento}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPAL_FinalizaPalete(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As in the blocking version, element 0 is the only value read.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/PAL_ObtemDadosSeleccao", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function PAL_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strProduto As String, ByVal strFiltro As String, ByVal blnSoAbertas As Boolean, ByVal blnValidadeNaoUltrapassada As Boolean, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' dsSel is ByRef, so the DataSet the caller currently holds, or Nothing, is part of
            ' the request as the eighth element as well as being replaced by the reply.
            Dim results() As Object = Me.Invoke("PAL_ObtemDadosSeleccao", New Object() {strUtilizador, strPalavraChave, iAtalho, strProduto, strFiltro, blnSoAbertas, blnValidadeNaoUltrapassada, dsSel})
            ' Output values start at index 1 because index 0 holds the return value; dsSel, the
            ' only ByRef argument, is therefore element 1. If the reply carries no DataSet, CType
            ' of Nothing gives Nothing and the caller's reference is overwritten with Nothing.
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginPAL_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strProduto As String, ByVal strFiltro As String, ByVal blnSoAbertas As Boolean, ByVal blnValidadeNaoUltrapassada As Boolean, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' dsSel is ByVal here because BeginInvoke has no way to write back; the DataSet from
            ' the reply reaches the caller only through EndPAL_ObtemDadosSeleccao.
            Return Me.BeginInvoke("PAL_ObtemDadosSeleccao", New Object() {strUtilizador, strPalavraChave, iAtalho, strProduto, strFiltro, blnSoAbertas, blnValidadeNaoUltrapassada, dsSel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPAL_ObtemDadosSeleccao(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same positional unpacking as PAL_ObtemDadosSeleccao, so both methods must change
            ' together if the operation's outputs change.
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/PAL_ReaberturaPalete", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function PAL_ReaberturaPalete(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String) As sttResultadoOperacao
            ' The request carries the two leading strings and strDocumento, the same shape as
            ' PAL_FinalizaPalete.
            Dim results() As Object = Me.Invoke("PAL_ReaberturaPalete", New Object() {strUtilizador, strPalavraChave, strDocumento})
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginPAL_ReaberturaPalete(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDocumento As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Started calls must be finished with EndPAL_ReaberturaPalete to get the result and
            ' any fault.
            Return Me.BeginInvoke("PAL_ReaberturaPalete", New Object() {strUtilizador, strPalavraChave, strDocumento}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPAL_ReaberturaPalete(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' No outputs besides the return value at index 0.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/PAL_ValidaPalete", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function PAL_ValidaPalete(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strSerie As String, ByRef strDocumento As String, ByRef strEstado As String, ByRef strDescEstado As String, ByRef dtmData As Date, ByRef strProduto As String, ByRef strDescProduto As String, ByRef strLote As String, ByRef dtmDataProducao As Date, ByRef dtmDataValidade As Date, ByRef dsProdutosPalete As System.Data.DataSet, ByRef dsResumoPalete As System.Data.DataSet) As sttResultadoOperacao
            ' Twelve of the fourteen parameters are ByRef and all of them are sent, so fields the
            ' caller has not filled still travel in the request; Date parameters, being value
            ' types, go out as their default value when never assigned.
            Dim results() As Object = Me.Invoke("PAL_ValidaPalete", New Object() {strUtilizador, strPalavraChave, strSerie, strDocumento, strEstado, strDescEstado, dtmData, strProduto, strDescProduto, strLote, dtmDataProducao, dtmDataValidade, dsProdutosPalete, dsResumoPalete})
            ' Reply elements 1 to 12 map to the ByRef parameters in declaration order: strSerie is
            ' 1, strDocumento 2, strEstado 3, and so on to dsResumoPalete at 12. Inserting or
            ' reordering a ByRef parameter shifts every index after it.
            strSerie = CType(results(1),String)
            strDocumento = CType(results(2),String)
            strEstado = CType(results(3),String)
            strDescEstado = CType(results(4),String)
            ' If the reply element is Nothing, CType to Date yields the default Date instead of
            ' throwing, so a missing date cannot be told apart from the minimum Date value.
            dtmData = CType(results(5),Date)
            strProduto = CType(results(6),String)
            strDescProduto = CType(results(7),String)
            strLote = CType(results(8),String)
            dtmDataProducao = CType(results(9),Date)
            dtmDataValidade = CType(results(10),Date)
            ' Each DataSet reference is replaced by the one built from the reply; nothing from the
            ' DataSet the caller passed in is kept or merged.
            dsProdutosPalete = CType(results(11),System.Data.DataSet)
            dsResumoPalete = CType(results(12),System.Data.DataSet)
            ' The return value is read last, but it sits at index 0 ahead of all outputs.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginPAL_ValidaPalete(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strSerie As String, ByVal strDocumento As String, ByVal strEstado As String, ByVal strDescEstado As String, ByVal dtmData As Date, ByVal strProduto As String, ByVal strDescProduto As String, ByVal strLote As String, ByVal dtmDataProducao As Date, ByVal dtmDataValidade As Date, ByVal dsProdutosPalete As System.Data.DataSet, ByVal dsResumoPalete As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same fourteen values ByVal; the twelve outputs reach the caller only
            ' through the ByRef parameters of EndPAL_ValidaPalete.
            Return Me.BeginInvoke("PAL_ValidaPalete", New Object() {strUtilizador, strPalavraChave, strSerie, strDocumento, strEstado, strDescEstado, dtmData, strProduto, strDescProduto, strLote, dtmDataProducao, dtmDataValidade, dsProdutosPalete, dsResumoPalete}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPAL_ValidaPalete(ByVal asyncResult As System.IAsyncResult, ByRef strSerie As String, ByRef strDocumento As String, ByRef strEstado As String, ByRef strDescEstado As String, ByRef dtmData As Date, ByRef strProduto As String, ByRef strDescProduto As String, ByRef strLote As String, ByRef dtmDataProducao As Date, ByRef dtmDataValidade As Date, ByRef dsProdutosPalete As System.Data.DataSet, ByRef dsResumoPalete As System.Data.DataSet) As sttResultadoOperacao
            ' Waits for completion and rethrows any fault from the call started by
            ' BeginPAL_ValidaPalete.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses exactly the indices of PAL_ValidaPalete, 1 for strSerie through 12 for
            ' dsResumoPalete, so the two unpacking blocks must stay identical.
            strSerie = CType(results(1),String)
            strDocumento = CType(results(2),String)
            strEstado = CType(results(3),String)
            strDescEstado = CType(results(4),String)
            ' Same Date rule as the blocking version: a missing element becomes the default Date.
            dtmData = CType(results(5),Date)
            strProduto = CType(results(6),String)
            strDescProduto = CType(results(7),String)
            strLote = CType(results(8),String)
            dtmDataProducao = CType(results(9),Date)
            dtmDataValidade = CType(results(10),Date)
            dsProdutosPalete = CType(results(11),System.Data.DataSet)
            dsResumoPalete = CType(results(12),System.Data.DataSet)
            ' Element 0 is the sttResultadoOperacao, as in every End method here.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/PAL_PesquisaPaletesEmCurso", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function PAL_PesquisaPaletesEmCurso(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strPaletesEmCurso As String) As sttResultadoOperacao
            ' strPaletesEmCurso is sent with its current value and replaced by the reply, which
            ' returns the result as one string rather than a DataSet.
            Dim results() As Object = Me.Invoke("PAL_PesquisaPaletesEmCurso", New Object() {strUtilizador, strPalavraChave, strPaletesEmCurso})
            ' The only ByRef parameter, so it is element 1; a missing element sets it to Nothing.
            strPaletesEmCurso = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginPAL_PesquisaPaletesEmCurso(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strPaletesEmCurso As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order matches PAL_PesquisaPaletesEmCurso; the string result is delivered by
            ' EndPAL_PesquisaPaletesEmCurso.
            Return Me.BeginInvoke("PAL_PesquisaPaletesEmCurso", New Object() {strUtilizador, strPalavraChave, strPaletesEmCurso}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPAL_PesquisaPaletesEmCurso(ByVal asyncResult As System.IAsyncResult, ByRef strPaletesEmCurso As String) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 1 is the string output, as in the blocking call.
            strPaletesEmCurso = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/IMP_ObtemDadosSeleccao", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IMP_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strProduto As String, ByVal strArmazem As String, ByVal strFiltro As String, ByVal blnValidadeNaoUltrapassada As Boolean, ByVal blnComExistencia As Boolean, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            ' Nine values go in, with strArmazem between strProduto and strFiltro and two Boolean
            ' flags before dsSel; this order differs from PAL_ObtemDadosSeleccao, so the two
            ' argument arrays are not interchangeable even though both return one DataSet.
            Dim results() As Object = Me.Invoke("IMP_ObtemDadosSeleccao", New Object() {strUtilizador, strPalavraChave, iAtalho, strProduto, strArmazem, strFiltro, blnValidadeNaoUltrapassada, blnComExistencia, dsSel})
            ' dsSel is the only ByRef parameter, so it is element 1; the caller's DataSet
            ' reference is replaced, or set to Nothing if the reply has none.
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginIMP_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal iAtalho As Integer, ByVal strProduto As String, ByVal strArmazem As String, ByVal strFiltro As String, ByVal blnValidadeNaoUltrapassada As Boolean, ByVal blnComExistencia As Boolean, ByVal dsSel As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' dsSel is sent ByVal; the replacement DataSet arrives through
            ' EndIMP_ObtemDadosSeleccao.
            Return Me.BeginInvoke("IMP_ObtemDadosSeleccao", New Object() {strUtilizador, strPalavraChave, iAtalho, strProduto, strArmazem, strFiltro, blnValidadeNaoUltrapassada, blnComExistencia, dsSel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIMP_ObtemDadosSeleccao(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same element 1 as the blocking version.
            dsSel = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/REC_ValidaDoc", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function REC_ValidaDoc(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strDoc As String, ByRef strFornecedor As String, ByRef strNomeFornecedor As String, ByRef strSubConta As String, ByRef strMatricula As String, ByRef strTpDocFornecedor As String, ByRef strDocFornecedor As String, ByRef strOrdCompra As String, ByRef dsResumo As System.Data.DataSet, ByRef dsDetalhe As System.Data.DataSet) As sttResultadoOperacao
            ' Ten of the twelve parameters are ByRef: any value the caller puts in strDoc or the
            ' other outputs is sent, and each of them is overwritten from the reply afterwards.
            Dim results() As Object = Me.Invoke("REC_ValidaDoc", New Object() {strUtilizador, strPalavraChave, strDoc, strFornecedor, strNomeFornecedor, strSubConta, strMatricula, strTpDocFornecedor, strDocFornecedor, strOrdCompra, dsResumo, dsDetalhe})
            ' Index map: strDoc is element 1 through strOrdCompra at 8, then dsResumo at 9 and
            ' dsDetalhe at 10, so eleven elements are read counting the return value at 0.
            strDoc = CType(results(1),String)
            strFornecedor = CType(results(2),String)
            strNomeFornecedor = CType(results(3),String)
            strSubConta = CType(results(4),String)
            strMatricula = CType(results(5),String)
            strTpDocFornecedor = CType(results(6),String)
            strDocFornecedor = CType(results(7),String)
            strOrdCompra = CType(results(8),String)
            ' The two DataSets follow the eight strings; adding a string output before them would
            ' move both DataSet indices.
            dsResumo = CType(results(9),System.Data.DataSet)
            dsDetalhe = CType(results(10),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginREC_ValidaDoc(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strDoc As String, ByVal strFornecedor As String, ByVal strNomeFornecedor As String, ByVal strSubConta As String, ByVal strMatricula As String, ByVal strTpDocFornecedor As String, ByVal strDocFornecedor As String, ByVal strOrdCompra As String, ByVal dsResumo As System.Data.DataSet, ByVal dsDetalhe As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' All twelve request values go ByVal in the same order as REC_ValidaDoc; the outputs
            ' come back through EndREC_ValidaDoc.
            Return Me.BeginInvoke("REC_ValidaDoc", New Object() {strUtilizador, strPalavraChave, strDoc, strFornecedor, strNomeFornecedor, strSubConta, strMatricula, strTpDocFornecedor, strDocFornecedor, strOrdCompra, dsResumo, dsDetalhe}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndREC_ValidaDoc(ByVal asyncResult As System.IAsyncResult, ByRef strDoc As String, ByRef strFornecedor As String, ByRef strNomeFornecedor As String, ByRef strSubConta As String, ByRef strMatricula As String, ByRef strTpDocFornecedor As String, ByRef strDocFornecedor As String, ByRef strOrdCompra As String, ByRef dsResumo As System.Data.DataSet, ByRef dsDetalhe As System.Data.DataSet) As sttResultadoOperacao
            ' Waits for and finishes the call started by BeginREC_ValidaDoc, rethrowing any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same indices as REC_ValidaDoc, 1 to 8 for strings and 9 and 10 for DataSets.
            strDoc = CType(results(1),String)
            strFornecedor = CType(results(2),String)
            strNomeFornecedor = CType(results(3),String)
            strSubConta = CType(results(4),String)
            strMatricula = CType(results(5),String)
            strTpDocFornecedor = CType(results(6),String)
            strDocFornecedor = CType(results(7),String)
            strOrdCompra = CType(results(8),String)
            dsResumo = CType(results(9),System.Data.DataSet)
            dsDetalhe = CType(results(10),System.Data.DataSet)
            ' The return value at index 0 completes the unpacking.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/REC_ValidaFornecedor", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function REC_ValidaFornecedor(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strFornecedor As String, ByRef strNome As String, ByRef blnTemSubconta As Boolean) As sttResultadoOperacao
            ' strFornecedor is ByRef, so the value sent may come back changed at element 1;
            ' strNome and blnTemSubconta follow at 2 and 3.
            Dim results() As Object = Me.Invoke("REC_ValidaFornecedor", New Object() {strUtilizador, strPalavraChave, strFornecedor, strNome, blnTemSubconta})
            strFornecedor = CType(results(1),String)
            strNome = CType(results(2),String)
            ' CType of a missing element to Boolean gives False, so an absent flag reads the same
            ' as a reply of False.
            blnTemSubconta = CType(results(3),Boolean)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginREC_ValidaFornecedor(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFornecedor As String, ByVal strNome As String, ByVal blnTemSubconta As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order matches REC_ValidaFornecedor; the three outputs are delivered by
            ' EndREC_ValidaFornecedor.
            Return Me.BeginInvoke("REC_ValidaFornecedor", New Object() {strUtilizador, strPalavraChave, strFornecedor, strNome, blnTemSubconta}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndREC_ValidaFornecedor(ByVal asyncResult As System.IAsyncResult, ByRef strFornecedor As String, ByRef strNome As String, ByRef blnTemSubconta As Boolean) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strFornecedor = CType(results(1),String)
            strNome = CType(results(2),String)
            ' Same Boolean rule as the blocking version: Nothing becomes False.
            blnTemSubconta = CType(results(3),Boolean)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/REC_ValidaSubconta", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function REC_ValidaSubconta(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFornecedor As String, ByRef strSubconta As String, ByRef strNomeFornecedor As String) As sttResultadoOperacao
            ' strFornecedor is ByVal here and only sent, unlike in REC_ValidaFornecedor; the
            ' outputs are strSubconta at element 1 and strNomeFornecedor at 2.
            Dim results() As Object = Me.Invoke("REC_ValidaSubconta", New Object() {strUtilizador, strPalavraChave, strFornecedor, strSubconta, strNomeFornecedor})
            ' strSubconta is sent with its current value and replaced from the reply.
            strSubconta = CType(results(1),String)
            strNomeFornecedor = CType(results(2),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginREC_ValidaSubconta(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFornecedor As String, ByVal strSubconta As String, ByVal strNomeFornecedor As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The five request values keep the order of REC_ValidaSubconta; results come back
            ' through EndREC_ValidaSubconta.
            Return Me.BeginInvoke("REC_ValidaSubconta", New Object() {strUtilizador, strPalavraChave, strFornecedor, strSubconta, strNomeFornecedor}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndREC_ValidaSubconta(ByVal asyncResult As System.IAsyncResult, ByRef strSubconta As String, ByRef strNomeFornecedor As String) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same indices 1 and 2 as the blocking version.
            strSubconta = CType(results(1),String)
            strNomeFornecedor = CType(results(2),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/ValidaTipoDocFornecedor", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ValidaTipoDocFornecedor(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strMatricula As String) As sttResultadoOperacao
            ' strMatricula is the only value besides the two leading strings; it is sent and then
            ' replaced from element 1.
            Dim results() As Object = Me.Invoke("ValidaTipoDocFornecedor", New Object() {strUtilizador, strPalavraChave, strMatricula})
            strMatricula = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        '''<remarks/>
        Public Function BeginValidaTipoDocFornecedor(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strMatricula As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order matches ValidaTipoDocFornecedor; EndValidaTipoDocFornecedor returns
            ' the updated strMatricula.
            Return Me.BeginInvoke("ValidaTipoDocFornecedor", New Object() {strUtilizador, strPalavraChave, strMatricula}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndValidaTipoDocFornecedor(ByVal asyncResult As System.IAsyncResult, ByRef strMatricula As String) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 1 holds strMatricula, as in the blocking call; a missing element sets it to
            ' Nothing.
            strMatricula = CType(results(1),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
    End Class
End Namespace
