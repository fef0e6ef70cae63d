''' <summary>Breaking down pallets, through frmPalete and mdPalete as the menu opens them.</summary>
<Collection("Servico")>
Public Class PaleteTestes

    Private Function AbrePalete(Optional ByVal lstMensagens As List(Of String) = Nothing) As frmPalete
        Dim oPalete As New frmPalete
        ' Opening raises a message box, so Show runs inside a Janelas whose handler keeps the
        ' pallet screen open. The messages go to the caller's list when one is given.
        Dim oJanelas As New Janelas(Sub() oPalete.Show(), Function(oJanela) oJanela Is oPalete)
        If lstMensagens IsNot Nothing Then lstMensagens.AddRange(oJanelas.Mensagens)
        Return oPalete
    End Function

    Private Function Linhas(ByVal oGrelha As DataGrid) As List(Of DataRow)
        Return CType(oGrelha.DataSource, DataTable).Rows.Cast(Of DataRow).ToList()
    End Function

    <Fact>
    Public Sub DataDocumentoVazioProdutoLoteVolumesEQuantidadeRegistamLinhasNumNovoDocumento()
        Dim lstMensagens As New List(Of String)
        Dim oPalete As frmPalete = AbrePalete(lstMensagens)
        ' The opening message lists the open documents. Document 1, dated 14-12-2026, is among
        ' them.
        Assert.Contains("1 (14-12-2026)", lstMensagens.Single())
        ' The screen starts on the date step, and Novo Doc. shows that no document is read yet.
        Assert.Equal({"Data", "Novo Doc."}, {oPalete.lblLeitura.Text, oPalete.lblEstado.Text})

        ' An empty document reading after the date creates a new document. Its number shows in
        ' txtPalete, in state Aberto, with the date just read.
        LeVarias(oPalete, "15-12-2026", "")
        Dim strDocumento As String = oPalete.txtPalete.Text
        Assert.Matches("^\d+$", strDocumento)
        Assert.Equal({"Aberto", "15-12-2026"}, {oPalete.lblEstado.Text, oPalete.txtData.Text})
        LeVarias(oPalete, "10002", "B2610")
        ' Reading the lot fills its production and expiry dates.
        Assert.Equal({"05-10-2026", "05-04-2030"}, {oPalete.txtDataProducao.Text, oPalete.txtDataValidade.Text})
        Le(oPalete, "2")
        ' After 2 volumes the screen asks for the weight and proposes 20.
        Assert.Equal({"Peso", "20"}, {oPalete.lblLeitura.Text, oPalete.txtLeitura.Text})
        ' Product 20001 takes one quantity reading after its code. Its line has an empty lot, 0
        ' volumes and no box, which gives the double spaces in the joined text.
        LeVarias(oPalete, "20", "20001", "7")

        ' Every line goes into the same document, so the number does not change.
        Assert.Equal(strDocumento, oPalete.txtPalete.Text)
        Assert.Equal({"10002 B2610 2 CX10 20", "20001  0  7"}, Linhas(oPalete.GrelhaProdutos).Select(Function(o) String.Join(" ", o("Produto"), o("Lote"), o("Volumes"), o("CaixaM"), o("Qtd"))))
        Assert.Equal({"10002 20", "20001 7"}, Linhas(oPalete.GrelhaResumo).Select(Function(o) o("Produto") & " " & o("Qtd")))
        Assert.Equal(PAL_ACCAO_PRODUTO, oPalete.intAccao)

        ' Row 1 is the second line, 20001. Janelas answers Yes, so the line is cancelled and it
        ' also leaves the summary.
        Dim oJanelas As New Janelas(Sub() ClicaLinha(oPalete.GrelhaProdutos, 1))
        Assert.Equal({"Deseja anular a linha do produto 20001 com quantidade 7?"}, oJanelas.Mensagens)
        Assert.Single(Linhas(oPalete.GrelhaProdutos))
        Assert.Single(Linhas(oPalete.GrelhaResumo))

        Le(oPalete, PAL_ATALHO_FIM)
        Assert.Equal("Finalizado", oPalete.lblEstado.Text)
        ' The finished document can still be read. Registering on it is refused, and reopening
        ' sets it back to Aberto.
        LeVarias(oPalete, strDocumento, "20001")
        oJanelas = New Janelas(Sub() Le(oPalete, "1"))
        Assert.Equal({PreparaCancelado("O documento " & strDocumento & " está finalizado!")}, oJanelas.Mensagens)
        Le(oPalete, PAL_ATALHO_REABRIR)
        Assert.Equal("Aberto", oPalete.lblEstado.Text)
        oPalete.Close()
    End Sub

    <Fact>
    Public Sub EtiquetaListasVoltarAtrasEErros()
        Dim oPalete As frmPalete = AbrePalete()
        ' The date has a day the calendar lacks, so it is refused with an example.
        Dim oJanelas As New Janelas(Sub() Le(oPalete, "32-12-2026"))
        Assert.Equal({"Data incorrecta! Exemplo: 31-12-2026"}, oJanelas.Mensagens)
        ' A good reading clears the error line.
        Le(oPalete, "16-12-2026")
        Assert.Equal("", oPalete.lblMensagem.Text)

        ' F1 lists the open documents; the pick is read.
        Dim lstListas As New List(Of DataTable)
        ' The document is read from the list pick, and the screen moves straight to the product
        ' step.
        oJanelas = New Janelas(Sub() Le(oPalete, "", Keys.F1), Escolhe("1", lstListas))
        Assert.Equal("1", oPalete.txtPalete.Text)
        Assert.Equal(PAL_ACCAO_PRODUTO, oPalete.intAccao)

        oJanelas = New Janelas(Sub() Le(oPalete, "99999"))
        Assert.Equal({PreparaCancelado("O produto 99999 não existe!")}, oJanelas.Mensagens)

        ' A GS1 label gives product, lot and quantity: the line is registered at once.
        Dim iAntes As Integer = Linhas(oPalete.GrelhaProdutos).Count
        ' ChrW(29), the GS1 group separator, ends the variable-length lot so that the quantity
        ' after it is read on its own.
        Le(oPalete, "0105601234000017" & "10L2601" & ChrW(29) & "3005")
        Dim oLinha As DataRow = Linhas(oPalete.GrelhaProdutos).Last()
        Assert.Equal(iAntes + 1, Linhas(oPalete.GrelhaProdutos).Count)
        Assert.Equal({"10001", "L2601", "5"}, {oLinha("Produto").ToString(), oLinha("Lote").ToString(), oLinha("Qtd").ToString()})

        ' Lots: F1 leaves out the expired ones, F2 shows them.
        Le(oPalete, "10001")
        ' On the lot step, F2 offers expired lots too, and the pick fills the lot field.
        oJanelas = New Janelas(Sub() Prime(oPalete, Keys.F2), Escolhe("L2401", lstListas))
        Assert.Equal("L2401", oPalete.txtLote.Text)
        ' F5 goes back to the lot step so the F1 list can be compared.
        Prime(oPalete, Keys.F5)
        oJanelas = New Janelas(Sub() Le(oPalete, "", Keys.F1), Escolhe("L2611", lstListas))
        Assert.Empty(oJanelas.Mensagens)
        Assert.DoesNotContain("L2401", lstListas.Last().Rows.Cast(Of DataRow).Select(Function(o) o(0).ToString()))
        ' Product 10001 comes in two boxes: the box is asked after the volumes.
        oJanelas = New Janelas(Sub() Le(oPalete, "3X"))
        Assert.Equal({"Nº de volumes incorrecto! Exemplo: 3"}, oJanelas.Mensagens)
        Le(oPalete, "3")
        Assert.Equal(PAL_ACCAO_CAIXAM, oPalete.intAccao)
        Assert.Equal("", oPalete.lblMensagem.Text)
        ' F1 lists the product's boxes in the service's order. Picking CX06 with 3 volumes sets
        ' the quantity to 18, 3 × 6.
        oJanelas = New Janelas(Sub() Prime(oPalete, Keys.F1), Escolhe("CX06", lstListas))
        Assert.Equal({"CX12", "CX06"}, lstListas.Last().Rows.Cast(Of DataRow).Select(Function(o) o(0).ToString()))
        Assert.Equal("18", oPalete.txtQtd.Text)

        ' F5 walks back: volumes, lot, product, document, date.
        Dim lstPassos As New List(Of Integer)
        ' The walk starts from the box step, so the first F5 lands on volumes and the last on
        ' date.
        For i As Integer = 1 To 5
            Prime(oPalete, Keys.F5)
            lstPassos.Add(oPalete.intAccao)
        Next
        Assert.Equal({PAL_ACCAO_VOLUMES, PAL_ACCAO_LOTE, PAL_ACCAO_PRODUTO, PAL_ACCAO_PALETE, PAL_ACCAO_DATA}, lstPassos)

        ' The exit shortcut closes and disposes the screen.
        Le(oPalete, PAL_ATALHO_SAIR)
        Assert.True(oPalete.IsDisposed)
    End Sub

End Class
