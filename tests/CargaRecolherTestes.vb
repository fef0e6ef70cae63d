''' <summary>Picking a load, through frmCargaRecolher and mdCargaRecolher as the menu opens them.</summary>
<Collection("Servico")>
Public Class CargaRecolherTestes

    ''' <summary>A new load of distributor D01 with one order, made on the create-load screen.</summary>
    Private Function CriaCarga(ByVal strEncomenda As String) As String
        ' Makes a load through the create screen with fixed distributor, vehicle, date and hour,
        ' and returns the new number read from txtCarga. The screen is closed before the pick
        ' screen opens.
        Dim oCarga As New frmCargaCriar
        oCarga.Show()
        LeVarias(oCarga, "D01", "AA-00-AA", "23-12-2026", "10:00", strEncomenda, CAR_CRI_ATALHO_CRIAR)
        CriaCarga = oCarga.txtCarga.Text
        oCarga.Close()
    End Function

    Private Function AbreRecolha(Optional ByVal lstMensagens As List(Of String) = Nothing) As frmCargaRecolher
        Dim oRecolha As New frmCargaRecolher
        ' Opening raises a message box, so Show runs inside a Janelas. The handler claims the pick
        ' screen itself; otherwise the default handling would close it as soon as it appeared.
        Dim oJanelas As New Janelas(Sub() oRecolha.Show(), Function(oJanela) oJanela Is oRecolha)
        ' The opening messages are copied only when the caller passes a list to receive them.
        If lstMensagens IsNot Nothing Then lstMensagens.AddRange(oJanelas.Mensagens)
        Return oRecolha
    End Function

    Private Function Linhas(ByVal oGrelha As DataGrid) As List(Of DataRow)
        Return CType(oGrelha.DataSource, DataTable).Rows.Cast(Of DataRow).ToList()
    End Function

    <Fact>
    Public Sub CargaEncomendaArmazemProdutoLoteEQuantidadeRegistamUmaRecolha()
        Dim strCarga As String = CriaCarga("1006")
        Dim lstMensagens As New List(Of String)
        Dim oRecolha As frmCargaRecolher = AbreRecolha(lstMensagens)
        ' Exactly one message box appears on opening. It lists the open loads, the new one shown
        ' as number, distributor and date.
        Assert.Contains(strCarga & " (D01 23-12-2026)", lstMensagens.Single())
        Assert.Equal(CAR_REC_ACCAO_CARGA, oRecolha.intAccao)

        ' Reading the load fills the header along with the default warehouse and location used by
        ' later steps.
        Le(oRecolha, strCarga)
        Assert.Equal({"D01", "AA-00-AA", "Aberta", "A1", "L01"}, {oRecolha.txtDistribuidor.Text, oRecolha.txtViatura.Text, oRecolha.lblEstado.Text, oRecolha.txtArmazem.Text, oRecolha.txtLocal.Text})
        ' Order, an empty requisition, then the load's default warehouse and location as they stand.
        LeVarias(oRecolha, "1006", "")
        ' After the empty requisition, the warehouse step is pre-filled with the load's default
        ' A1, so the next Enter accepts it as it stands.
        Assert.Equal("A1", oRecolha.txtLeitura.Text)
        LeVarias(oRecolha, "A1", "L01", "10001", "L2601")
        ' With one volume the box list opens, and the box is then read on its step.
        Dim oJanelas As New Janelas(Sub() Le(oRecolha, "1"), Escolhe("CX12"))
        Le(oRecolha, "CX12")
        ' The proposed quantity follows the volumes and the box: one volume of CX12 proposes 12.
        Assert.Equal("12", oRecolha.txtLeitura.Text)
        Le(oRecolha, "12")

        Assert.Equal("Registo introduzido com sucesso!", oRecolha.lblMensagem.Text)
        ' After the pick is registered, the screen returns to the product step for the next one.
        Assert.Equal(CAR_REC_ACCAO_PRODUTO, oRecolha.intAccao)
        Dim oLinha As DataRow = Linhas(oRecolha.GrelhaProdutos).Single()
        ' The stored line keeps every reading of the pick, including the warehouse and location
        ' defaults.
        Assert.Equal({"1006", "10001", "L2601", "1", "CX12", "12", "A1", "L01"}, {"Encomenda", "Produto", "Lote", "Volumes", "CaixaM", "Qtd", "Armazem", "Local"}.Select(Function(c) oLinha(c).ToString()))
        ' The summary sets what each product was ordered against what was picked. Order 1006 also
        ' holds 20001, with 4 ordered and none picked.
        Assert.Equal({"10001 12 12", "20001 4 0"}, Linhas(oRecolha.GrelhaResumo).Select(Function(o) o("Produto") & " " & o("QtdEncomendada") & " " & o("QtdRecolhida")))
        Assert.Equal({"10001 12", "20001 0"}, Linhas(oRecolha.GrelhaEncomendas).Select(Function(o) o("Produto") & " " & o("QtdRecolhida")))
        oRecolha.Close()
    End Sub

    <Fact>
    Public Sub LinhaRemovidaCargaFinalizadaReabertaEFaturaDeTeste()
        Dim strCarga As String = CriaCarga("1007")
        Dim oRecolha As frmCargaRecolher = AbreRecolha()
        ' A GS1 label gives product, lot and quantity: the pick is registered at once.
        LeVarias(oRecolha, strCarga, "1007", "R-7", "A1", "L01", "0105601234000017" & "10L2601" & ChrW(29) & "3006")
        ' The requisition read before the label is kept on the line the label registered.
        Assert.Equal("R-7", Linhas(oRecolha.GrelhaProdutos).Single()("Requisicao"))
        LeVarias(oRecolha, "10001", "L2601")
        Dim oJanelas As New Janelas(Sub() Le(oRecolha, "1"), Escolhe("CX06"))
        Le(oRecolha, "CX06")
        ' 6 ordered and 6 picked: 6 more exceeds the 10% allowed.
        oJanelas = New Janelas(Sub() Le(oRecolha, "6"))
        ' The limit is 6 × 1.1 = 6.6 units. The 6 already picked plus 6 more make 12, so the pick
        ' is cancelled.
        Assert.Equal({PreparaCancelado("A quantidade recolhida do produto 10001 excede a encomendada (6) em mais de 10%!")}, oJanelas.Mensagens)

        ' The Refrescar buttons reload the grids; choosing a line removes it.
        oRecolha.btnRefrescarCarga.PerformClick()
        ' Janelas answers Yes to the question, so the clicked line is removed from the load.
        oJanelas = New Janelas(Sub() ClicaLinha(oRecolha.GrelhaProdutos, 0))
        Assert.Equal({"Deseja remover da carga a linha do produto 10001 com quantidade 6?"}, oJanelas.Mensagens)
        Assert.Empty(Linhas(oRecolha.GrelhaProdutos))

        ' Finishing shows the orders picked short; a finished load takes no picks; reopening opens it.
        oJanelas = New Janelas(Sub() Le(oRecolha, CAR_REC_ATALHO_FINALIZAR))
        ' The check for differences and the question arrive as one message box. With the line
        ' gone, order 1007 shows 10001 with 6 ordered and 0 picked. The answer Yes finishes the
        ' load.
        Assert.Equal({"Encomendas com quantidade recolhida diferente:" & vbCrLf & "1007 10001 6 0" & vbCrLf & "Deseja finalizar a carga?"}, oJanelas.Mensagens)
        Assert.Equal("Finalizada", oRecolha.lblEstado.Text)
        ' A finished load can still be read through every step. Only registering the pick is
        ' refused.
        LeVarias(oRecolha, strCarga, "1007", "", "A1", "L01", "10001", "L2601")
        oJanelas = New Janelas(Sub() LeVarias(oRecolha, "1", "CX06", "6"), Escolhe("CX06"))
        Assert.Equal({PreparaCancelado("A carga " & strCarga & " está finalizada!")}, oJanelas.Mensagens)
        Le(oRecolha, CAR_REC_ATALHO_REABRIR)
        Assert.Equal("Aberta", oRecolha.lblEstado.Text)

        Dim strFicheiro As String = Path.Combine(Servico.Pasta, "impressoes", "FaturaTeste.txt")
        ' Test invoices are appended to FaturaTeste.txt. As with the summary, only the text
        ' written after iAntes is compared.
        Dim iAntes As Integer = If(File.Exists(strFicheiro), File.ReadAllText(strFicheiro).Length, 0)
        oRecolha.btnImpressaoFaturaTeste.PerformClick()
        ' The invoice is titled with the load number, and again with the CG- prefix.
        Assert.StartsWith("Fatura de teste da carga " & strCarga & " (CG-" & strCarga & ")", File.ReadAllText(strFicheiro).Substring(iAntes))
        oRecolha.Close()
    End Sub

    <Fact>
    Public Sub ListasVoltarAtrasEErros()
        Dim oRecolha As frmCargaRecolher = AbreRecolha()
        Dim oJanelas As New Janelas(Sub() Le(oRecolha, "999"))
        ' The refusal names the load series the configuration gives.
        Assert.Equal({PreparaCancelado("A carga 999 não existe na série " & gstr_CAR_SerieCarga & "!")}, oJanelas.Mensagens)

        ' F1 lists the open loads, then the load's orders.
        Dim lstListas As New List(Of DataTable)
        ' Picking load 1 from the list reads it, and the screen moves on to the order step.
        oJanelas = New Janelas(Sub() Le(oRecolha, "", Keys.F1), Escolhe("1", lstListas))
        Assert.Contains("1", lstListas.Last().Rows.Cast(Of DataRow).Select(Function(o) o(0).ToString()))
        Assert.Equal(CAR_REC_ACCAO_ENCOMENDA, oRecolha.intAccao)
        oJanelas = New Janelas(Sub() Le(oRecolha, "2001"))
        Assert.Equal({PreparaCancelado("A encomenda 2001 não está na carga 1!")}, oJanelas.Mensagens)
        oJanelas = New Janelas(Sub() Le(oRecolha, "", Keys.F1), Escolhe("1005", lstListas))
        ' On the order step, F1 lists only the orders of the load that was read.
        Assert.Equal({"1005"}, lstListas.Last().Rows.Cast(Of DataRow).Select(Function(o) o(0).ToString()))
        ' These readings are an empty requisition, the warehouse and the location.
        LeVarias(oRecolha, "", "A1", "L01")
        oJanelas = New Janelas(Sub() Le(oRecolha, "20001"))
        Assert.Equal({PreparaCancelado("O produto 20001 não faz parte da encomenda 1005!")}, oJanelas.Mensagens)

        ' Lots: F1 leaves out the expired ones and the stock column, F2 shows both.
        Le(oRecolha, "10001")
        ' On the lot step, F1 needs no reading. Picking L2601 moves the screen on to the volumes
        ' step.
        oJanelas = New Janelas(Sub() Prime(oRecolha, Keys.F1), Escolhe("L2601", lstListas))
        Assert.False(lstListas.Last().Columns.Contains("Qtd"))
        Assert.DoesNotContain("L2401", lstListas.Last().Rows.Cast(Of DataRow).Select(Function(o) o(0).ToString()))
        ' Wrong volumes are refused; good ones move on to the box and clear the error line.
        oJanelas = New Janelas(Sub() Le(oRecolha, "1X"))
        ' Volumes must be a whole number, so 1X is refused with an example.
        Assert.Equal({"Nº de volumes incorrecto! Exemplo: 3"}, oJanelas.Mensagens)
        Le(oRecolha, "1")
        ' Both values are turned into strings because the array mixes an Integer with a label's
        ' text.
        Assert.Equal({CAR_REC_ACCAO_CAIXAM.ToString(), ""}, {oRecolha.intAccao.ToString(), oRecolha.lblMensagem.Text})
        ' Two F5 presses walk back from the box step, through volumes, to the lot step where F2 is
        ' tried.
        Prime(oRecolha, Keys.F5)
        Prime(oRecolha, Keys.F5)
        oJanelas = New Janelas(Sub() Le(oRecolha, "", Keys.F2), Escolhe("L2401", lstListas))
        Assert.True(lstListas.Last().Columns.Contains("Qtd"))
        ' The list offers the expired lot, but picking it is refused, which leaves the screen on
        ' the lot step.
        Assert.Equal({PreparaCancelado("O lote L2401 está fora de validade!")}, oJanelas.Mensagens)

        ' F5 walks back: product, location, warehouse, requisition, order, load.
        Dim lstPassos As New List(Of Integer)
        ' The walk starts from the lot step, so the first F5 lands on product.
        For i As Integer = 1 To 6
            Prime(oRecolha, Keys.F5)
            lstPassos.Add(oRecolha.intAccao)
        Next
        Assert.Equal({CAR_REC_ACCAO_PRODUTO, CAR_REC_ACCAO_LOCAL, CAR_REC_ACCAO_ARMAZEM, CAR_REC_ACCAO_REQUISICAO, CAR_REC_ACCAO_ENCOMENDA, CAR_REC_ACCAO_CARGA}, lstPassos)

        ' The exit shortcut closes and disposes the pick screen.
        Le(oRecolha, CAR_REC_ATALHO_SAIR)
        Assert.True(oRecolha.IsDisposed)
    End Sub

End Class
