''' <summary>The stock transfer, through frmTransferencia and mdTransferencia as the menu opens them.</summary>
<Collection("Servico")>
Public Class TransferenciaTestes

    ''' <summary>
    ''' Show is called before the form is returned, so each test drives a form whose load has
    ''' already run, as it would be when opened from the menu.
    ''' </summary>
    Private Function AbreTransferencia() As frmTransferencia
        AbreTransferencia = New frmTransferencia
        AbreTransferencia.Show()
    End Function

    Private Function Linhas(ByVal oGrelha As DataGrid) As List(Of DataRow)
        ' The grid must be bound directly to a DataTable, or the cast fails. The rows are copied
        ' into a list so the asserts can use Single, Count and First on them.
        Return CType(oGrelha.DataSource, DataTable).Rows.Cast(Of DataRow).ToList()
    End Function

    <Fact>
    Public Sub OrigemDestinoProdutoLoteVolumesCaixaEQuantidadeRegistamUmaLinhaQueSePodeAnular()
        Dim oTransf As frmTransferencia = AbreTransferencia()
        ' The readings go through origin warehouse, origin location, destination warehouse,
        ' product and lot in that order. A3 takes no location, so the product follows it directly.
        LeVarias(oTransf, "A1", "L01", "A3", "10001", "L2601")
        ' Product 10001 has two boxes: after the volumes, the box list opens by itself.
        Dim oJanelas As New Janelas(Sub() Le(oTransf, "1"), Escolhe("CX12"))
        Assert.Equal("CX12", oTransf.txtLeitura.Text)
        Le(oTransf, "CX12")
        ' Reading the box moves the step to quantity and suggests the box's contents, which is 12
        ' for CX12.
        Assert.Equal(TRA_ACCAO_QTD, oTransf.intAccao)
        Assert.Equal("12", oTransf.txtLeitura.Text)
        Le(oTransf, "12")

        Assert.Equal("Registo introduzido com sucesso!", oTransf.lblMensagem.Text)
        ' The transfer number is only filled in once the first line is registered.
        Assert.Matches("^\d+$", oTransf.txtTransferencia.Text)
        Dim oLinha As DataRow = Linhas(oTransf.GrelhaProdutos).Single()
        ' LocalDest stays empty because destination A3 has no location.
        Assert.Equal({"A1", "L01", "A3", "", "10001", "L2601", "1", "CX12", "12"}, {"ArmOrigem", "Local", "ArmDest", "LocalDest", "CodProdOrigem", "LoteOrigem", "Volumes", "CaixasM", "QtdOrigem"}.Select(Function(c) oLinha(c).ToString()))
        Assert.Equal("12", Linhas(oTransf.grelhaResumo).Single()("QtdOrigem"))
        ' After a line is registered, the form goes back to the product step and keeps the same
        ' warehouses for the next product.
        Assert.Equal(TRA_ACCAO_PRODUTO, oTransf.intAccao)

        oJanelas = New Janelas(Sub() ClicaLinha(oTransf.GrelhaProdutos, 0))
        ' The grid is empty afterwards, so the line is removed after this question is asked.
        Assert.Equal({"Deseja anular a linha de transferência do produto 10001 com quantidade 12?"}, oJanelas.Mensagens)
        Assert.Empty(Linhas(oTransf.GrelhaProdutos))
        oTransf.Close()
    End Sub

    <Fact>
    Public Sub EtiquetaGS1NoProdutoRegistaEComEtiquetaImprime()
        Dim oTransf As frmTransferencia = AbreTransferencia()
        Le(oTransf, TRA_ATALHO_COMETIQUETA)
        Assert.Equal("Com etiqueta", oTransf.lblModo.Text)
        LeVarias(oTransf, "A1", "L01", "A3")
        ' Printed labels go to a text file named after the label printer. Its length is taken
        ' beforehand so that only the text added by this test is checked.
        Dim strFicheiro As String = Path.Combine(Servico.Pasta, "impressoes", gstrImpressoraEtiquetas & ".txt")
        Dim iAntes As Integer = If(File.Exists(strFicheiro), File.ReadAllText(strFicheiro).Length, 0)

        ' A single GS1 reading gives product, lot and a count of 24, so the line is registered
        ' with no further steps.
        Le(oTransf, "0105601234000017" & "10L2601" & ChrW(29) & "3024")

        Dim oLinha As DataRow = Linhas(oTransf.GrelhaProdutos).Single()
        Assert.Equal({"10001", "L2601", "24"}, {"CodProdOrigem", "LoteOrigem", "QtdOrigem"}.Select(Function(c) oLinha(c).ToString()))
        Assert.Equal("Registo introduzido com sucesso! Etiqueta impressa com sucesso!", oTransf.lblMensagem.Text)
        Dim strImpresso As String = File.ReadAllText(strFicheiro).Substring(iAntes)
        Assert.Contains("Etiqueta " & oTransf.txtTransferencia.Text & vbLf & "10001 Pescada Filetes Congelado" & vbLf & "Lote L2601 Validade 10-01-2031" & vbLf & "Qtd 24 UN", strImpresso)

        ' Without label, nothing more is printed.
        Le(oTransf, TRA_ATALHO_SEMETIQUETA)
        ' The same label with count 2 adds a second line. The file length stays the same, so
        ' nothing was printed.
        Le(oTransf, "0105601234000017" & "10L2601" & ChrW(29) & "3002")
        Assert.Equal(2, Linhas(oTransf.GrelhaProdutos).Count)
        Assert.Equal(iAntes + strImpresso.Length, File.ReadAllText(strFicheiro).Length)
        oTransf.Close()
    End Sub

    <Fact>
    Public Sub EtiquetasSaoDesmontadas()
        ' These are filled by InterpretaEtiqueta through its output arguments.
        Dim strProduto As String = "", strLote As String = "", strQtd As String = "", strVolumes As String = ""
        Dim dtmProducao, dtmValidade As Date
        Dim oResultado As wsLogisticaDortano.sttResultadoOperacao

        ' GS1-128: GTIN, production and validity dates (day 00 is the month's end), net weight with two decimals, lot, units.
        oResultado = InterpretaEtiqueta("0105601234000024" & "11261005" & "17300400" & "3102025050" & "10B2610" & ChrW(29) & "3702", strProduto, strLote, dtmProducao, dtmValidade, strQtd, strVolumes)
        ' The date 261005 gives 5 October 2026. The date 300400 has day 00, which gives 30 April
        ' 2030. AI 3102 places two decimals in 025050, giving 250.5. The 02 after 37 gives 2
        ' volumes.
        Assert.Equal(wsLogisticaDortano.ResultadoOperacao.Sucesso, oResultado.Resultado)
        Assert.Equal({"5601234000024", "B2610", "250.5", "2"}, {strProduto, strLote, strQtd, strVolumes})
        Assert.Equal({#10/5/2026#, #4/30/2030#}, {dtmProducao, dtmValidade})

        ' Variable weight (three decimals) and variable quantity (two decimals) EAN-13.
        InterpretaEtiqueta("2810002012345", strProduto, strLote, Nothing, Nothing, strQtd, strVolumes)
        ' The five digits after the prefix are the product. 01234 with three decimals gives 1.234.
        ' The volumes are empty even though the previous call set 2, so each call resets them.
        Assert.Equal({"10002", "1.234", ""}, {strProduto, strQtd, strVolumes})
        InterpretaEtiqueta("2710001012005", strProduto, strLote, Nothing, Nothing, strQtd, strVolumes)
        ' 01200 with two decimals gives 12.
        Assert.Equal({"10001", "12"}, {strProduto, strQtd})

        ' A plain EAN-13 is the product's bar code.
        InterpretaEtiqueta("5601234000031", strProduto, strLote, Nothing, Nothing, strQtd, strVolumes)
        ' No quantity is taken from a plain bar code, so the quantity comes back empty.
        Assert.Equal({"5601234000031", ""}, {strProduto, strQtd})

        ' An identifier it doesn't know cancels the reading.
        oResultado = InterpretaEtiqueta("0105601234000017" & "99ABC", strProduto, strLote, Nothing, Nothing, strQtd, strVolumes)
        ' Identifier 99 is not known, so the whole reading is cancelled instead of keeping the
        ' GTIN alone.
        Assert.Equal(wsLogisticaDortano.ResultadoOperacao.Cancelado, oResultado.Resultado)
    End Sub

    <Fact>
    Public Sub ApresentacoesLimitamVolumesEQuantidade()
        Dim oTransf As frmTransferencia = AbreTransferencia()
        ' 10002 is GRA (TRA_ApresentacaoVolumes1): 0 or 1 volume a line.
        LeVarias(oTransf, "A2", "C01", "A1", "L02", "10002", "B2610")
        Dim oJanelas As New Janelas(Sub() Le(oTransf, "2"))
        ' The reading is refused and the step stays at volumes, so the next reading is taken again
        ' as volumes.
        Assert.Equal({"Só pode transferir 1 caixa de cada vez!"}, oJanelas.Mensagens)
        Assert.Equal(TRA_ACCAO_VOLUMES, oTransf.intAccao)
        Le(oTransf, "1")
        ' The quantity is suggested and labelled as a weight for this presentation.
        Assert.Equal("10", oTransf.txtQtd.Text)
        Assert.Equal("Peso", oTransf.lblLeitura.Text)
        Le(oTransf, "10")
        Assert.Single(Linhas(oTransf.GrelhaProdutos))

        ' 10001 is EMB (TRA_ApresentacaoVolumes0): a box's worth or more needs volumes...
        LeVarias(oTransf, TRA_ATALHO_LIMPAR, "A1", "L01", "A1", "L02", "10001", "L2601")
        oJanelas = New Janelas(Sub() Le(oTransf, "0"))
        ' With 0 volumes no box list opens and the reading is left empty, so the box must be read
        ' by hand.
        Assert.Equal("", oTransf.txtLeitura.Text)
        Le(oTransf, "CX12")
        oJanelas = New Janelas(Sub() Le(oTransf, "12"))
        Assert.Equal({"Falta preencher os volumes, volte atrás (F5)"}, oJanelas.Mensagens)
        ' Less than a box's worth (11) passes without volumes.
        Le(oTransf, "11")
        Assert.Single(Linhas(oTransf.GrelhaProdutos))

        ' ...and (TRA_ApresentacaoCxM2) one volume carries less than two boxes' worth.
        LeVarias(oTransf, "10001", "L2601")
        oJanelas = New Janelas(Sub() Le(oTransf, "1"), Escolhe("CX12"))
        Le(oTransf, "CX12")
        ' One volume with 24, which is two boxes of 12, is refused. The grid still holds only the
        ' earlier line.
        oJanelas = New Janelas(Sub() Le(oTransf, "24"))
        Assert.Equal({"Só pode transferir 1 caixa de cada vez!"}, oJanelas.Mensagens)
        Assert.Single(Linhas(oTransf.GrelhaProdutos))
        oTransf.Close()
    End Sub

    <Fact>
    Public Sub MesmoProdutoVoltaAQuantidade()
        Dim oTransf As frmTransferencia = AbreTransferencia()
        ' In same-product mode the form returns to the quantity step after each line, keeping the
        ' product.
        Le(oTransf, TRA_ATALHO_MESMOPRODUTO)
        Assert.True(oTransf.lblMesmoProduto.Visible)
        ' 20001 has neither lot nor box: the product goes straight to the quantity.
        LeVarias(oTransf, "A3", "A1", "L01", "20001", "2")
        Assert.Equal(TRA_ACCAO_QTD, oTransf.intAccao)
        Assert.Equal("20001", oTransf.txtProduto.Text)
        Le(oTransf, "3")
        ' Each quantity read after that registers a new line for 20001.
        Assert.Equal({"2", "3"}, Linhas(oTransf.GrelhaProdutos).Select(Function(o) o("QtdOrigem").ToString()))
        oTransf.Close()
    End Sub

    <Fact>
    Public Sub ListasVoltarAtrasEErrosDoServico()
        Dim oTransf As frmTransferencia = AbreTransferencia()
        Dim oJanelas As New Janelas(Sub() Le(oTransf, "ZZ9"))
        ' The error from the service comes back as a cancelled result and is shown as its message.
        Assert.Equal({PreparaCancelado("O armazém ZZ9 não existe!")}, oJanelas.Mensagens)

        ' F1 lists the warehouses; the pick is validated as a reading.
        Dim lstListas As New List(Of DataTable)
        ' Pressing F1 with an empty reading opens the list. The pick is then checked like a typed
        ' reading and moves on to the origin location.
        oJanelas = New Janelas(Sub() Le(oTransf, "", Keys.F1), Escolhe("A1", lstListas))
        Assert.Equal({"A1", "A2", "A3"}, lstListas.Last().Rows.Cast(Of DataRow).Select(Function(o) o(0).ToString()))
        Assert.Equal(TRA_ACCAO_LOCALORIGEM, oTransf.intAccao)
        oJanelas = New Janelas(Sub() Le(oTransf, "", Keys.F1), Escolhe("L01", lstListas))
        ' A1 with L01 as destination repeats the origin, so it is refused.
        oJanelas = New Janelas(Sub() LeVarias(oTransf, "A1", "L01"))
        Assert.Equal({"O armazém/local de origem não pode ser igual ao armazém/local de destino!"}, oJanelas.Mensagens)
        ' F5 returns to the destination warehouse so that A3 can be read instead.
        Prime(oTransf, Keys.F5)
        LeVarias(oTransf, "A3", "10001")
        Assert.Equal(TRA_ACCAO_LOTE, oTransf.intAccao)

        ' Lots: F1 leaves out the expired ones, F2 shows them.
        oJanelas = New Janelas(Sub() Prime(oTransf, Keys.F1), Escolhe("L2601", lstListas))
        Assert.DoesNotContain("L2401", lstListas.Last().Rows.Cast(Of DataRow).Select(Function(o) o(0).ToString()))
        Assert.Equal(TRA_ACCAO_VOLUMES, oTransf.intAccao)
        Prime(oTransf, Keys.F5)
        ' F2 lists the expired lot L2401, and picking it still fills the lot.
        oJanelas = New Janelas(Sub() Le(oTransf, "", Keys.F2), Escolhe("L2401", lstListas))
        Assert.Contains("L2401", lstListas.Last().Rows.Cast(Of DataRow).Select(Function(o) o(0).ToString()))
        Assert.Equal("L2401", oTransf.txtLote.Text)

        ' F5 walks back: lot, product, destination (A3 has no location), origin location, origin, transfer.
        Dim lstPassos As New List(Of Integer)
        ' Each F5 steps back once, starting from volumes, which L2401 led to.
        For i As Integer = 1 To 6
            Prime(oTransf, Keys.F5)
            lstPassos.Add(oTransf.intAccao)
        Next
        Assert.Equal({TRA_ACCAO_LOTE, TRA_ACCAO_PRODUTO, TRA_ACCAO_ARMDESTINO, TRA_ACCAO_LOCALORIGEM, TRA_ACCAO_ARMORIGEM, TRA_ACCAO_TRANSFERENCIA}, lstPassos)

        ' F1 on the transfer step lists the series' transfers; picking one loads it.
        oJanelas = New Janelas(Sub() Le(oTransf, "", Keys.F1), Escolhe("1", lstListas))
        Assert.Equal("1", oTransf.txtTransferencia.Text)
        Assert.Equal("A1", Linhas(oTransf.GrelhaProdutos).First()("ArmOrigem"))
        Assert.Equal(TRA_ACCAO_ARMORIGEM, oTransf.intAccao)

        Le(oTransf, TRA_ATALHO_SAIR)
        ' The exit shortcut closes and disposes the form.
        Assert.True(oTransf.IsDisposed)
    End Sub

End Class
