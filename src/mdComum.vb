''' <summary>
''' What every screen shares behind its face: the session's user, the one proxy of the service, the
''' settings read at the start and the reading of scanned labels.
''' </summary>
Module mdComum

    Public gstrUtilizador As String = ""
    Public gstrPalavraChave As String = ""
    Public wsServicoLogisticaDortano As wsLogisticaDortano.ServLogisticaDortano

    'Definições dos ecrãs
    Public gintNumEmpresa As Integer
    Public gstrImpressoraEtiquetas As String = ""
    Public gstr_TRA_SerieTransferencia As String = ""
    Public gstr_TRA_ApresentacaoVolumes0 As String = ""
    Public gstr_TRA_ApresentacaoVolumes1 As String = ""
    Public gstr_TRA_ApresentacaoCxM2 As String = ""
    Public gstrImpressoraResumo As String = ""
    Public gstr_CAR_SerieCarga As String = ""
    Public gstr_CAR_SerieEncomenda As String = ""
    Public gint_CAR_NumDias As Integer
    Public gdbl_CAR_PercentagemPermitida As Double
    Public gstr_PAL_SeriePalete As String = ""

    'Prefixos das etiquetas: GS1-128 com o GTIN do artigo (AI 01) ou do conteúdo (AI 02), EAN-13, e
    'EAN-13 de peso variável (valor com três casas decimais) ou de quantidade variável (duas casas)
    Public Const GS1_PREFIXO As String = "010"
    Public Const EAN128_PREFIXO As String = "020"
    Public Const EAN13_PREFIXO As String = "560"
    Public Const GS1_PREFIXO_PESOVARIAVEL As String = "28"
    Public Const GS1_PREFIXO_PESOVARIAVEL2 As String = "29"
    Public Const GS1_PREFIXO_QTDVARIAVEL As String = "27"

    'Separador dos campos de comprimento variável do GS1-128 (FNC1)
    Private ReadOnly GS1_SEPARADOR As String = ChrW(29)

    ''' <summary>
    ''' Reads the settings of App.config and points the proxy at the service address they give. Every
    ''' setting is read before the proxy is made: on Mono, AppSettings reads empty after that.
    ''' </summary>
    Public Sub LeConfiguracao()
        Dim oDefinicoes As System.Collections.Specialized.NameValueCollection = System.Configuration.ConfigurationManager.AppSettings
        gstrUtilizador = oDefinicoes("Utilizador")
        gstrPalavraChave = oDefinicoes("PalavraChave")
        gintNumEmpresa = Val(oDefinicoes("NumEmpresa"))
        gstrImpressoraEtiquetas = oDefinicoes("ImpressoraEtiquetas")
        gstr_TRA_SerieTransferencia = oDefinicoes("TRA_SerieTransferencia")
        gstr_TRA_ApresentacaoVolumes0 = oDefinicoes("TRA_ApresentacaoVolumes0")
        gstr_TRA_ApresentacaoVolumes1 = oDefinicoes("TRA_ApresentacaoVolumes1")
        gstr_TRA_ApresentacaoCxM2 = oDefinicoes("TRA_ApresentacaoCxM2")
        gstrImpressoraResumo = oDefinicoes("ImpressoraResumo")
        gstr_CAR_SerieCarga = oDefinicoes("CAR_SerieCarga")
        gstr_CAR_SerieEncomenda = oDefinicoes("CAR_SerieEncomenda")
        gint_CAR_NumDias = Val(oDefinicoes("CAR_NumDias"))
        gdbl_CAR_PercentagemPermitida = Val(oDefinicoes("CAR_PercentagemPermitida"))
        gstr_PAL_SeriePalete = oDefinicoes("PAL_SeriePalete")
        Dim strUrl As String = oDefinicoes("UrlServico")
        wsServicoLogisticaDortano = New wsLogisticaDortano.ServLogisticaDortano
        wsServicoLogisticaDortano.Url = strUrl
    End Sub

    ''' <summary>A date or hour as a screen shows it (strFormato), or no date (Date's default) where it is empty or wrong.</summary>
    Public Function DataDoEcra(ByVal strData As String, ByVal strFormato As String) As Date
        Dim dtmData As Date
        Date.TryParseExact(strData, strFormato, Nothing, Globalization.DateTimeStyles.None, dtmData)
        Return dtmData
    End Function

    ''' <summary>Whether a reading is a scanned label: a label's prefix and 13 characters at least.</summary>
    Public Function LeituraDeEtiqueta(ByVal strLeitura As String) As Boolean
        Return ({GS1_PREFIXO, EAN13_PREFIXO, EAN128_PREFIXO}.Contains(Mid(strLeitura, 1, 3)) Or {GS1_PREFIXO_PESOVARIAVEL, GS1_PREFIXO_PESOVARIAVEL2, GS1_PREFIXO_QTDVARIAVEL}.Contains(Mid(strLeitura, 1, 2))) And Len(strLeitura) >= 13
    End Function

    ''' <summary>
    ''' Takes a scanned label apart; quantities come back as Val reads them. An EAN-13 gives the product's bar code; a variable weight or
    ''' quantity EAN-13 gives the product (positions 3 to 7) and the quantity (positions 8 to 12); a
    ''' GS1-128 label gives what its application identifiers carry: GTIN (01, 02) as the product, lot
    ''' (10), production (11) and validity (15, 17) dates, net weight (310n) or count (30) as the
    ''' quantity, and the number of units contained (37) as the volumes. An identifier it doesn't know
    ''' cancels the reading.
    ''' </summary>
    Public Function InterpretaEtiqueta(ByVal strLeitura As String, ByRef strProduto As String, ByRef strLote As String, ByRef dtmDataProducao As Date, ByRef dtmDataValidade As Date, ByRef strQtd As String, ByRef strVolumes As String) As wsLogisticaDortano.sttResultadoOperacao
        InterpretaEtiqueta = New wsLogisticaDortano.sttResultadoOperacao
        InterpretaEtiqueta.Resultado = wsLogisticaDortano.ResultadoOperacao.Sucesso
        strQtd = ""
        strVolumes = ""

        If Mid(strLeitura, 1, 2) = GS1_PREFIXO_PESOVARIAVEL Or Mid(strLeitura, 1, 2) = GS1_PREFIXO_PESOVARIAVEL2 Then
            strProduto = Mid(strLeitura, 3, 5)
            strQtd = Trim(Str(Val(Mid(strLeitura, 8, 5)) / 1000))
        ElseIf Mid(strLeitura, 1, 2) = GS1_PREFIXO_QTDVARIAVEL Then
            strProduto = Mid(strLeitura, 3, 5)
            strQtd = Trim(Str(Val(Mid(strLeitura, 8, 5)) / 100))
        ElseIf Mid(strLeitura, 1, 3) = EAN13_PREFIXO Then
            strProduto = Mid(strLeitura, 1, 13)
        Else
            Dim iPos As Integer = 1
            Do While iPos < Len(strLeitura)
                Dim strAI As String = Mid(strLeitura, iPos, 2)
                Select Case strAI
                    Case "00"
                        iPos += 20
                    Case "01", "02"
                        strProduto = Mid(strLeitura, iPos + 2, 14)
                        ' A GTIN-14 that starts with 0 is the EAN-13 that follows it.
                        If Mid(strProduto, 1, 1) = "0" Then strProduto = Mid(strProduto, 2)
                        iPos += 16
                    Case "11", "13", "15", "17"
                        Dim strData As String = Mid(strLeitura, iPos + 2, 6)
                        ' Day 00 is the last day of the month: day 0 of the next one.
                        Dim dtmData As Date = DateSerial(2000 + Val(Mid(strData, 1, 2)), Val(Mid(strData, 3, 2)) - (Mid(strData, 5, 2) = "00"), Val(Mid(strData, 5, 2)))
                        If strAI = "11" Then dtmDataProducao = dtmData
                        If strAI = "15" Or strAI = "17" Then dtmDataValidade = dtmData
                        iPos += 8
                    Case "31"
                        strQtd = Trim(Str(Val(Mid(strLeitura, iPos + 4, 6)) / 10 ^ Val(Mid(strLeitura, iPos + 3, 1))))
                        iPos += 10
                    Case "10", "30", "37"
                        Dim iFim As Integer = InStr(iPos + 2, strLeitura, GS1_SEPARADOR)
                        If iFim = 0 Then iFim = Len(strLeitura) + 1
                        Dim strValor As String = Mid(strLeitura, iPos + 2, iFim - iPos - 2)
                        If strAI = "10" Then strLote = strValor
                        If strAI = "30" Then strQtd = Trim(Str(Val(strValor)))
                        If strAI = "37" Then strVolumes = Trim(Str(Val(strValor)))
                        iPos = iFim + 1
                    Case Else
                        InterpretaEtiqueta.Resultado = wsLogisticaDortano.ResultadoOperacao.Cancelado
                        InterpretaEtiqueta.Mensagem = "Etiqueta não reconhecida: identificador " & strAI & "!"
                        Exit Do
                End Select
            Loop
        End If
    End Function

End Module
