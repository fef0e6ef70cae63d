''' <summary>
''' The step logic of the screen that creates or alters a load: the form's intAccao holds the
''' current step, and each reading is validated against the service before the step moves on.
''' </summary>
Module mdCargaCriar

    'Passos do ecrã (intAccao); o serviço recebe-os como iAtalho em CAR_CRI_ObtemDadosSeleccao
    Public Const CAR_CRI_ACCAO_CARGA As Integer = 1
    ''' <summary>
    ''' The step numbers are consecutive. CAR_CRI_VoltarAtras goes back from the date, hour and
    ''' order steps by subtracting 1, so Encomenda 6 returns to Hora 5 and Data 4 returns to Viatura
    ''' 3.
    ''' </summary>
    Public Const CAR_CRI_ACCAO_DISTRIBUIDOR As Integer = 2
    Public Const CAR_CRI_ACCAO_VIATURA As Integer = 3
    Public Const CAR_CRI_ACCAO_DATA As Integer = 4
    Public Const CAR_CRI_ACCAO_HORA As Integer = 5
    Public Const CAR_CRI_ACCAO_ENCOMENDA As Integer = 6

    'Atalhos de uma letra
    Public Const CAR_CRI_ATALHO_VOLTAR As String = "V"
    ''' <summary>
    ''' CAR_CRI_ValidaLeitura always takes a reading of one non-digit character as a shortcut, so
    ''' these letters never reach a step as data. A letter not listed here only clears the reading.
    ''' </summary>
    Public Const CAR_CRI_ATALHO_LIMPAR As String = "L"
    Public Const CAR_CRI_ATALHO_CRIAR As String = "C"
    Public Const CAR_CRI_ATALHO_ALTERAR As String = "A"
    Public Const CAR_CRI_ATALHO_IMPRIMIRRESUMO As String = "I"
    Public Const CAR_CRI_ATALHO_SAIR As String = "S"

    ''' <summary>
    ''' Processes one reading for the current step: on success it fills the step's field and moves
    ''' on; a refused reading leaves the step as it was. A single letter is a shortcut.
    ''' </summary>
    Public Sub CAR_CRI_ValidaLeitura(ByVal oCarga As frmCargaCriar)
        Dim oResultado As New sttResultadoOperacao

        ' The text is trimmed and upper-cased in the box itself, so a scanned " c " becomes the
        ' shortcut C and codes reach the service in capitals.
        oCarga.txtLeitura.Text = UCase(Trim(oCarga.txtLeitura.Text))

        ' One character that is not a digit is a shortcut: "A" goes to CAR_CRI_TrataFuncao, while
        ' "7" stays a reading for the current step.
        If Len(oCarga.txtLeitura.Text) = 1 And Not IsNumeric(oCarga.txtLeitura.Text) Then
            CAR_CRI_TrataFuncao(oCarga.txtLeitura.Text, oCarga)
            If Not oCarga.IsDisposed Then oCarga.txtLeitura.SelectAll()
            Exit Sub
        End If

        Select Case oCarga.intAccao
            Case CAR_CRI_ACCAO_CARGA
                If oCarga.txtLeitura.Text = "" Then
                    ' No number: a new load, starting with its distributor.
                    CAR_CRI_LimpaCampos(oCarga)
                    ' The Integer constant is passed as its digit string ("2").
                    ' CAR_CRI_TrataFuncao takes it as a step because it is numeric.
                    CAR_CRI_TrataFuncao(CAR_CRI_ACCAO_DISTRIBUIDOR, oCarga)
                ElseIf CAR_CRI_CarregaCarga(oCarga, oCarga.txtLeitura.Text) Then
                    CAR_CRI_TrataFuncao(CAR_CRI_ACCAO_VIATURA, oCarga)
                End If

            Case CAR_CRI_ACCAO_DISTRIBUIDOR
                ' The service checks the code. On success, the description shown below is whatever
                ' strDescDistribuidor holds after the call.
                oResultado = wsServicoLogisticaDortano.CAR_CRI_ValidaDistribuidor(gstrUtilizador, gstrPalavraChave, oCarga.txtLeitura.Text, oCarga.strDescDistribuidor)
                If oResultado.Resultado = ResultadoOperacao.Sucesso Then
                    oCarga.txtDistribuidor.Text = oCarga.txtLeitura.Text
                    CAR_CRI_TrataFuncao(CAR_CRI_ACCAO_VIATURA, oCarga)
                    MostraMensagem(oCarga.lblMensagem, oCarga.txtDistribuidor.Text & " - " & oCarga.strDescDistribuidor, enu_TIPOMSG.intSucesso)
                Else
                    MostraResultado(oResultado)
                End If

            Case CAR_CRI_ACCAO_VIATURA
                ' Same pattern as the distributor: the service checks the vehicle and the
                ' description comes from strDescViatura. The field changes only on success.
                oResultado = wsServicoLogisticaDortano.CAR_CRI_ValidaViatura(gstrUtilizador, gstrPalavraChave, oCarga.txtLeitura.Text, oCarga.strDescViatura)
                If oResultado.Resultado = ResultadoOperacao.Sucesso Then
                    oCarga.txtViatura.Text = oCarga.txtLeitura.Text
                    CAR_CRI_TrataFuncao(CAR_CRI_ACCAO_DATA, oCarga)
                    MostraMensagem(oCarga.lblMensagem, oCarga.txtViatura.Text & " - " & oCarga.strDescViatura, enu_TIPOMSG.intSucesso)
                Else
                    MostraResultado(oResultado)
                End If

            Case CAR_CRI_ACCAO_DATA
                ' The date must parse with the dd-MM-yyyy pattern, e.g. 31-12-2026.
                ' CAR_CRI_CriarCarga and CAR_CRI_AlterarCarga parse it again with the same pattern
                ' when they send it.
                If DataDoEcra(oCarga.txtLeitura.Text, "dd-MM-yyyy") <> Nothing Then
                    oCarga.txtData.Text = oCarga.txtLeitura.Text
                    oCarga.calData.Visible = False
                    CAR_CRI_TrataFuncao(CAR_CRI_ACCAO_HORA, oCarga)
                    MostraMensagem(oCarga.lblMensagem, "", enu_TIPOMSG.intSucesso)
                Else
                    MostraMensagem(oCarga.lblMensagem, "Data incorrecta! Exemplo: 31-12-2026", enu_TIPOMSG.intErro)
                End If

            Case CAR_CRI_ACCAO_HORA
                ' The hour is checked with the same HH:mm pattern that is used when the load is
                ' sent to the service, e.g. 08:30.
                If DataDoEcra(oCarga.txtLeitura.Text, "HH:mm") <> Nothing Then
                    oCarga.txtHora.Text = oCarga.txtLeitura.Text
                    CAR_CRI_TrataFuncao(CAR_CRI_ACCAO_ENCOMENDA, oCarga)
                    MostraMensagem(oCarga.lblMensagem, "", enu_TIPOMSG.intSucesso)
                Else
                    MostraMensagem(oCarga.lblMensagem, "Hora incorrecta! Exemplo: 08:30", enu_TIPOMSG.intErro)
                End If

            Case CAR_CRI_ACCAO_ENCOMENDA
                ' The order step never moves on by itself. Each order read is added or removed,
                ' and the screen stays at this step for the next one.
                CAR_CRI_ValidaEncomenda(oCarga)
        End Select

        ' Selecting the reading lets the next scan replace it whole, whether or not the step moved
        ' on.
        oCarga.txtLeitura.SelectAll()
    End Sub

    ''' <summary>
    ''' An order read at the order step joins the load; an order that is in it already leaves it,
    ''' once confirmed, when nothing of it has been picked. The order lines are then reloaded.
    ''' </summary>
    Private Sub CAR_CRI_ValidaEncomenda(ByVal oCarga As frmCargaCriar)
        Dim oResultado As sttResultadoOperacao
        Dim strEncomenda As String = oCarga.txtLeitura.Text
        ' This is a reference to the load's orders table, the same table the orders grid is bound
        ' to. Adding or removing rows here changes the grid without rebinding it.
        Dim dtEncomendas As DataTable = oCarga.dsEncomendas.Tables(0)

        ' The order is checked against the load number (empty for a load not yet created), the
        ' distributor, gint_CAR_NumDias and the order series from the settings. A refusal leaves
        ' the list as it was.
        oResultado = wsServicoLogisticaDortano.CAR_CRI_ValidaEncomenda(gstrUtilizador, gstrPalavraChave, oCarga.txtCarga.Text, oCarga.txtDistribuidor.Text, gint_CAR_NumDias, gstr_CAR_SerieEncomenda, strEncomenda)
        If oResultado.Resultado <> ResultadoOperacao.Sucesso Then
            MostraResultado(oResultado)
            Exit Sub
        End If

        Dim oExistente As DataRow = Nothing
        ' A linear search on the text of the Encomenda column. Reading the same order a second
        ' time is what asks for its removal.
        For Each oLinha As DataRow In dtEncomendas.Rows
            If oLinha("Encomenda").ToString() = strEncomenda Then
                oExistente = oLinha
                Exit For
            End If
        Next
        If oExistente Is Nothing Then
            ' Rows.Add with one value fills the first column. The table built by
            ' CAR_CRI_LimpaCampos has only the Encomenda column.
            dtEncomendas.Rows.Add(strEncomenda)
        Else
            If MsgBox("Deseja retirar a encomenda " & strEncomenda & " da carga?", MsgBoxStyle.YesNo, gstrTitulo) <> MsgBoxResult.Yes Then Exit Sub
            ' Only a load that already has a number is checked with the service. An order of a
            ' load not yet created is removed without asking the service.
            If oCarga.txtCarga.Text <> "" Then
                oResultado = wsServicoLogisticaDortano.CAR_CRI_VerificaEncomendaRecolha(gstrUtilizador, gstrPalavraChave, oCarga.txtCarga.Text, strEncomenda)
                If oResultado.Resultado <> ResultadoOperacao.Sucesso Then
                    MostraResultado(oResultado)
                    Exit Sub
                End If
            End If
            ' The removal is local to dsEncomendas. The create (C) and alter (A) calls both send
            ' this dataset to the service.
            dtEncomendas.Rows.Remove(oExistente)
        End If

        ' The lines are reloaded for the whole orders list as it now stands, so the lines grid
        ' follows both additions and removals.
        oResultado = wsServicoLogisticaDortano.CAR_CRI_PesquisaLinhasEncomendasCarga(gstrUtilizador, gstrPalavraChave, oCarga.txtCarga.Text, oCarga.dsEncomendas, oCarga.dsLinhasEncomendas)
        If oResultado.Resultado = ResultadoOperacao.Sucesso Then
            oCarga.GrelhaLinhasEncomendas.DataSource = oCarga.dsLinhasEncomendas.Tables(0)
            ' txtEncomenda shows the last order read, whether it was added or removed.
            oCarga.txtEncomenda.Text = strEncomenda
            oCarga.txtLeitura.Text = ""
            oCarga.txtLeitura.Focus()
            MostraMensagem(oCarga.lblMensagem, dtEncomendas.Rows.Count & " encomenda(s) na carga", enu_TIPOMSG.intSucesso)
        Else
            MostraResultado(oResultado)
        End If
    End Sub

    ''' <summary>
    ''' Reads a load from the service into the screen: its distributor, vehicle, date, hour, state,
    ''' orders and their lines. Returns whether the load was found.
    ''' </summary>
    Private Function CAR_CRI_CarregaCarga(ByVal oCarga As frmCargaCriar, ByVal strCarga As String) As Boolean
        Dim strDescEstado As String = ""
        Dim strDistribuidor As String = ""
        Dim strViatura As String = ""
        Dim strData As String = ""
        Dim strHora As String = ""
        Dim oResultado As sttResultadoOperacao

        ' One call returns the whole load. The text values come back in the local strings and are
        ' copied to the screen below only on success. State, descriptions, transaction id and both
        ' datasets are passed straight from the form.
        oResultado = wsServicoLogisticaDortano.CAR_CRI_ValidaCarga(gstrUtilizador, gstrPalavraChave, gstr_CAR_SerieCarga, strCarga, oCarga.strEstadoCarga, strDescEstado, strDistribuidor, oCarga.strDescDistribuidor, strViatura, oCarga.strDescViatura, strData, strHora, oCarga.dsEncomendas, oCarga.dsLinhasEncomendas, oCarga.strIdTransaccao)
        ' A load that is not found shows the service's message and leaves the text boxes and grids
        ' as they were.
        If oResultado.Resultado <> ResultadoOperacao.Sucesso Then
            MostraResultado(oResultado)
            Return False
        End If
        oCarga.txtCarga.Text = strCarga
        oCarga.lblEstado.Text = strDescEstado
        oCarga.txtDistribuidor.Text = strDistribuidor
        oCarga.txtViatura.Text = strViatura
        oCarga.txtData.Text = strData
        oCarga.txtHora.Text = strHora
        ' No order has been read yet for this load, so the last-order field starts empty.
        oCarga.txtEncomenda.Text = ""
        oCarga.GrelhaEncomendas.DataSource = oCarga.dsEncomendas.Tables(0)
        oCarga.GrelhaLinhasEncomendas.DataSource = oCarga.dsLinhasEncomendas.Tables(0)
        MostraMensagem(oCarga.lblMensagem, "Carga " & strCarga & " - " & strDescEstado, enu_TIPOMSG.intSucesso)
        Return True
    End Function

    ''' <summary>
    ''' A step (sets the reading's caption, intAccao and the reading from the step's field) or a
    ''' one-letter shortcut; an unknown letter only clears the reading.
    ''' </summary>
    Public Sub CAR_CRI_TrataFuncao(ByVal strFuncao As String, ByVal oCarga As frmCargaCriar)
        If strFuncao = CAR_CRI_ATALHO_SAIR Then
            oCarga.Close()
            ' Exit Sub skips the colouring at the end, because the form is closing.
            Exit Sub
        ElseIf strFuncao = CAR_CRI_ATALHO_VOLTAR Then
            ' Back, clear, create, alter and print also run the colouring at the end. This matters
            ' because back and clear change intAccao.
            CAR_CRI_VoltarAtras(oCarga)
        ElseIf strFuncao = CAR_CRI_ATALHO_LIMPAR Then
            CAR_CRI_LimpaCampos(oCarga)
        ElseIf strFuncao = CAR_CRI_ATALHO_CRIAR Then
            CAR_CRI_CriarCarga(oCarga)
        ElseIf strFuncao = CAR_CRI_ATALHO_ALTERAR Then
            CAR_CRI_AlterarCarga(oCarga)
        ElseIf strFuncao = CAR_CRI_ATALHO_IMPRIMIRRESUMO Then
            CAR_CRI_ImprimirResumo(oCarga)
        ElseIf Not IsNumeric(strFuncao) Then
            ' Any other letter is not a command: the reading is cleared and the step stays as it
            ' was.
            oCarga.txtLeitura.Text = ""
        Else
            ' Steps arrive as digit strings, e.g. "4" becomes the date step. The Integer constants
            ' are turned into text on the way in.
            oCarga.intAccao = CInt(strFuncao)
            ' The selection button shows only where CAR_CRI_MostraSeleccao has a list, which
            ' excludes the date and hour steps.
            oCarga.picSel.Visible = oCarga.intAccao <> CAR_CRI_ACCAO_DATA And oCarga.intAccao <> CAR_CRI_ACCAO_HORA
            Select Case oCarga.intAccao
                Case CAR_CRI_ACCAO_CARGA
                    oCarga.lblLeitura.Text = "Carga"
                    ' Each step starts with its field's current value in the reading, so Enter
                    ' alone confirms it again. At the load step an empty field means a new load.
                    oCarga.txtLeitura.Text = oCarga.txtCarga.Text
                Case CAR_CRI_ACCAO_DISTRIBUIDOR
                    oCarga.lblLeitura.Text = "Distribuidor"
                    oCarga.txtLeitura.Text = oCarga.txtDistribuidor.Text
                Case CAR_CRI_ACCAO_VIATURA
                    oCarga.lblLeitura.Text = "Viatura"
                    oCarga.txtLeitura.Text = oCarga.txtViatura.Text
                Case CAR_CRI_ACCAO_DATA
                    oCarga.lblLeitura.Text = "Data"
                    oCarga.txtLeitura.Text = oCarga.txtData.Text
                Case CAR_CRI_ACCAO_HORA
                    oCarga.lblLeitura.Text = "Hora"
                    oCarga.txtLeitura.Text = oCarga.txtHora.Text
                Case CAR_CRI_ACCAO_ENCOMENDA
                    oCarga.lblLeitura.Text = "Encomenda"
                    ' The order step always starts empty, because each reading there adds or
                    ' removes an order rather than setting one value.
                    oCarga.txtLeitura.Text = ""
            End Select
        End If
        CAR_CRI_MudaCorComponente(oCarga)
    End Sub

    ''' <summary>Creates the load of the screen (a new one) and shows it with its number.</summary>
    Private Sub CAR_CRI_CriarCarga(ByVal oCarga As frmCargaCriar)
        Dim oResultado As sttResultadoOperacao

        ' A number on screen means the load exists, so C refuses and points to A.
        If oCarga.txtCarga.Text <> "" Then
            MostraMensagem(oCarga.lblMensagem, "A carga " & oCarga.txtCarga.Text & " já existe! Para a alterar use " & CAR_CRI_ATALHO_ALTERAR & ".", enu_TIPOMSG.intErro)
            Exit Sub
        End If
        ' Date and hour are parsed with the same patterns their steps checked, and the orders
        ' table is sent with them.
        oResultado = wsServicoLogisticaDortano.CAR_CRI_CriarCarga(gstrUtilizador, gstrPalavraChave, gstr_CAR_SerieCarga, oCarga.txtDistribuidor.Text, oCarga.txtViatura.Text, DataDoEcra(oCarga.txtData.Text, "dd-MM-yyyy"), DataDoEcra(oCarga.txtHora.Text, "HH:mm"), oCarga.dsEncomendas)
        If oResultado.Resultado = ResultadoOperacao.Sucesso Then
            ' ValorRetorno carries the new load's number. Loading it back fills the screen with
            ' the stored state and transaction id before the vehicle step.
            If CAR_CRI_CarregaCarga(oCarga, CStr(oResultado.ValorRetorno)) Then
                CAR_CRI_TrataFuncao(CAR_CRI_ACCAO_VIATURA, oCarga)
                ' This message is shown last, so it replaces the "Carga ... - state" message that
                ' CAR_CRI_CarregaCarga leaves.
                MostraMensagem(oCarga.lblMensagem, "Carga " & oCarga.txtCarga.Text & " criada com sucesso!", enu_TIPOMSG.intSucesso)
            End If
        Else
            MostraResultado(oResultado)
        End If
    End Sub

    ''' <summary>Saves the vehicle, date, hour and orders of the load on the screen.</summary>
    Private Sub CAR_CRI_AlterarCarga(ByVal oCarga As frmCargaCriar)
        Dim oResultado As sttResultadoOperacao

        If oCarga.txtCarga.Text = "" Then
            MostraMensagem(oCarga.lblMensagem, "Não há carga para alterar! Para criar use " & CAR_CRI_ATALHO_CRIAR & ".", enu_TIPOMSG.intErro)
            Exit Sub
        End If
        ' The distributor is not among the values sent. This matches the back step, which skips
        ' the distributor for an existing load.
        oResultado = wsServicoLogisticaDortano.CAR_CRI_AlterarCarga(gstrUtilizador, gstrPalavraChave, gstr_CAR_SerieCarga, oCarga.txtCarga.Text, oCarga.txtViatura.Text, DataDoEcra(oCarga.txtData.Text, "dd-MM-yyyy"), DataDoEcra(oCarga.txtHora.Text, "HH:mm"), oCarga.dsEncomendas)
        If oResultado.Resultado = ResultadoOperacao.Sucesso Then
            MostraMensagem(oCarga.lblMensagem, "Carga " & oCarga.txtCarga.Text & " alterada com sucesso!", enu_TIPOMSG.intSucesso)
        Else
            MostraResultado(oResultado)
        End If
    End Sub

    ''' <summary>Prints the orders summary of the load on the summary printer of the settings.</summary>
    Private Sub CAR_CRI_ImprimirResumo(ByVal oCarga As frmCargaCriar)
        Dim oResultado As sttResultadoOperacao

        If oCarga.txtCarga.Text = "" Then
            MostraMensagem(oCarga.lblMensagem, "Não há carga para imprimir!", enu_TIPOMSG.intErro)
            Exit Sub
        End If
        oResultado = wsServicoLogisticaDortano.CAR_CRI_ImprimirResumoEncomendas(gstrUtilizador, gstrPalavraChave, oCarga.txtCarga.Text, gstrImpressoraResumo)
        If oResultado.Resultado = ResultadoOperacao.Sucesso Then
            MostraMensagem(oCarga.lblMensagem, "Resumo impresso com sucesso!", enu_TIPOMSG.intSucesso)
        Else
            MostraResultado(oResultado)
        End If
    End Sub

    ''' <summary>Moves one step back along the path that CAR_CRI_ValidaLeitura goes forward.</summary>
    Public Sub CAR_CRI_VoltarAtras(ByVal oCarga As frmCargaCriar)
        MostraMensagem(oCarga.lblMensagem, "", enu_TIPOMSG.intSucesso)
        Select Case oCarga.intAccao
            Case CAR_CRI_ACCAO_DISTRIBUIDOR
                CAR_CRI_TrataFuncao(CAR_CRI_ACCAO_CARGA, oCarga)
            Case CAR_CRI_ACCAO_VIATURA
                ' A load that exists keeps its distributor: back to its number.
                If oCarga.txtCarga.Text = "" Then
                    CAR_CRI_TrataFuncao(CAR_CRI_ACCAO_DISTRIBUIDOR, oCarga)
                Else
                    CAR_CRI_TrataFuncao(CAR_CRI_ACCAO_CARGA, oCarga)
                End If
            Case CAR_CRI_ACCAO_DATA, CAR_CRI_ACCAO_HORA, CAR_CRI_ACCAO_ENCOMENDA
                ' Data 4, Hora 5 and Encomenda 6 go back to intAccao - 1: 6 becomes Hora 5, and 4
                ' becomes Viatura 3.
                CAR_CRI_TrataFuncao(oCarga.intAccao - 1, oCarga)
        End Select
        oCarga.txtLeitura.SelectAll()
    End Sub

    ''' <summary>Clears every field and empties both grids: a new load, from its distributor.</summary>
    Public Sub CAR_CRI_LimpaCampos(ByVal oCarga As frmCargaCriar)
        oCarga.txtCarga.Text = ""
        oCarga.txtDistribuidor.Text = ""
        oCarga.txtViatura.Text = ""
        oCarga.txtData.Text = ""
        oCarga.txtHora.Text = ""
        oCarga.txtEncomenda.Text = ""
        oCarga.lblEstado.Text = "Nova Carga"
        oCarga.strEstadoCarga = ""
        oCarga.strDescDistribuidor = ""
        oCarga.strDescViatura = ""
        oCarga.strIdTransaccao = ""
        ' A fresh DataSet with one Encomendas table holding a single Encomenda column, which is
        ' the column CAR_CRI_ValidaEncomenda searches and fills.
        oCarga.dsEncomendas = New DataSet
        oCarga.dsEncomendas.Tables.Add("Encomendas").Columns.Add("Encomenda")
        oCarga.dsLinhasEncomendas = Nothing
        oCarga.GrelhaEncomendas.DataSource = oCarga.dsEncomendas.Tables(0)
        ' An empty table, not Nothing: Mono's DataGrid fails when the focus leaves it unbound.
        oCarga.GrelhaLinhasEncomendas.DataSource = New DataTable
        oCarga.calData.Visible = False

        oCarga.txtLeitura.Text = ""
        ' The step is set directly, without colouring. The callers in this module then go through
        ' CAR_CRI_TrataFuncao, which colours the fields.
        oCarga.lblLeitura.Text = "Distribuidor"
        oCarga.intAccao = CAR_CRI_ACCAO_DISTRIBUIDOR
        oCarga.picSel.Visible = True
        oCarga.lblMensagem.Text = ""
    End Sub

    ''' <summary>The field of the current step is shown selected, the others normal.</summary>
    Public Sub CAR_CRI_MudaCorComponente(ByVal oCarga As frmCargaCriar)
        ' Every field goes back to normal first, so at most one field is shown selected. A step
        ' outside 1 to 6 leaves none selected.
        oCarga.txtCarga.BackColor = CORFUNDO_NORMAL
        oCarga.txtDistribuidor.BackColor = CORFUNDO_NORMAL
        oCarga.txtViatura.BackColor = CORFUNDO_NORMAL
        oCarga.txtData.BackColor = CORFUNDO_NORMAL
        oCarga.txtHora.BackColor = CORFUNDO_NORMAL
        oCarga.txtEncomenda.BackColor = CORFUNDO_NORMAL

        If oCarga.intAccao = CAR_CRI_ACCAO_CARGA Then
            oCarga.txtCarga.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oCarga.intAccao = CAR_CRI_ACCAO_DISTRIBUIDOR Then
            oCarga.txtDistribuidor.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oCarga.intAccao = CAR_CRI_ACCAO_VIATURA Then
            oCarga.txtViatura.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oCarga.intAccao = CAR_CRI_ACCAO_DATA Then
            oCarga.txtData.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oCarga.intAccao = CAR_CRI_ACCAO_HORA Then
            oCarga.txtHora.BackColor = CORFUNDO_SELECCIONADO
        ElseIf oCarga.intAccao = CAR_CRI_ACCAO_ENCOMENDA Then
            oCarga.txtEncomenda.BackColor = CORFUNDO_SELECCIONADO
        End If
    End Sub

    ''' <summary>
    ''' Opens the selection list of the current step, filtered by the reading; the pick is then
    ''' validated as a reading. The date and hour steps have no list.
    ''' </summary>
    Public Sub CAR_CRI_MostraSeleccao(ByVal oCarga As frmCargaCriar)
        Dim oResultado As sttResultadoOperacao
        Dim dsSeleccao As New DataSet

        ' Date and hour have no list, which is also why their selection button is hidden.
        If oCarga.intAccao = CAR_CRI_ACCAO_DATA Or oCarga.intAccao = CAR_CRI_ACCAO_HORA Then Exit Sub

        ' intAccao tells the service which list to build. The reading is the filter, and the load,
        ' distributor and vehicle give the context.
        oResultado = wsServicoLogisticaDortano.CAR_CRI_ObtemDadosSeleccao(gstrUtilizador, gstrPalavraChave, oCarga.intAccao, oCarga.txtCarga.Text, oCarga.txtDistribuidor.Text, oCarga.txtViatura.Text, oCarga.txtLeitura.Text, gint_CAR_NumDias, gstr_CAR_SerieCarga, dsSeleccao)
        If oResultado.Resultado = ResultadoOperacao.Sucesso Then
            Dim frmSel As New frmSel
            frmSel.dtSeleccao = dsSeleccao.Tables(0)
            frmSel.ShowDialog()
            frmSel.Dispose()

            ' strRetorna is global and is emptied when the list loads, so after Escape the reading
            ' is left empty.
            oCarga.txtLeitura.Text = Trim(strRetorna)
            ' A pick is fed through the form's KeyPress handler as Enter (character 13), with
            ' Nothing as sender, so it takes the same path as a typed reading.
            If strRetorna <> "" Then oCarga.frmCargaCriar_KeyPress(Nothing, New KeyPressEventArgs(Convert.ToChar(Keys.Enter)))
            oCarga.txtLeitura.Focus()
        Else
            MostraResultado(oResultado)
        End If
        oCarga.txtLeitura.SelectAll()
    End Sub

End Module
