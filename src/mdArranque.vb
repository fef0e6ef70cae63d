''' <summary>
''' The program's start: the settings, then the menu.
''' </summary>
Module mdArranque

    Public Sub Main()
        LeConfiguracao()
        Application.Run(New frmMenu)
    End Sub

End Module
