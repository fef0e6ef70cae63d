''' <summary>The product stock lookup, through frmProdutos and mdProdutos as the menu opens them.</summary>
<Collection("Servico")>
Public Class ProdutosTestes

    Private Function AbreProdutos() As frmProdutos
        ' Shows the screen without a Janelas, so a message box raised while it opens would not be
        ' answered.
        AbreProdutos = New frmProdutos
        AbreProdutos.Show()
    End Function

    <Fact>
    Public Sub CodigoMostraStockNasColunasDoEstilo()
        Dim oProdutos As frmProdutos = AbreProdutos()
        Le(oProdutos, "10001")

        ' The assignment relies on the grid being bound to a DataTable.
        Dim dtStock As DataTable = oProdutos.GrelhaProdutos.DataSource
        ' The table style is looked up by the table's name. The grid shows the five columns of
        ' that style, in the style's order.
        Dim oEstilo As DataGridTableStyle = oProdutos.GrelhaProdutos.TableStyles(dtStock.TableName)
        Assert.Equal({"Arm", "Local", "Lote", "Qtd", "DataValidade"}, oEstilo.GridColumnStyles.Cast(Of DataGridColumnStyle).Select(Function(c) c.MappingName))
        ' The row is found by lot, so the check does not depend on row order.
        Dim iLinha As Integer = dtStock.Rows.Cast(Of DataRow).ToList().FindIndex(Function(o) o("Lote") = "L2611")
        ' The grid's indexer reads the cells as displayed, in the column order of the style, with
        ' the expiry date shown as dd-MM-yyyy.
        Assert.Equal({"A1", "L02", "L2611", "60", "02-11-2031"}, Enumerable.Range(0, 5).Select(Function(i) CStr(oProdutos.GrelhaProdutos(iLinha, i))))
        Assert.Equal("10001 - Pescada Filetes Congelado", oProdutos.lblMensagem.Text)
        oProdutos.Close()
    End Sub

    <Fact>
    Public Sub SeleccaoComTresLetrasEscolheEPesquisa()
        Dim oProdutos As frmProdutos = AbreProdutos()
        Dim lstListas As New List(Of DataTable)
        Dim oJanelas As New Janelas(Sub() Le(oProdutos, "BAC", Keys.F1), Escolhe("10002", lstListas))
        ' Only one product matches BAC, and picking it puts its code in the reading and loads its
        ' stock.
        Assert.Equal("10002", lstListas.Single().Rows.Cast(Of DataRow).Single()(0))
        Assert.Equal("10002", oProdutos.txtLeitura.Text)
        Assert.Equal("10002 - Bacalhau Posta Congelado", oProdutos.lblMensagem.Text)
        Assert.Empty(oJanelas.Mensagens)

        ' Closing the list without a pick clears the reading and keeps the grid; an empty list too.
        oJanelas = New Janelas(Sub() Le(oProdutos, "PES", Keys.F1))
        ' The list closed without a pick leaves the reading empty.
        Assert.Equal("", oProdutos.txtLeitura.Text)
        oJanelas = New Janelas(Sub() Le(oProdutos, "ZZZ", Keys.F1))
        ' A search with no matches raises no message, and the grid stays bound.
        Assert.Empty(oJanelas.Mensagens)
        Assert.NotNull(oProdutos.GrelhaProdutos.DataSource)
        oProdutos.Close()
    End Sub

    <Fact>
    Public Sub SeleccaoComMenosDeTresCaracteresNaoPergunta()
        Dim oProdutos As frmProdutos = AbreProdutos()
        Dim oJanelas As New Janelas(Sub() Le(oProdutos, "BA", Keys.F1))
        ' Fewer than three characters are refused before any list opens.
        Assert.Equal({"Deve inserir um critério de pesquisa com pelo menos três caracteres!"}, oJanelas.Mensagens)
        oProdutos.Close()
    End Sub

    <Fact>
    Public Sub CodigoDesconhecidoMostraAMensagemDoServico()
        Dim oProdutos As frmProdutos = AbreProdutos()
        ' One digit is a code, not a shortcut: it goes to the service.
        Dim oJanelas As New Janelas(Sub() Le(oProdutos, "7"))
        ' The unknown code is cancelled with the message the service returns.
        Assert.Equal({PreparaCancelado("O produto 7 não existe!")}, oJanelas.Mensagens)
        ' A tap on the empty grid and back on the reading: the focus leaves a bound grid.
        oProdutos.GrelhaProdutos.Focus()
        oProdutos.txtLeitura.Focus()
        ' After the failed lookup, the grid is bound to an empty table.
        Assert.Equal(0, CType(oProdutos.GrelhaProdutos.DataSource, DataTable).Rows.Count)
        oProdutos.Close()
    End Sub

    <Fact>
    Public Sub AtalhosLimpamESaem()
        Dim oProdutos As frmProdutos = AbreProdutos()
        Le(oProdutos, "10001")
        ' A reading that is neither a code nor a shortcut clears the reading but keeps the stock
        ' shown.
        Le(oProdutos, "x")
        Assert.Equal("", oProdutos.txtLeitura.Text)
        Assert.NotNull(oProdutos.GrelhaProdutos.DataSource)
        ' The clear shortcut empties both the grid and the message line.
        Le(oProdutos, PRO_ATALHO_LIMPAR)
        Assert.Equal(0, CType(oProdutos.GrelhaProdutos.DataSource, DataTable).Rows.Count)
        Assert.Equal("", oProdutos.lblMensagem.Text)
        ' The exit shortcut closes and disposes the screen.
        Le(oProdutos, PRO_ATALHO_SAIR)
        Assert.True(oProdutos.IsDisposed)
    End Sub

End Class
