' STAND-IN, not the real service: a plain stand-in for the warehouse SOAP service that the
' program's proxy (src/wsLogisticaDortano) calls, so that the program's code can run. Each
' WebMethod mirrors one proxy operation that the program calls: the same SOAP action,
' namespaces, Literal use, parameter style and parameter names. Answers are computed from the
' request and the sample data in stubs/dados.xml; what a call registers is kept in memory while
' the server runs. Printing is a device: what would be printed is written to stubs/impressoes/.
Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Description
Imports System.Web.Services.Protocols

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

End Class
