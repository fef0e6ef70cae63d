''' <summary>The product stock lookup, through frmProdutos and mdProdutos as the menu opens them.</summary>
<Collection("Servico")>
Public Class ProdutosTestes

    Private Function AbreProdutos() As frmProdutos
        AbreProdutos = New frmProdutos
        AbreProdutos.Show()
    End Function

    Private Sub Le(ByVal oProdutos As frmProdutos, ByVal strLeitura As String, ByVal eTecla As Keys)
        oProdutos.txtLeitura.Text = strLeitura
        oProdutos.frmProdutos_KeyDown(Nothing, New KeyEventArgs(eTecla))
    End Sub

    <Fact>
    Public Sub CodigoMostraStockNasColunasDoEstilo()
        Dim oProdutos As frmProdutos = AbreProdutos()
        Le(oProdutos, "10001", Keys.Enter)

        Dim dtStock As DataTable = oProdutos.GrelhaProdutos.DataSource
        Assert.Equal(2, dtStock.Rows.Count)
        Dim oEstilo As DataGridTableStyle = oProdutos.GrelhaProdutos.TableStyles(dtStock.TableName)
        Assert.Equal({"Arm", "Local", "Lote", "Qtd", "DataValidade"}, oEstilo.GridColumnStyles.Cast(Of DataGridColumnStyle).Select(Function(c) c.MappingName))
        Assert.Equal("A1", oProdutos.GrelhaProdutos(0, 0))
        Assert.Equal("10-01-2027", oProdutos.GrelhaProdutos(0, 4))
        Assert.Equal("10001 - Pescada Filetes Congelado", oProdutos.lblMensagem.Text)
        oProdutos.Close()
    End Sub

    <Fact>
    Public Sub SeleccaoComTresLetrasEscolheEPesquisa()
        Dim oProdutos As frmProdutos = AbreProdutos()
        Dim oLinhas As DataTable = Nothing
        Dim oJanelas As New Janelas(Sub() Le(oProdutos, "BAC", Keys.F1),
            Function(oJanela)
                Dim oSel As frmSel = TryCast(oJanela, frmSel)
                If oSel Is Nothing Then Return False
                oLinhas = oSel.dtSeleccao
                oSel.SEL_Escolhe(0)
                Return True
            End Function)
        Assert.Equal("10002", oLinhas.Rows.Cast(Of DataRow).Single()(0))
        Assert.Equal("10002", oProdutos.txtLeitura.Text)
        Assert.Equal(1, CType(oProdutos.GrelhaProdutos.DataSource, DataTable).Rows.Count)
        Assert.Empty(oJanelas.Mensagens)
        oProdutos.Close()
    End Sub

    <Fact>
    Public Sub SeleccaoComMenosDeTresCaracteresNaoPergunta()
        Dim oProdutos As frmProdutos = AbreProdutos()
        Dim oJanelas As New Janelas(Sub() Le(oProdutos, "BA", Keys.F1))
        Assert.Equal({"Deve inserir um critério de pesquisa com pelo menos três caracteres!"}, oJanelas.Mensagens)
        oProdutos.Close()
    End Sub

    <Fact>
    Public Sub CodigoDesconhecidoMostraAMensagemDoServico()
        Dim oProdutos As frmProdutos = AbreProdutos()
        ' One digit is a code, not a shortcut: it goes to the service.
        Dim oJanelas As New Janelas(Sub() Le(oProdutos, "7", Keys.Enter))
        Assert.Equal({PreparaCancelado("O produto 7 não existe!")}, oJanelas.Mensagens)
        Assert.Null(oProdutos.GrelhaProdutos.DataSource)
        oProdutos.Close()
    End Sub

    <Fact>
    Public Sub AtalhosLimpamESaem()
        Dim oProdutos As frmProdutos = AbreProdutos()
        Le(oProdutos, "10001", Keys.Enter)
        Le(oProdutos, "x", Keys.Enter)
        Assert.Equal("", oProdutos.txtLeitura.Text)
        Assert.NotNull(oProdutos.GrelhaProdutos.DataSource)
        Le(oProdutos, PRO_ATALHO_LIMPAR, Keys.Enter)
        Assert.Null(oProdutos.GrelhaProdutos.DataSource)
        Assert.Equal("", oProdutos.lblMensagem.Text)
        Le(oProdutos, PRO_ATALHO_SAIR, Keys.Enter)
        Assert.True(oProdutos.IsDisposed)
    End Sub

End Class
