' Sends product, lot, date and barcode requests to a remote SOAP service and copies each reply
' back into the caller's variables. Each operation has a blocking method built on Invoke. Most
' operations also have a Begin/End pair built on BeginInvoke and EndInvoke. Arguments are packed
' into an object array in parameter order and serialized. The reply comes back as an object array:
' the sttResultadoOperacao status is at index 0, followed by the ByRef values in declaration
' order, each unpacked with CType. Every request sends strUtilizador and strPalavraChave first.
' Connection settings such as the endpoint and timeout come from the inherited protocol class and
' are shared by all calls on one instance.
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
        ''' The attribute sets the SOAP action and the request and response namespaces.
        ''' Wrapped/Literal style places each parameter as a child element of a wrapper element
        ''' named after the operation. Because of this, renaming a parameter changes the XML element
        ''' name the server must recognise.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/ValidaCaixaM", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidaCaixaM(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByRef strCaixaM As String, ByRef strDescricao As String, ByRef dblQtd As Double, ByRef strCodBarras As String) As sttResultadoOperacao
            ' Invoke finds this method's metadata by the string name, so the string must match the
            ' Visual Basic method name exactly. The call blocks until the reply arrives, and a
            ' SOAP fault surfaces as an exception here. The ByRef values strCaixaM, strDescricao,
            ' dblQtd and strCodBarras are sent with their current contents as well as read back.
            Dim results() As Object = Me.Invoke("ValidaCaixaM", New Object() {strUtilizador, strPalavraChave, strProduto, strCaixaM, strDescricao, dblQtd, strCodBarras})
            ' Only ByRef parameters come back, so strProduto has no slot. results(1) through
            ' results(4) follow the ByRef declaration order, and reordering the parameters would
            ' shift every index.
            strCaixaM = CType(results(1),String)
            strDescricao = CType(results(2),String)
            ' Under Visual Basic rules, CType turns a Nothing entry into 0 for a Double rather
            ' than throwing.
            dblQtd = CType(results(3),Double)
            strCodBarras = CType(results(4),String)
            ' The status is returned last, after all outputs have been written. A caller that
            ' checks the result can therefore rely on the ByRef variables already holding the
            ' reply.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Starts the same operation without blocking and returns at once with an IAsyncResult. The
        ''' output parameters are ByVal here because they are only sent; the reply is read through
        ''' EndValidaCaixaM.
        ''' </summary>
        Public Function BeginValidaCaixaM(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByVal strCaixaM As String, ByVal strDescricao As String, ByVal dblQtd As Double, ByVal strCodBarras As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name "ValidaCaixaM" points BeginInvoke at the synchronous method's metadata. The
            ' array must therefore keep the same seven values in the same order as the synchronous
            ' call.
            Return Me.BeginInvoke("ValidaCaixaM", New Object() {strUtilizador, strPalavraChave, strProduto, strCaixaM, strDescricao, dblQtd, strCodBarras}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult returned by BeginValidaCaixaM. EndInvoke waits if the
        ''' call has not finished, and it rethrows any fault raised during the request.
        ''' </summary>
        Public Function EndValidaCaixaM(ByVal asyncResult As System.IAsyncResult, ByRef strCaixaM As String, ByRef strDescricao As String, ByRef dblQtd As Double, ByRef strCodBarras As String) As sttResultadoOperacao
            ' EndInvoke returns the same layout as Invoke, so indices 1 to 4 map exactly as in
            ' ValidaCaixaM.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strCaixaM = CType(results(1),String)
            strDescricao = CType(results(2),String)
            dblQtd = CType(results(3),Double)
            strCodBarras = CType(results(4),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Largest operation in this group. It sends 27 values: two credentials, strProduto,
        ''' strArmazem and 23 further ByRef values. It reads back 25 values: the status plus the 24
        ''' ByRef parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/ValidaProdutoOrigemExterna", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidaProdutoOrigemExterna(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strProduto As String, ByVal strArmazem As String, ByRef strTipoProduto As String, ByRef iPesoLiquidoEscorrido As Integer, ByRef dblPercentagemAgua As Double, ByRef dbPercentagemRecMP As Double, ByRef strUnidStk As String, ByRef strDescricao1 As String, ByRef strDescricao2 As String, ByRef strDescricao3 As String, ByRef strDescricao4 As String, ByRef strDescricao5 As String, ByRef blnTemCaixasM As Boolean, ByRef blnTemVariasCaixasM As Boolean, ByRef strCaixaM As String, ByRef strDescCaixaM As String, ByRef dblQtdCaixaM As Double, ByRef strCodBarras As String, ByRef blnTemLote As Boolean, ByRef iTipoLote As Integer, ByRef strFamilia As String, ByRef strApresentacao As String, ByRef strDescricaoArtePesca As String, ByRef strDescricaoSubzonaCaptura As String, ByRef strIngredientes As String) As sttResultadoOperacao
            ' strProduto is ByRef, so the reply may return a different code than the one sent.
            ' strArmazem is ByVal, so it is only sent and has no reply slot.
            Dim results() As Object = Me.Invoke("ValidaProdutoOrigemExterna", New Object() {strUtilizador, strPalavraChave, strProduto, strArmazem, strTipoProduto, iPesoLiquidoEscorrido, dblPercentagemAgua, dbPercentagemRecMP, strUnidStk, strDescricao1, strDescricao2, strDescricao3, strDescricao4, strDescricao5, blnTemCaixasM, blnTemVariasCaixasM, strCaixaM, strDescCaixaM, dblQtdCaixaM, strCodBarras, blnTemLote, iTipoLote, strFamilia, strApresentacao, strDescricaoArtePesca, strDescricaoSubzonaCaptura, strIngredientes})
            ' Index mapping counts only ByRef parameters. strProduto is 1 and strTipoProduto is 2,
            ' because strArmazem is skipped. The mapping continues to strIngredientes at 24.
            strProduto = CType(results(1),String)
            strTipoProduto = CType(results(2),String)
            iPesoLiquidoEscorrido = CType(results(3),Integer)
            dblPercentagemAgua = CType(results(4),Double)
            dbPercentagemRecMP = CType(results(5),Double)
            strUnidStk = CType(results(6),String)
            ' The five description strings occupy the consecutive slots 7 to 11.
            strDescricao1 = CType(results(7),String)
            strDescricao2 = CType(results(8),String)
            strDescricao3 = CType(results(9),String)
            strDescricao4 = CType(results(10),String)
            strDescricao5 = CType(results(11),String)
            ' Entries 12, 13 and 18 are Boolean. A Nothing entry converts to False under CType.
            blnTemCaixasM = CType(results(12),Boolean)
            blnTemVariasCaixasM = CType(results(13),Boolean)
            strCaixaM = CType(results(14),String)
            strDescCaixaM = CType(results(15),String)
            dblQtdCaixaM = CType(results(16),Double)
            strCodBarras = CType(results(17),String)
            blnTemLote = CType(results(18),Boolean)
            ' iTipoLote at index 19 is an Integer, and a Nothing entry converts to 0.
            iTipoLote = CType(results(19),Integer)
            strFamilia = CType(results(20),String)
            strApresentacao = CType(results(21),String)
            strDescricaoArtePesca = CType(results(22),String)
            strDescricaoSubzonaCaptura = CType(results(23),String)
            strIngredientes = CType(results(24),String)
            ' Index 0 is cast to sttResultadoOperacao. A reply that deserialized into another type
            ' would throw InvalidCastException here, after the outputs above were already
            ' assigned.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Takes all 27 request values by value, then the callback and the state object. The
        ''' argument order must match the synchronous signature because BeginInvoke serializes by
        ''' position.
        ''' </summary>
        Public Function BeginValidaProdutoOrigemExterna(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByVal strArmazem As String, ByVal strTipoProduto As String, ByVal iPesoLiquidoEscorrido As Integer, ByVal dblPercentagemAgua As Double, ByVal dbPercentagemRecMP As Double, ByVal strUnidStk As String, ByVal strDescricao1 As String, ByVal strDescricao2 As String, ByVal strDescricao3 As String, ByVal strDescricao4 As String, ByVal strDescricao5 As String, ByVal blnTemCaixasM As Boolean, ByVal blnTemVariasCaixasM As Boolean, ByVal strCaixaM As String, ByVal strDescCaixaM As String, ByVal dblQtdCaixaM As Double, ByVal strCodBarras As String, ByVal blnTemLote As Boolean, ByVal iTipoLote As Integer, ByVal strFamilia As String, ByVal strApresentacao As String, ByVal strDescricaoArtePesca As String, ByVal strDescricaoSubzonaCaptura As String, ByVal strIngredientes As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ValidaProdutoOrigemExterna", New Object() {strUtilizador, strPalavraChave, strProduto, strArmazem, strTipoProduto, iPesoLiquidoEscorrido, dblPercentagemAgua, dbPercentagemRecMP, strUnidStk, strDescricao1, strDescricao2, strDescricao3, strDescricao4, strDescricao5, blnTemCaixasM, blnTemVariasCaixasM, strCaixaM, strDescCaixaM, dblQtdCaixaM, strCodBarras, blnTemLote, iTipoLote, strFamilia, strApresentacao, strDescricaoArtePesca, strDescricaoSubzonaCaptura, strIngredientes}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Lists the 24 reply values in the same order as the synchronous ByRef parameters. The
        ''' ByVal credentials and strArmazem are omitted, since they produce no reply slot.
        ''' </summary>
        Public Function EndValidaProdutoOrigemExterna(ByVal asyncResult As System.IAsyncResult, ByRef strProduto As String, ByRef strTipoProduto As String, ByRef iPesoLiquidoEscorrido As Integer, ByRef dblPercentagemAgua As Double, ByRef dbPercentagemRecMP As Double, ByRef strUnidStk As String, ByRef strDescricao1 As String, ByRef strDescricao2 As String, ByRef strDescricao3 As String, ByRef strDescricao4 As String, ByRef strDescricao5 As String, ByRef blnTemCaixasM As Boolean, ByRef blnTemVariasCaixasM As Boolean, ByRef strCaixaM As String, ByRef strDescCaixaM As String, ByRef dblQtdCaixaM As Double, ByRef strCodBarras As String, ByRef blnTemLote As Boolean, ByRef iTipoLote As Integer, ByRef strFamilia As String, ByRef strApresentacao As String, ByRef strDescricaoArtePesca As String, ByRef strDescricaoSubzonaCaptura As String, ByRef strIngredientes As String) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same slot layout as the synchronous method: strProduto at 1 through strIngredientes
            ' at 24. If either method's parameter list is changed, both unpacking blocks need the
            ' same edit.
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
            strFamilia = CType(results(20),String)
            strApresentacao = CType(results(21),String)
            strDescricaoArtePesca = CType(results(22),String)
            strDescricaoSubzonaCaptura = CType(results(23),String)
            strIngredientes = CType(results(24),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Sends a product code and reads back a lot code, two dates and a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/ValidaLote", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidaLote(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByRef strLote As String, ByRef dtmDataProducao As Date, ByRef dtmDataValidade As Date, ByRef strImpValidade As String) As sttResultadoOperacao
            ' The two Date values are serialized with their current contents even though they are
            ' outputs. An uninitialized Date variable sends the Visual Basic default of January 1
            ' of year 1.
            Dim results() As Object = Me.Invoke("ValidaLote", New Object() {strUtilizador, strPalavraChave, strProduto, strLote, dtmDataProducao, dtmDataValidade, strImpValidade})
            strLote = CType(results(1),String)
            ' Slots 2 and 3 are Date values; a Nothing entry becomes the default Date rather than
            ' raising an error.
            dtmDataProducao = CType(results(2),Date)
            dtmDataValidade = CType(results(3),Date)
            strImpValidade = CType(results(4),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of ValidaLote. The reply is collected with EndValidaLote.
        ''' </summary>
        Public Function BeginValidaLote(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByVal strLote As String, ByVal dtmDataProducao As Date, ByVal dtmDataValidade As Date, ByVal strImpValidade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ValidaLote", New Object() {strUtilizador, strPalavraChave, strProduto, strLote, dtmDataProducao, dtmDataValidade, strImpValidade}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the lot, production date, expiry date and strImpValidade into slots 1 to 4, in the
        ''' same order as ValidaLote.
        ''' </summary>
        Public Function EndValidaLote(ByVal asyncResult As System.IAsyncResult, ByRef strLote As String, ByRef dtmDataProducao As Date, ByRef dtmDataValidade As Date, ByRef strImpValidade As String) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strLote = CType(results(1),String)
            dtmDataProducao = CType(results(2),Date)
            dtmDataValidade = CType(results(3),Date)
            strImpValidade = CType(results(4),String)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Smallest round trip in the group: only the credentials and one Date are sent, and one
        ''' Date is returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/DevolveData", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DevolveData(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef dtmDataActual As Date) As sttResultadoOperacao
            ' dtmDataActual is sent with whatever value it holds. For example, a fresh Date
            ' variable is sent as the type's default value before being replaced by results(1).
            Dim results() As Object = Me.Invoke("DevolveData", New Object() {strUtilizador, strPalavraChave, dtmDataActual})
            ' results has two entries here: index 0 for the status and index 1 for the date.
            dtmDataActual = CType(results(1),Date)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Starts DevolveData asynchronously. The Date argument is only sent; the returned date is
        ''' read in EndDevolveData.
        ''' </summary>
        Public Function BeginDevolveData(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal dtmDataActual As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DevolveData", New Object() {strUtilizador, strPalavraChave, dtmDataActual}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the date through dtmDataActual once the call started by BeginDevolveData
        ''' completes.
        ''' </summary>
        Public Function EndDevolveData(ByVal asyncResult As System.IAsyncResult, ByRef dtmDataActual As Date) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            dtmDataActual = CType(results(1),Date)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Returns a product code, three descriptions and a DataSet. The caller's current DataSet
        ''' is serialized into the request before being replaced.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/PRO_ValidaProduto", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PRO_ValidaProduto(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strProduto As String, ByRef strDescricao1 As String, ByRef strDescricao2 As String, ByRef strDescricao3 As String, ByRef dsProdutos As DataSet) As sttResultadoOperacao
            ' Seven values are sent: the credentials plus five ByRef values. strProduto may come
            ' back changed at index 1.
            Dim results() As Object = Me.Invoke("PRO_ValidaProduto", New Object() {strUtilizador, strPalavraChave, strProduto, strDescricao1, strDescricao2, strDescricao3, dsProdutos})
            strProduto = CType(results(1),String)
            strDescricao1 = CType(results(2),String)
            strDescricao2 = CType(results(3),String)
            strDescricao3 = CType(results(4),String)
            ' The DataSet at slot 5 replaces the caller's reference. The caller's original object
            ' is not reused for the reply.
            dsProdutos = CType(results(5),DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Same seven request values as PRO_ValidaProduto, in the same order, followed by the
        ''' callback and state.
        ''' </summary>
        Public Function BeginPRO_ValidaProduto(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByVal strDescricao1 As String, ByVal strDescricao2 As String, ByVal strDescricao3 As String, ByVal dsProdutos As DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PRO_ValidaProduto", New Object() {strUtilizador, strPalavraChave, strProduto, strDescricao1, strDescricao2, strDescricao3, dsProdutos}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Unpacks slots 1 to 5 exactly as PRO_ValidaProduto does, ending with the DataSet.
        ''' </summary>
        Public Function EndPRO_ValidaProduto(ByVal asyncResult As System.IAsyncResult, ByRef strProduto As String, ByRef strDescricao1 As String, ByRef strDescricao2 As String, ByRef strDescricao3 As String, ByRef dsProdutos As DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strProduto = CType(results(1),String)
            strDescricao1 = CType(results(2),String)
            strDescricao2 = CType(results(3),String)
            strDescricao3 = CType(results(4),String)
            dsProdutos = CType(results(5),DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' strFiltro is ByVal and has no reply slot, so dsSel lands at index 1 rather than 2.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/PRO_ObtemDadosSeleccao", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PRO_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFiltro As String, ByRef dsSel As DataSet) As sttResultadoOperacao
            ' The DataSet passed in dsSel is also serialized into the request, so its contents
            ' travel to the server before the reply replaces it.
            Dim results() As Object = Me.Invoke("PRO_ObtemDadosSeleccao", New Object() {strUtilizador, strPalavraChave, strFiltro, dsSel})
            dsSel = CType(results(1),DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Starts PRO_ObtemDadosSeleccao without blocking. The result DataSet is read in
        ''' EndPRO_ObtemDadosSeleccao.
        ''' </summary>
        Public Function BeginPRO_ObtemDadosSeleccao(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strFiltro As String, ByVal dsSel As DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PRO_ObtemDadosSeleccao", New Object() {strUtilizador, strPalavraChave, strFiltro, dsSel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Assigns the reply DataSet from slot 1 to dsSel and returns the status from slot 0.
        ''' </summary>
        Public Function EndPRO_ObtemDadosSeleccao(ByVal asyncResult As System.IAsyncResult, ByRef dsSel As DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            dsSel = CType(results(1),DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' All parameters are ByVal, so the only value read back is the status. CaixaMestre and
        ''' CodBarras keep their unprefixed names as XML element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/PRO_GravarCodigoBarras", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PRO_GravarCodigoBarras(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByVal CaixaMestre As String, ByVal CodBarras As String) As sttResultadoOperacao
            ' results holds a single entry here, so index 0 is the only valid slot.
            Dim results() As Object = Me.Invoke("PRO_GravarCodigoBarras", New Object() {strUtilizador, strPalavraChave, strProduto, CaixaMestre, CodBarras})
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Non-blocking form of PRO_GravarCodigoBarras with the same five request values.
        ''' </summary>
        Public Function BeginPRO_GravarCodigoBarras(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByVal CaixaMestre As String, ByVal CodBarras As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PRO_GravarCodigoBarras", New Object() {strUtilizador, strPalavraChave, strProduto, CaixaMestre, CodBarras}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Has no ByRef parameters because the operation returns nothing but the status.
        ''' </summary>
        Public Function EndPRO_GravarCodigoBarras(ByVal asyncResult As System.IAsyncResult) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Sends a product code and an incoming DataTable. It reads back the product code at slot 1
        ''' and a DataTable at slot 2.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/PRO_LerListaCodigoBarras", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PRO_LerListaCodigoBarras(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef strProduto As String, ByRef dt As DataTable) As sttResultadoOperacao
            ' The dt argument is serialized as part of the request even though the reply
            ' overwrites it.
            Dim results() As Object = Me.Invoke("PRO_LerListaCodigoBarras", New Object() {strUtilizador, strPalavraChave, strProduto, dt})
            strProduto = CType(results(1),String)
            ' The reply DataTable replaces the caller's reference at slot 2. Swapping the
            ' positions of strProduto and dt in the signature would swap these indices.
            dt = CType(results(2),DataTable)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Starts PRO_LerListaCodigoBarras asynchronously with the same four request values in
        ''' order.
        ''' </summary>
        Public Function BeginPRO_LerListaCodigoBarras(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strProduto As String, ByVal dt As DataTable, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PRO_LerListaCodigoBarras", New Object() {strUtilizador, strPalavraChave, strProduto, dt}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads strProduto and dt from slots 1 and 2, matching the synchronous method.
        ''' </summary>
        Public Function EndPRO_LerListaCodigoBarras(ByVal asyncResult As System.IAsyncResult, ByRef strProduto As String, ByRef dt As DataTable) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strProduto = CType(results(1),String)
            dt = CType(results(2),DataTable)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Sends two barcode strings by value and reads back a supplier, a supplier document, a
        ''' product and a quantity.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/ProcessarCodBarrasRececaoMAC", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProcessarCodBarrasRececaoMAC(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCodBarras1 As String, ByVal strCodBarras2 As String, ByRef Fornecedor As String, ByRef DocFornecedor As String, ByRef Produto As String, ByRef Qtd As Double) As sttResultadoOperacao
            ' Eight values are sent. Fornecedor, DocFornecedor, Produto and Qtd go out with their
            ' current contents although they are outputs.
            Dim results() As Object = Me.Invoke("ProcessarCodBarrasRececaoMAC", New Object() {strUtilizador, strPalavraChave, strCodBarras1, strCodBarras2, Fornecedor, DocFornecedor, Produto, Qtd})
            Fornecedor = CType(results(1),String)
            DocFornecedor = CType(results(2),String)
            Produto = CType(results(3),String)
            ' Qtd at slot 4 is a Double, and a Nothing entry converts to 0 under CType.
            Qtd = CType(results(4),Double)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Starts ProcessarCodBarrasRececaoMAC without blocking. All eight request values are
        ''' passed by value in the synchronous order.
        ''' </summary>
        Public Function BeginProcessarCodBarrasRececaoMAC(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal strCodBarras1 As String, ByVal strCodBarras2 As String, ByVal Fornecedor As String, ByVal DocFornecedor As String, ByVal Produto As String, ByVal Qtd As Double, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The string name must match the synchronous method so that BeginInvoke can locate its
            ' SOAP metadata. The returned IAsyncResult is what a completion step must receive to
            ' obtain the reply array.
            Return Me.BeginInvoke("ProcessarCodBarrasRececaoMAC", New Object() {strUtilizador, strPalavraChave, strCodBarras1, strCodBarras2, Fornecedor, DocFornecedor, Produto, Qtd}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
