' Client proxy that calls a SOAP web service over HTTP, plus the data types its messages carry.
' ServLogisticaDortano inherits SoapHttpClientProtocol, so each operation is a thin wrapper. The
' synchronous form hands its arguments to Invoke. A Begin method starts the same call through
' BeginInvoke, and its End method finishes it through EndInvoke with the IAsyncResult that Begin
' returned. In every reply array, index 0 holds the return value and later indices hold the ByRef
' parameters in declaration order, which the wrappers cast back. The other classes are
' field-backed property bags that XmlSerializer maps to elements by property name in the service
' namespace, and the two enums carry status bits and operation codes inside them.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsLogisticaDortano
    
    Partial Public Class ServLogisticaDortano
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Finishes an asynchronous call and unpacks its reply. results(0) is the status object,
        ''' and results(1) to results(4) fill the four ByRef arguments in the order they are
        ''' declared, so reordering these parameters without a matching change on the service
        ''' silently swaps values. EndInvoke waits if the call is still running and raises the
        ''' exception of a failed call, and in that case none of the ByRef arguments is assigned.
        ''' </summary>
        Public Function EndProcessarCodBarrasRececaoMAC(ByVal asyncResult As System.IAsyncResult, ByRef Fornecedor As String, ByRef DocFornecedor As String, ByRef Produto As String, ByRef Qtd As Double) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Strings are cast straight from the array, so an element missing from the reply
            ' leaves Nothing here, not an empty string.
            Fornecedor = CType(results(1),String)
            DocFornecedor = CType(results(2),String)
            Produto = CType(results(3),String)
            ' CType of a Nothing element to Double yields 0, so an absent quantity reads as zero
            ' instead of failing.
            Qtd = CType(results(4),Double)
            ' The status is cast last, after the ByRef assignments, so the out values are already
            ' written even if this final cast throws.
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Document/literal binding with Bare parameters: each argument travels as its own
        ''' top-level element of the SOAP body rather than inside one wrapper element, so parameter
        ''' names and types decide the element names the service sees. The first attribute argument
        ''' is the SOAPAction header value the server routes on.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/ObterPicagens", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ObterPicagens(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByRef dsPic As System.Data.DataSet) As sttResultadoOperacao
            ' The name passed to Invoke must match this method's name, because the base class
            ' reads the SOAP attributes of the method with that name. Because dsPic is ByRef it is
            ' serialized into the request and also read back from the reply.
            Dim results() As Object = Me.Invoke("ObterPicagens", New Object() {strUtilizador, strPalavraChave, dsPic})
            ' results(1) is a freshly deserialized DataSet that replaces the caller's reference,
            ' so the object passed in is not the one that comes back, and dsPic becomes Nothing if
            ' the reply carries no DataSet.
            dsPic = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Starts ObterPicagens without blocking. dsPic is ByVal here because its returned value
        ''' can only be read in EndObterPicagens. The callback runs when the reply arrives, and
        ''' asyncState comes back unchanged as the IAsyncResult's AsyncState, so the callback can
        ''' find its context.
        ''' </summary>
        Public Function BeginObterPicagens(ByVal strUtilizador As String, ByVal strPalavraChave As String, ByVal dsPic As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ObterPicagens", New Object() {strUtilizador, strPalavraChave, dsPic}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Takes the IAsyncResult from BeginObterPicagens, returns the status and writes the
        ''' reply's DataSet into dsPic exactly as the synchronous form does, raising the exception
        ''' of a failed call instead.
        ''' </summary>
        Public Function EndObterPicagens(ByVal asyncResult As System.IAsyncResult, ByRef dsPic As System.Data.DataSet) As sttResultadoOperacao
            Dim results() As Object = Me.EndInvoke(asyncResult)
            dsPic = CType(results(1),System.Data.DataSet)
            Return CType(results(0),sttResultadoOperacao)
        End Function
        
        ''' <summary>
        ''' Same document/literal Bare binding as the other operations; with no parameters the
        ''' request body carries no argument elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/TesteWS", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function TesteWS() As String
            ' New Object(-1) {} is a zero-length array (upper bound -1), the argument list Invoke
            ' needs for an operation without inputs; the reply holds only the string at index 0.
            Dim results() As Object = Me.Invoke("TesteWS", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts TesteWS asynchronously with the same empty argument array; the result is
        ''' collected by EndTesteWS with the returned IAsyncResult.
        ''' </summary>
        Public Function BeginTesteWS(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TesteWS", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the TesteWS reply, raises any failure from the call and returns the string at
        ''' index 0, which is Nothing if the reply element is absent.
        ''' </summary>
        Public Function EndTesteWS(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Another parameterless operation with its own SOAPAction; its three proxy methods mirror
        ''' the TesteWS ones and differ only in the operation name given to Invoke and BeginInvoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://127.0.0.1/Dortano/wsLogisticaDortano/MostraIsAlive", RequestNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", ResponseNamespace:="http://127.0.0.1/Dortano/wsLogisticaDortano", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function MostraIsAlive() As String
            ' The string "MostraIsAlive" must stay equal to this method's name for Invoke to find
            ' the SOAP metadata above.
            Dim results() As Object = Me.Invoke("MostraIsAlive", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginMostraIsAlive(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke gets the same operation name, so both forms reach one service operation.
            Return Me.BeginInvoke("MostraIsAlive", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same unpacking as EndTesteWS: the only reply value is the string at index 0.
        ''' </summary>
        Public Function EndMostraIsAlive(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://127.0.0.1/Dortano/wsLogisticaDortano"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class sttResultadoOperacao
        
        ''' <summary>
        ''' Status record returned by ProcessarCodBarrasRececaoMAC and ObterPicagens. Campo is typed
        ''' Object, so XmlSerializer writes it with an xsi:type attribute and rebuilds on reading
        ''' whatever type that attribute names; a runtime type the serializer does not know makes
        ''' serialization fail.
        ''' </summary>
        Private campoField As Object
        
        ''' <summary>
        ''' Long, so counts past the Integer range still fit; as a value type it is always
        ''' serialized and reads 0 when never set.
        ''' </summary>
        Private linhasAfectadasField As Long
        
        ''' <summary>
        ''' String fields like this one are left out of the XML when Nothing, so the other side sees
        ''' them as absent rather than empty.
        ''' </summary>
        Private queryExecutadaField As String
        
        Private rotinaField As String
        
        Private idTransaccaoField As String
        
        ''' <summary>
        ''' Kept as text, not a number, so whatever the service sends passes through unchanged,
        ''' leading zeros included.
        ''' </summary>
        Private numErroField As String
        
        ''' <summary>
        ''' Object like Campo: its XML carries an xsi:type and is rebuilt as that type.
        ''' </summary>
        Private valorRetornoField As Object
        
        ''' <summary>
        ''' A new instance holds 0, which is none of the named ResultadoOperacao bits, and because
        ''' the enum is Flags one value can carry several bits, so test a specific flag with And
        ''' instead of comparing for equality.
        ''' </summary>
        Private resultadoField As ResultadoOperacao
        
        Private mensagemField As String
        
        Private detalheExcepcaoField As String
        
        ''' <summary>
        ''' Each public property maps to an XML element of the same name with no renaming attribute,
        ''' so renaming a property changes the wire format and the value stops being filled.
        ''' </summary>
        Public Property Campo() As Object
            Get
                Return Me.campoField
            End Get
            Set
                Me.campoField = value
            End Set
        End Property
        
        Public Property LinhasAfectadas() As Long
            Get
                Return Me.linhasAfectadasField
            End Get
            Set
                Me.linhasAfectadasField = value
            End Set
        End Property
        
        Public Property QueryExecutada() As String
            Get
                Return Me.queryExecutadaField
            End Get
            Set
                Me.queryExecutadaField = value
            End Set
        End Property
        
        Public Property Rotina() As String
            Get
                Return Me.rotinaField
            End Get
            Set
                Me.rotinaField = value
            End Set
        End Property
        
        Public Property IdTransaccao() As String
            Get
                Return Me.idTransaccaoField
            End Get
            Set
                Me.idTransaccaoField = value
            End Set
        End Property
        
        Public Property NumErro() As String
            Get
                Return Me.numErroField
            End Get
            Set
                Me.numErroField = value
            End Set
        End Property
        
        Public Property ValorRetorno() As Object
            Get
                Return Me.valorRetornoField
            End Get
            Set
                Me.valorRetornoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read this after a call to decide the outcome; the other members only add detail to it.
        ''' </summary>
        Public Property Resultado() As ResultadoOperacao
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        Public Property Mensagem() As String
            Get
                Return Me.mensagemField
            End Get
            Set
                Me.mensagemField = value
            End Set
        End Property
        
        Public Property DetalheExcepcao() As String
            Get
                Return Me.detalheExcepcaoField
            End Get
            Set
                Me.detalheExcepcaoField = value
            End Set
        End Property
    End Class
    
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://127.0.0.1/Dortano/wsLogisticaDortano"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class eNumeroSerieIntervalo
        
        ''' <summary>
        ''' Element type of eMovimentoStock.NumerosSerie, holding two integers, two strings and one
        ''' Object; nothing in these setters checks that Quantidade agrees with NSInicial and
        ''' NSFinal.
        ''' </summary>
        Private linhaField As Integer
        
        Private quantidadeField As Integer
        
        ''' <summary>
        ''' The bounds are strings, so comparing them is textual unless the caller parses them
        ''' first: "9" sorts after "10".
        ''' </summary>
        Private nSInicialField As String
        
        Private nSFinalField As String
        
        ''' <summary>
        ''' Object like Campo in the status record, so its XML carries an xsi:type and is rebuilt as
        ''' that type on reading.
        ''' </summary>
        Private _Controlo_Field As Object
        
        Public Property Linha() As Integer
            Get
                Return Me.linhaField
            End Get
            Set
                Me.linhaField = value
            End Set
        End Property
        
        Public Property Quantidade() As Integer
            Get
                Return Me.quantidadeField
            End Get
            Set
                Me.quantidadeField = value
            End Set
        End Property
        
        Public Property NSInicial() As String
            Get
                Return Me.nSInicialField
            End Get
            Set
                Me.nSInicialField = value
            End Set
        End Property
        
        Public Property NSFinal() As String
            Get
                Return Me.nSFinalField
            End Get
            Set
                Me.nSFinalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name is _Controlo_ exactly as spelled, underscores included, because it
        ''' comes from this property name.
        ''' </summary>
        Public Property _Controlo_() As Object
            Get
                Return Me._Controlo_Field
            End Get
            Set
                Me._Controlo_Field = value
            End Set
        End Property
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://127.0.0.1/Dortano/wsLogisticaDortano"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class eMovimentoStock
        
        ''' <summary>
        ''' Record nested in eRecolhaEntrada.MovimentoStock. Its value-type fields (Boolean, Short,
        ''' Integer, Decimal, Date) are always serialized, so an unset field travels as False, 0 or
        ''' Date.MinValue rather than being left out; unset strings and arrays are omitted.
        ''' </summary>
        Private obrigaNumeroSerieField As Boolean
        
        Private terceiroField As String
        
        Private subcontaField As String
        
        ''' <summary>
        ''' Date fields that are never assigned hold Date.MinValue, 1 January of year 1, and that is
        ''' the value written.
        ''' </summary>
        Private dataField As Date
        
        Private dataStockField As Date
        
        Private produtoField As String
        
        Private armazemField As String
        
        ''' <summary>
        ''' Short holds only -32768 to 32767, so larger values cannot be stored here.
        ''' </summary>
        Private opMovField As Short
        
        Private tipoMovimentoField As String
        
        Private volumesField As Decimal
        
        Private caixasMField As String
        
        ''' <summary>
        ''' Quantities here are Decimal, while EndProcessarCodBarrasRececaoMAC returns its quantity
        ''' as Double. Copying between them converts, and Decimal keeps exact decimal digits where
        ''' Double can carry binary rounding, as in 0.1 + 0.2 giving 0.30000000000000004.
        ''' </summary>
        Private qtdField As Decimal
        
        Private valorUnitarioField As Decimal
        
        Private documentoField As String
        
        ''' <summary>
        ''' Integer here, whereas the Linha of eRecolhaEntrada is Long.
        ''' </summary>
        Private linhaField As Integer
        
        Private idField As String
        
        Private valorizacaoField As Decimal
        
        Private produtoDestinoField As String
        
        Private armazemDestinoField As String
        
        Private loteDestinoField As String
        
        Private tipoLoteDestinoField As Short
        
        Private qtdDestinoField As Decimal
        
        Private centroCustoField As String
        
        Private qtdDefField As Decimal
        
        Private centroTrabalhoField As String
        
        Private operadorField As String
        
        Private movimentoInternoField As String
        
        Private loteField As String
        
        Private tipoLoteField As Short
        
        Private loteInicialField As Boolean
        
        Private localField As String
        
        Private projectoField As String
        
        Private faseField As String
        
        Private campanhaField As String
        
        Private outrosCustosField As Decimal
        
        ''' <summary>
        ''' Keys here are Decimal, while eRecolhaEntrada.Pkey is Long. Converting a Decimal to Long
        ''' rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        Private pKeyField As Decimal
        
        Private enviadoField As Boolean
        
        ''' <summary>
        ''' The underscore is part of the element name Pkey_Sede on the wire.
        ''' </summary>
        Private pkey_SedeField As Decimal
        
        Private filialField As String
        
        Private documentoOrigemField As String
        
        Private estadoField As String
        
        ''' <summary>
        ''' Short like Periodo below, so each must lie in -32768 to 32767.
        ''' </summary>
        Private exercicioField As Short
        
        Private diarioField As String
        
        Private periodoField As Short
        
        Private loteContabilidadeField As String
        
        Private lancamentoField As String
        
        Private contaField As String
        
        Private dataLancamentoField As Date
        
        Private utilizadorField As String
        
        Private dataCriacaoField As Date
        
        Private custoStandardField As Decimal
        
        Private custoMedioField As Decimal
        
        Private precoUltimaCompraField As Decimal
        
        ''' <summary>
        ''' XmlSerializer writes this array as a NumerosSerie element wrapping one
        ''' eNumeroSerieIntervalo element per item. Nothing leaves the wrapper out, and an empty
        ''' array writes the wrapper with no children.
        ''' </summary>
        Private numerosSerieField() As eNumeroSerieIntervalo
        
        Private idTransaccaoField As String
        
        ''' <summary>
        ''' Defaults to PorVerificar, the zero member, when never set; the enum travels as its
        ''' member name.
        ''' </summary>
        Private operacaoDBField As enumOperacao
        
        Public Property ObrigaNumeroSerie() As Boolean
            Get
                Return Me.obrigaNumeroSerieField
            End Get
            Set
                Me.obrigaNumeroSerieField = value
            End Set
        End Property
        
        Public Property Terceiro() As String
            Get
                Return Me.terceiroField
            End Get
            Set
                Me.terceiroField = value
            End Set
        End Property
        
        Public Property Subconta() As String
            Get
                Return Me.subcontaField
            End Get
            Set
                Me.subcontaField = value
            End Set
        End Property
        
        Public Property Data() As Date
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        Public Property DataStock() As Date
            Get
                Return Me.dataStockField
            End Get
            Set
                Me.dataStockField = value
            End Set
        End Property
        
        Public Property Produto() As String
            Get
                Return Me.produtoField
            End Get
            Set
                Me.produtoField = value
            End Set
        End Property
        
        Public Property Armazem() As String
            Get
                Return Me.armazemField
            End Get
            Set
                Me.armazemField = value
            End Set
        End Property
        
        Public Property OpMov() As Short
            Get
                Return Me.opMovField
            End Get
            Set
                Me.opMovField = value
            End Set
        End Property
        
        Public Property TipoMovimento() As String
            Get
                Return Me.tipoMovimentoField
            End Get
            Set
                Me.tipoMovimentoField = value
            End Set
        End Property
        
        Public Property Volumes() As Decimal
            Get
                Return Me.volumesField
            End Get
            Set
                Me.volumesField = value
            End Set
        End Property
        
        Public Property CaixasM() As String
            Get
                Return Me.caixasMField
            End Get
            Set
                Me.caixasMField = value
            End Set
        End Property
        
        Public Property Qtd() As Decimal
            Get
                Return Me.qtdField
            End Get
            Set
                Me.qtdField = value
            End Set
        End Property
        
        Public Property ValorUnitario() As Decimal
            Get
                Return Me.valorUnitarioField
            End Get
            Set
                Me.valorUnitarioField = value
            End Set
        End Property
        
        Public Property Documento() As String
            Get
                Return Me.documentoField
            End Get
            Set
                Me.documentoField = value
            End Set
        End Property
        
        Public Property Linha() As Integer
            Get
                Return Me.linhaField
            End Get
            Set
                Me.linhaField = value
            End Set
        End Property
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Valorizacao() As Decimal
            Get
                Return Me.valorizacaoField
            End Get
            Set
                Me.valorizacaoField = value
            End Set
        End Property
        
        Public Property ProdutoDestino() As String
            Get
                Return Me.produtoDestinoField
            End Get
            Set
                Me.produtoDestinoField = value
            End Set
        End Property
        
        Public Property ArmazemDestino() As String
            Get
                Return Me.armazemDestinoField
            End Get
            Set
                Me.armazemDestinoField = value
            End Set
        End Property
        
        Public Property LoteDestino() As String
            Get
                Return Me.loteDestinoField
            End Get
            Set
                Me.loteDestinoField = value
            End Set
        End Property
        
        Public Property TipoLoteDestino() As Short
            Get
                Return Me.tipoLoteDestinoField
            End Get
            Set
                Me.tipoLoteDestinoField = value
            End Set
        End Property
        
        Public Property QtdDestino() As Decimal
            Get
                Return Me.qtdDestinoField
            End Get
            Set
                Me.qtdDestinoField = value
            End Set
        End Property
        
        Public Property CentroCusto() As String
            Get
                Return Me.centroCustoField
            End Get
            Set
                Me.centroCustoField = value
            End Set
        End Property
        
        Public Property QtdDef() As Decimal
            Get
                Return Me.qtdDefField
            End Get
            Set
                Me.qtdDefField = value
            End Set
        End Property
        
        Public Property CentroTrabalho() As String
            Get
                Return Me.centroTrabalhoField
            End Get
            Set
                Me.centroTrabalhoField = value
            End Set
        End Property
        
        Public Property Operador() As String
            Get
                Return Me.operadorField
            End Get
            Set
                Me.operadorField = value
            End Set
        End Property
        
        Public Property MovimentoInterno() As String
            Get
                Return Me.movimentoInternoField
            End Get
            Set
                Me.movimentoInternoField = value
            End Set
        End Property
        
        Public Property Lote() As String
            Get
                Return Me.loteField
            End Get
            Set
                Me.loteField = value
            End Set
        End Property
        
        Public Property TipoLote() As Short
            Get
                Return Me.tipoLoteField
            End Get
            Set
                Me.tipoLoteField = value
            End Set
        End Property
        
        Public Property LoteInicial() As Boolean
            Get
                Return Me.loteInicialField
            End Get
            Set
                Me.loteInicialField = value
            End Set
        End Property
        
        Public Property Local() As String
            Get
                Return Me.localField
            End Get
            Set
                Me.localField = value
            End Set
        End Property
        
        Public Property Projecto() As String
            Get
                Return Me.projectoField
            End Get
            Set
                Me.projectoField = value
            End Set
        End Property
        
        Public Property Fase() As String
            Get
                Return Me.faseField
            End Get
            Set
                Me.faseField = value
            End Set
        End Property
        
        Public Property Campanha() As String
            Get
                Return Me.campanhaField
            End Get
            Set
                Me.campanhaField = value
            End Set
        End Property
        
        Public Property OutrosCustos() As Decimal
            Get
                Return Me.outrosCustosField
            End Get
            Set
                Me.outrosCustosField = value
            End Set
        End Property
        
        Public Property PKey() As Decimal
            Get
                Return Me.pKeyField
            End Get
            Set
                Me.pKeyField = value
            End Set
        End Property
        
        Public Property Enviado() As Boolean
            Get
                Return Me.enviadoField
            End Get
            Set
                Me.enviadoField = value
            End Set
        End Property
        
        Public Property Pkey_Sede() As Decimal
            Get
                Return Me.pkey_SedeField
            End Get
            Set
                Me.pkey_SedeField = value
            End Set
        End Property
        
        Public Property Filial() As String
            Get
                Return Me.filialField
            End Get
            Set
                Me.filialField = value
            End Set
        End Property
        
        Public Property DocumentoOrigem() As String
            Get
                Return Me.documentoOrigemField
            End Get
            Set
                Me.documentoOrigemField = value
            End Set
        End Property
        
        Public Property Estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        Public Property Exercicio() As Short
            Get
                Return Me.exercicioField
            End Get
            Set
                Me.exercicioField = value
            End Set
        End Property
        
        Public Property Diario() As String
            Get
                Return Me.diarioField
            End Get
            Set
                Me.diarioField = value
            End Set
        End Property
        
        Public Property Periodo() As Short
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
        
        Public Property LoteContabilidade() As String
            Get
                Return Me.loteContabilidadeField
            End Get
            Set
                Me.loteContabilidadeField = value
            End Set
        End Property
        
        Public Property Lancamento() As String
            Get
                Return Me.lancamentoField
            End Get
            Set
                Me.lancamentoField = value
            End Set
        End Property
        
        Public Property Conta() As String
            Get
                Return Me.contaField
            End Get
            Set
                Me.contaField = value
            End Set
        End Property
        
        Public Property DataLancamento() As Date
            Get
                Return Me.dataLancamentoField
            End Get
            Set
                Me.dataLancamentoField = value
            End Set
        End Property
        
        Public Property Utilizador() As String
            Get
                Return Me.utilizadorField
            End Get
            Set
                Me.utilizadorField = value
            End Set
        End Property
        
        Public Property DataCriacao() As Date
            Get
                Return Me.dataCriacaoField
            End Get
            Set
                Me.dataCriacaoField = value
            End Set
        End Property
        
        Public Property CustoStandard() As Decimal
            Get
                Return Me.custoStandardField
            End Get
            Set
                Me.custoStandardField = value
            End Set
        End Property
        
        Public Property CustoMedio() As Decimal
            Get
                Return Me.custoMedioField
            End Get
            Set
                Me.custoMedioField = value
            End Set
        End Property
        
        Public Property PrecoUltimaCompra() As Decimal
            Get
                Return Me.precoUltimaCompraField
            End Get
            Set
                Me.precoUltimaCompraField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter returns the stored array itself, so changing its items changes this record.
        ''' </summary>
        Public Property NumerosSerie() As eNumeroSerieIntervalo()
            Get
                Return Me.numerosSerieField
            End Get
            Set
                Me.numerosSerieField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The lower-case first letter is the element name on the wire. It differs in case from
        ''' sttResultadoOperacao.IdTransaccao, and XML names are case-sensitive, so the spelling
        ''' must be kept.
        ''' </summary>
        Public Property idTransaccao() As String
            Get
                Return Me.idTransaccaoField
            End Get
            Set
                Me.idTransaccaoField = value
            End Set
        End Property
        
        Public Property OperacaoDB() As enumOperacao
            Get
                Return Me.operacaoDBField
            End Get
            Set
                Me.operacaoDBField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://127.0.0.1/Dortano/wsLogisticaDortano"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class eRecolhaEntrada
        
        ''' <summary>
        ''' Top of a three-level tree: it nests eMovimentoStock items, which nest
        ''' eNumeroSerieIntervalo ranges, and XmlSerializer writes the whole tree as one message. It
        ''' shares many member names with eMovimentoStock, but some types differ: Pkey and Linha are
        ''' Long here.
        ''' </summary>
        Private pkeyField As Long
        
        Private serieField As String
        
        Private documentoField As String
        
        Private linhaField As Long
        
        Private dataField As Date
        
        Private terceiroField As String
        
        Private subContaField As String
        
        Private produtoField As String
        
        Private armazemField As String
        
        Private loteField As String
        
        Private localField As String
        
        Private volumesField As Decimal
        
        Private caixasMestrasField As String
        
        Private qtdField As Decimal
        
        ''' <summary>
        ''' Qtd and QtdEntrada are two independent Decimals; nothing here keeps them in step.
        ''' </summary>
        Private qtdEntradaField As Decimal
        
        Private estadoField As String
        
        Private operadorField As String
        
        Private docRecepcaoField As String
        
        Private classificacaoField As String
        
        Private documentoOrigemField As String
        
        Private matriculaField As String
        
        Private tipoMovimentoField As String
        
        Private ordCompraField As String
        
        ''' <summary>
        ''' Long, like Linha in this class.
        ''' </summary>
        Private linhaOrdCompraField As Long
        
        Private utilizadorField As String
        
        Private dataCriacaoField As Date
        
        Private idTransaccaoField As String
        
        ''' <summary>
        ''' Same default as in eMovimentoStock: PorVerificar until assigned.
        ''' </summary>
        Private operacaoDBField As enumOperacao
        
        ''' <summary>
        ''' Nothing leaves out the MovimentoStock element; each array item is written as an
        ''' eMovimentoStock child element.
        ''' </summary>
        Private movimentoStockField() As eMovimentoStock
        
        Public Property Pkey() As Long
            Get
                Return Me.pkeyField
            End Get
            Set
                Me.pkeyField = value
            End Set
        End Property
        
        Public Property Serie() As String
            Get
                Return Me.serieField
            End Get
            Set
                Me.serieField = value
            End Set
        End Property
        
        Public Property Documento() As String
            Get
                Return Me.documentoField
            End Get
            Set
                Me.documentoField = value
            End Set
        End Property
        
        Public Property Linha() As Long
            Get
                Return Me.linhaField
            End Get
            Set
                Me.linhaField = value
            End Set
        End Property
        
        Public Property Data() As Date
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        Public Property Terceiro() As String
            Get
                Return Me.terceiroField
            End Get
            Set
                Me.terceiroField = value
            End Set
        End Property
        
        Public Property SubConta() As String
            Get
                Return Me.subContaField
            End Get
            Set
                Me.subContaField = value
            End Set
        End Property
        
        Public Property Produto() As String
            Get
                Return Me.produtoField
            End Get
            Set
                Me.produtoField = value
            End Set
        End Property
        
        Public Property Armazem() As String
            Get
                Return Me.armazemField
            End Get
            Set
                Me.armazemField = value
            End Set
        End Property
        
        Public Property Lote() As String
            Get
                Return Me.loteField
            End Get
            Set
                Me.loteField = value
            End Set
        End Property
        
        Public Property Local() As String
            Get
                Return Me.localField
            End Get
            Set
                Me.localField = value
            End Set
        End Property
        
        Public Property Volumes() As Decimal
            Get
                Return Me.volumesField
            End Get
            Set
                Me.volumesField = value
            End Set
        End Property
        
        Public Property CaixasMestras() As String
            Get
                Return Me.caixasMestrasField
            End Get
            Set
                Me.caixasMestrasField = value
            End Set
        End Property
        
        Public Property Qtd() As Decimal
            Get
                Return Me.qtdField
            End Get
            Set
                Me.qtdField = value
            End Set
        End Property
        
        Public Property QtdEntrada() As Decimal
            Get
                Return Me.qtdEntradaField
            End Get
            Set
                Me.qtdEntradaField = value
            End Set
        End Property
        
        Public Property Estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        Public Property Operador() As String
            Get
                Return Me.operadorField
            End Get
            Set
                Me.operadorField = value
            End Set
        End Property
        
        Public Property DocRecepcao() As String
            Get
                Return Me.docRecepcaoField
            End Get
            Set
                Me.docRecepcaoField = value
            End Set
        End Property
        
        Public Property Classificacao() As String
            Get
                Return Me.classificacaoField
            End Get
            Set
                Me.classificacaoField = value
            End Set
        End Property
        
        Public Property DocumentoOrigem() As String
            Get
                Return Me.documentoOrigemField
            End Get
            Set
                Me.documentoOrigemField = value
            End Set
        End Property
        
        Public Property Matricula() As String
            Get
                Return Me.matriculaField
            End Get
            Set
                Me.matriculaField = value
            End Set
        End Property
        
        Public Property TipoMovimento() As String
            Get
                Return Me.tipoMovimentoField
            End Get
            Set
                Me.tipoMovimentoField = value
            End Set
        End Property
        
        Public Property OrdCompra() As String
            Get
                Return Me.ordCompraField
            End Get
            Set
                Me.ordCompraField = value
            End Set
        End Property
        
        Public Property LinhaOrdCompra() As Long
            Get
                Return Me.linhaOrdCompraField
            End Get
            Set
                Me.linhaOrdCompraField = value
            End Set
        End Property
        
        Public Property Utilizador() As String
            Get
                Return Me.utilizadorField
            End Get
            Set
                Me.utilizadorField = value
            End Set
        End Property
        
        Public Property DataCriacao() As Date
            Get
                Return Me.dataCriacaoField
            End Get
            Set
                Me.dataCriacaoField = value
            End Set
        End Property
        
        Public Property idTransaccao() As String
            Get
                Return Me.idTransaccaoField
            End Get
            Set
                Me.idTransaccaoField = value
            End Set
        End Property
        
        Public Property OperacaoDB() As enumOperacao
            Get
                Return Me.operacaoDBField
            End Get
            Set
                Me.operacaoDBField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stored array itself, so changing its items changes this record.
        ''' </summary>
        Public Property MovimentoStock() As eMovimentoStock()
            Get
                Return Me.movimentoStockField
            End Get
            Set
                Me.movimentoStockField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Flags enum whose members are single bits (1, 2, 4, 8, 16, 32), so values combine with Or:
    ''' Excepcao Or FaltaDados = 2 + 4 = 6. XmlSerializer writes a combined value as space-separated
    ''' member names, and no member stands for 0.
    ''' </summary>
    <System.FlagsAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://127.0.0.1/Dortano/wsLogisticaDortano")>  _
    Public Enum ResultadoOperacao
        
        ''' <summary>
        ''' Bit 1, so (r And ResultadoOperacao.Sucesso) &lt;&gt; 0 stays true even when other bits
        ''' are set alongside it.
        ''' </summary>
        Sucesso = 1
        
        Excepcao = 2
        
        FaltaDados = 4
        
        SemAlteracoes = 8
        
        Cancelado = 16
        
        ''' <summary>
        ''' Highest bit in use, 32; a new member would need 64 to keep the bits distinct.
        ''' </summary>
        FalhaAutenticacao = 32
    End Enum
    
    ''' <summary>
    ''' Ordinary sequential enum, not Flags, so each value is exactly one member. XmlSerializer
    ''' writes the member name, so the numbers 0 to 9 matter only inside .NET code, while renaming a
    ''' member changes the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://127.0.0.1/Dortano/wsLogisticaDortano")>  _
    Public Enum enumOperacao
        
        ''' <summary>
        ''' Zero member, so it is the value of any enumOperacao field that was never assigned.
        ''' </summary>
        PorVerificar = 0
        
        Criar = 1
        
        Alterar = 2
        
        Anular = 3
        
        Calcular = 4
        
        Validar = 5
        
        SemOperacao = 6
        
        Incrementar = 7
        
        Aprovar = 8
        
        Desaprovar = 9
    End Enum
End Namespace
