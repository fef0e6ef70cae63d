''' <summary>The start: the settings, the proxy's address, the menu and the screens it opens.</summary>
<Collection("Servico")>
Public Class ArranqueTestes

    <Fact>
    Public Sub DefinicoesApontamOServicoEOMenuAbreOsEcras()
        ' The fixture started the program as Sub Main does, with LeConfiguracao.
        Dim oDefinicoes As System.Configuration.Configuration = System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.None)
        ' The proxy's Url must match the UrlServico entry in the executable's configuration file,
        ' so the startup must have copied that setting onto the proxy.
        Assert.Equal(oDefinicoes.AppSettings.Settings("UrlServico").Value, wsServicoLogisticaDortano.Url)
        Assert.StartsWith("http://127.0.0.1:", wsServicoLogisticaDortano.Url)

        Dim oMenu As New frmMenu
        oMenu.Show()
        Dim lstAbertos As New List(Of String)
        ' Every button on the menu is clicked in turn, and the name of each window that reaches
        ' the callback is recorded.
        For Each oBotao As Button In oMenu.Controls.OfType(Of Button)()
            Dim oJanelas As New Janelas(Sub() oBotao.PerformClick(), Function(oJanela)
                                                                           ' Windows with an empty Name are skipped.
                                                                           If oJanela.Name <> "" Then lstAbertos.Add(oJanela.Name)
                                                                           Return False
                                                                       End Function)
        Next
        ' Sorting makes the check independent of button order, and an extra or repeated window
        ' fails it.
        Assert.Equal({"frmCargaCriar", "frmCargaRecolher", "frmPalete", "frmProdutos", "frmTransferencia"}, lstAbertos.OrderBy(Function(o) o))
        oMenu.Close()
    End Sub

End Class
