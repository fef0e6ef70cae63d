''' <summary>
''' What every screen shares behind its face: the session's user, the one proxy of the service and
''' the settings read at the start.
''' </summary>
Module mdComum

    Public gstrUtilizador As String = ""
    Public gstrPalavraChave As String = ""
    Public wsServicoLogisticaDortano As wsLogisticaDortano.ServLogisticaDortano

    ''' <summary>
    ''' Reads the settings of App.config and points the proxy at the service address they give. Every
    ''' setting is read before the proxy is made: on Mono, AppSettings reads empty after that.
    ''' </summary>
    Public Sub LeConfiguracao()
        Dim oDefinicoes As System.Collections.Specialized.NameValueCollection = System.Configuration.ConfigurationManager.AppSettings
        gstrUtilizador = oDefinicoes("Utilizador")
        gstrPalavraChave = oDefinicoes("PalavraChave")
        Dim strUrl As String = oDefinicoes("UrlServico")
        wsServicoLogisticaDortano = New wsLogisticaDortano.ServLogisticaDortano
        wsServicoLogisticaDortano.Url = strUrl
    End Sub

End Module
