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

End Module
