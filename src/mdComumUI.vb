''' <summary>
''' What every screen shares on its face: the title of the message boxes, the colours of the step
''' fields, the message types, the texts made from a service answer and the code picked in frmSel.
''' </summary>
Module mdComumUI

    Public gstrTitulo As String = "Logística PDA"

    ''' <summary>Set by frmSel: the code of the row picked, or empty when nothing was picked.</summary>
    Public strRetorna As String = ""

    Public ReadOnly CORFUNDO_NORMAL As Color = Color.White
    Public ReadOnly CORFUNDO_SELECCIONADO As Color = Color.Yellow
    Public ReadOnly CORFUNDO_INDISPONIVEL As Color = Color.LightGray

    Public Enum enu_TIPOMSG
        intErro
        intAlerta
        intSucesso
    End Enum

    Public Function PreparaCancelado(ByVal strMensagem As String) As String
        Return "Operação cancelada!" & vbCrLf & strMensagem
    End Function

    Public Function PreparaExcepcao(ByVal strDetalhe As String) As String
        Return "Ocorreu um erro no serviço!" & vbCrLf & strDetalhe
    End Function

    Public Function PreparaFaltaDados(ByVal strMensagem As String, ByVal oCampo As Object) As String
        Return "Faltam dados: " & CStr(oCampo) & vbCrLf & strMensagem
    End Function

    ''' <summary>
    ''' Shows a message in a screen's message line, in the colour of its type; an error also opens
    ''' a message box, and an empty message clears the line.
    ''' </summary>
    Public Sub MostraMensagem(ByVal lblMensagem As Label, ByVal strMsg As String, ByVal intTipoMsg As enu_TIPOMSG)
        lblMensagem.Text = strMsg
        If strMsg <> "" Then
            If intTipoMsg = enu_TIPOMSG.intErro Then
                lblMensagem.ForeColor = Color.Red
                MsgBox(strMsg, MsgBoxStyle.Critical, gstrTitulo)
            ElseIf intTipoMsg = enu_TIPOMSG.intAlerta Then
                lblMensagem.ForeColor = Color.Yellow
            Else
                lblMensagem.ForeColor = Color.Green
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows in a message box a service answer that is not a success: Cancelado, Excepcao or
    ''' FaltaDados, each through the text that its Prepara function makes.
    ''' </summary>
    Public Sub MostraResultado(ByVal oResultado As wsLogisticaDortano.sttResultadoOperacao)
        If oResultado.Resultado = wsLogisticaDortano.ResultadoOperacao.Cancelado Then
            MsgBox(PreparaCancelado(oResultado.Mensagem), MsgBoxStyle.Critical, gstrTitulo)
        ElseIf oResultado.Resultado = wsLogisticaDortano.ResultadoOperacao.Excepcao Then
            MsgBox(PreparaExcepcao(oResultado.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)
        ElseIf oResultado.Resultado = wsLogisticaDortano.ResultadoOperacao.FaltaDados Then
            MsgBox(PreparaFaltaDados(oResultado.Mensagem, oResultado.Campo), MsgBoxStyle.Critical, gstrTitulo)
        End If
    End Sub

End Module
