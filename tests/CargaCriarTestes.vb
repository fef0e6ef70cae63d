''' <summary>Creating and altering a load, through frmCargaCriar and mdCargaCriar as the menu opens them.</summary>
<Collection("Servico")>
Public Class CargaCriarTestes

    ''' <summary>
    ''' Shows the screen without a Janelas around it, so nothing here answers a window raised while
    ''' it opens. Each test closes it at its end, either with Close or with the exit shortcut.
    ''' </summary>
    Private Function AbreCarga() As frmCargaCriar
        AbreCarga = New frmCargaCriar
        AbreCarga.Show()
    End Function

    ''' <summary>
    ''' Returns one column of the grid's bound table as text, in row order, because Assert.Equal
    ''' compares the sequences in order. The cast fails if the grid is bound to anything other than
    ''' a DataTable.
    ''' </summary>
    Private Function Coluna(ByVal oGrelha As DataGrid, ByVal strColuna As String) As IEnumerable(Of String)
        Return CType(oGrelha.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(o) o(strColuna).ToString())
    End Function

    ''' <summary>Reads a load's number on the load step, as F5 from the distributor reaches it.</summary>
    Private Sub LeCarga(ByVal oCarga As frmCargaCriar, ByVal strCarga As String)
        Le(oCarga, CAR_CRI_ATALHO_LIMPAR)
        Prime(oCarga, Keys.F5)
        Le(oCarga, strCarga)
    End Sub

    <Fact>
    Public Sub DistribuidorViaturaDataHoraEDuasEncomendasCriamACargaQueSeLeAlteraEImprime()
        Dim oCarga As frmCargaCriar = AbreCarga()
        Assert.Equal(CAR_CRI_ACCAO_DISTRIBUIDOR, oCarga.intAccao)
        ' The readings are distributor, vehicle, date, hour and the first order, in the order the
        ' steps ask for them. After each Enter the focus stays on the reading field.
        LeVarias(oCarga, "D01", "AA-00-AA", "20-12-2026", "08:30", "1001")
        Assert.Same(oCarga.txtLeitura, oCarga.ActiveControl)
        Le(oCarga, "1003")
        Assert.Equal({"1001", "1003"}, Coluna(oCarga.GrelhaEncomendas, "Encomenda"))
        ' The lines of both orders are listed one per order line. Product 10001 therefore appears
        ' twice and is not summed.
        Assert.Equal({"10001", "10002", "10001"}, Coluna(oCarga.GrelhaLinhasEncomendas, "Produto"))

        ' Creating assigns the load a new number, all digits, and shows it in txtCarga.
        Le(oCarga, CAR_CRI_ATALHO_CRIAR)
        Dim strCarga As String = oCarga.txtCarga.Text
        Assert.Matches("^\d+$", strCarga)
        Assert.Equal("Carga " & strCarga & " criada com sucesso!", oCarga.lblMensagem.Text)

        ' Reading the new number back reloads the load as stored: header, state, orders and line
        ' quantities. After a load is read, the screen waits on the vehicle step.
        LeCarga(oCarga, strCarga)
        Assert.Equal({"D01", "AA-00-AA", "20-12-2026", "08:30", "Aberta"}, {oCarga.txtDistribuidor.Text, oCarga.txtViatura.Text, oCarga.txtData.Text, oCarga.txtHora.Text, oCarga.lblEstado.Text})
        Assert.Equal({"1001", "1003"}, Coluna(oCarga.GrelhaEncomendas, "Encomenda"))
        Assert.Equal({"24", "10", "12"}, Coluna(oCarga.GrelhaLinhasEncomendas, "Qtd"))
        Assert.Equal(CAR_CRI_ACCAO_VIATURA, oCarga.intAccao)

        ' Because the screen is on the vehicle step, this reading replaces the vehicle. Reading
        ' the load again afterwards proves the change was saved, not only shown.
        Le(oCarga, "BB-11-BB")
        Le(oCarga, CAR_CRI_ATALHO_ALTERAR)
        Assert.Equal("Carga " & strCarga & " alterada com sucesso!", oCarga.lblMensagem.Text)
        LeCarga(oCarga, strCarga)
        Assert.Equal("BB-11-BB", oCarga.txtViatura.Text)

        Dim strFicheiro As String = Path.Combine(Servico.Pasta, "impressoes", gstrImpressoraResumo & ".txt")
        Dim iAntes As Integer = If(File.Exists(strFicheiro), File.ReadAllText(strFicheiro).Length, 0)
        Le(oCarga, CAR_CRI_ATALHO_IMPRIMIRRESUMO)
        Assert.Equal("Resumo impresso com sucesso!", oCarga.lblMensagem.Text)
        ' The lines of the print are separated by vbLf. Only the start is checked: load, header
        ' and the first line of order 1001.
        Assert.StartsWith("Resumo da carga " & strCarga & vbLf & "Distribuidor D01 Viatura BB-11-BB 20-12-2026 08:30" & vbLf & "Encomenda 1001 Mercado do Porto" & vbLf & "  10001 Pescada Filetes Congelado 24", File.ReadAllText(strFicheiro).Substring(iAntes))
        oCarga.Close()
    End Sub

    <Fact>
    Public Sub EncomendasEntramSaemOuSaoRecusadas()
        Dim oCarga As frmCargaCriar = AbreCarga()
        LeVarias(oCarga, "D01", "AA-00-AA", "21-12-2026", "09:00", "1002")
        Assert.Equal({"1002"}, Coluna(oCarga.GrelhaEncomendas, "Encomenda"))

        ' Another distributor's, too old, or in another load: refused by the service.
        For Each strEncomenda As String In {"2001", "1004", "1005"}
            ' Each refused order raises exactly one message box, which Janelas answers. The order
            ' does not enter the grid.
            Dim oRecusa As New Janelas(Sub() Le(oCarga, strEncomenda))
            Assert.Single(oRecusa.Mensagens)
        Next
        ' Order 1004 is read again only to check the exact text of its refusal.
        Dim oJanelas As New Janelas(Sub() Le(oCarga, "1004"))
        Assert.Equal({PreparaCancelado("A encomenda 1004 tem mais de " & gint_CAR_NumDias & " dias!")}, oJanelas.Mensagens)

        ' Read again, an order leaves the load.
        oJanelas = New Janelas(Sub() Le(oCarga, "1002"))
        ' Janelas answers the question with Yes, so order 1002 leaves the load and the grid is
        ' left empty.
        Assert.Equal({"Deseja retirar a encomenda 1002 da carga?"}, oJanelas.Mensagens)
        Assert.Empty(Coluna(oCarga.GrelhaEncomendas, "Encomenda"))

        ' A load needs its orders.
        oJanelas = New Janelas(Sub() Le(oCarga, CAR_CRI_ATALHO_CRIAR))
        ' With no orders, creating is refused and no number is assigned, as the empty txtCarga
        ' shows.
        Assert.Equal({PreparaFaltaDados("A carga não tem encomendas!", "Encomenda")}, oJanelas.Mensagens)
        Assert.Equal("", oCarga.txtCarga.Text)

        ' An order that has picks stays in its load.
        LeCarga(oCarga, "1")
        LeVarias(oCarga, "BB-11-BB", "14-12-2026", "07:30")
        oJanelas = New Janelas(Sub() Le(oCarga, "1005"))
        ' Yes is answered to the removal, but the service cancels it, so order 1005 stays in the
        ' grid.
        Assert.Equal({"Deseja retirar a encomenda 1005 da carga?", PreparaCancelado("A encomenda 1005 já tem produtos recolhidos na carga 1!")}, oJanelas.Mensagens)
        Assert.Equal({"1005"}, Coluna(oCarga.GrelhaEncomendas, "Encomenda"))
        oJanelas = New Janelas(Sub() Le(oCarga, CAR_CRI_ATALHO_CRIAR))
        ' Creating while an existing load is read is refused, and the message points to the alter
        ' shortcut. Load 1 is closed unaltered.
        Assert.Equal({"A carga 1 já existe! Para a alterar use " & CAR_CRI_ATALHO_ALTERAR & "."}, oJanelas.Mensagens)
        oCarga.Close()
    End Sub

    <Fact>
    Public Sub ListasVoltarAtrasEErros()
        Dim oCarga As frmCargaCriar = AbreCarga()
        ' The unknown distributor is refused, and the screen stays on the distributor step for the
        ' list below.
        Dim oJanelas As New Janelas(Sub() Le(oCarga, "D99"))
        Assert.Equal({PreparaCancelado("O distribuidor D99 não existe!")}, oJanelas.Mensagens)

        Dim lstListas As New List(Of DataTable)
        ' An empty reading with F1 opens the selection list. Escolhe records the list, and picking
        ' D01 advances the step as a reading would.
        oJanelas = New Janelas(Sub() Le(oCarga, "", Keys.F1), Escolhe("D01", lstListas))
        Assert.Equal({"D01", "D02"}, lstListas.Last().Rows.Cast(Of DataRow).Select(Function(o) o(0).ToString()))
        Assert.Equal(CAR_CRI_ACCAO_VIATURA, oCarga.intAccao)
        oJanelas = New Janelas(Sub() Le(oCarga, "", Keys.F1), Escolhe("AA-00-AA", lstListas))
        Assert.Equal("AA-00-AA", oCarga.txtViatura.Text)

        ' Date and hour are checked on the handheld, and have no list.
        oJanelas = New Janelas(Sub() Le(oCarga, "31-02-2026"))
        ' The day is checked against the calendar, not only the pattern, so 31-02 is refused.
        Assert.Equal({"Data incorrecta! Exemplo: 31-12-2026"}, oJanelas.Mensagens)
        LeVarias(oCarga, "22-12-2026")
        oJanelas = New Janelas(Sub() Le(oCarga, "25:00"))
        Assert.Equal({"Hora incorrecta! Exemplo: 08:30"}, oJanelas.Mensagens)
        LeVarias(oCarga, "10:15")

        ' The orders listed are the distributor's recent ones that no other load holds.
        oJanelas = New Janelas(Sub() Le(oCarga, "", Keys.F1), Escolhe("1002", lstListas))
        ' The first column of each list row holds the code.
        Dim lstEncomendas As List(Of String) = lstListas.Last().Rows.Cast(Of DataRow).Select(Function(o) o(0).ToString()).ToList()
        Assert.Contains("1002", lstEncomendas)
        Assert.DoesNotContain("1004", lstEncomendas)
        Assert.DoesNotContain("1005", lstEncomendas)
        Assert.DoesNotContain("2001", lstEncomendas)
        ' Picking from the order list adds the order to the grid just as reading it does.
        Assert.Equal({"1002"}, Coluna(oCarga.GrelhaEncomendas, "Encomenda"))

        Dim lstPassos As New List(Of Integer)
        ' Each F5 steps back once from the order step. Past the distributor it lands on the load
        ' step, not on the order step.
        For i As Integer = 1 To 5
            Prime(oCarga, Keys.F5)
            lstPassos.Add(oCarga.intAccao)
        Next
        Assert.Equal({CAR_CRI_ACCAO_HORA, CAR_CRI_ACCAO_DATA, CAR_CRI_ACCAO_VIATURA, CAR_CRI_ACCAO_DISTRIBUIDOR, CAR_CRI_ACCAO_CARGA}, lstPassos)
        ' On the load step the load field takes the selected background colour.
        Assert.Equal(CORFUNDO_SELECCIONADO, oCarga.txtCarga.BackColor)

        ' The exit shortcut closes the screen, which leaves it disposed.
        Le(oCarga, CAR_CRI_ATALHO_SAIR)
        Assert.True(oCarga.IsDisposed)
    End Sub

End Class
