' Mono's Windows Forms fails when forms are made on several threads at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the stand-in service (stubs/) on the address of the program's own settings, reads those
''' settings as the start does, and stops the service at the end.
''' </summary>
Public Class Servico
    Implements IDisposable

    Private ReadOnly oProcesso As Process

    ''' <summary>The folder stubs/, where the stand-in writes what it prints.</summary>
    Public Shared Pasta As String

    Public Sub New()
        Dim strUrl As String = System.Configuration.ConfigurationManager.AppSettings("UrlServico")
        Dim strRaiz As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(strRaiz, "stubs"))
            strRaiz = Path.GetDirectoryName(strRaiz.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Pasta = Path.Combine(strRaiz, "stubs")
        Dim strTemp As String = Path.Combine(Path.GetTempPath(), "substituto-testes")
        Directory.CreateDirectory(strTemp)
        Dim oInicio As New ProcessStartInfo("mono", Path.Combine(Pasta, "site", "bin", "Anfitriao.exe") & " " & New Uri(strUrl).Port) With {.UseShellExecute = False}
        oInicio.EnvironmentVariables("TMPDIR") = strTemp
        oProcesso = Process.Start(oInicio)
        For i As Integer = 1 To 100
            Try
                Using oCliente As New WebClient
                    oCliente.DownloadString(strUrl & "?wsdl")
                End Using
                Exit For
            Catch ex As WebException
                Threading.Thread.Sleep(300)
            End Try
        Next
        LeConfiguracao()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oProcesso.Kill()
    End Sub
End Class

''' <summary>Keys and readings as the handheld's keyboard gives them to a screen.</summary>
Public Module Teclado

    ''' <summary>
    ''' A key pressed on a screen: KeyDown, and KeyPress for Enter (KeyPreview is on). Outside a
    ''' Janelas, a message box that the key opens fails the test instead of waiting for a click.
    ''' </summary>
    Public Sub Prime(ByVal oEcra As Form, ByVal eTecla As Keys)
        Dim eTipo As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim oTecla As Action = Sub()
                                   GetType(Control).GetMethod("OnKeyDown", eTipo).Invoke(oEcra, {New KeyEventArgs(eTecla)})
                                   If eTecla = Keys.Enter Then GetType(Control).GetMethod("OnKeyPress", eTipo).Invoke(oEcra, {New KeyPressEventArgs(ChrW(13))})
                               End Sub
        If Janelas.Activas > 0 Then
            oTecla()
        Else
            Dim oJanelas As New Janelas(oTecla)
            If oJanelas.Mensagens.Count > 0 Then Throw New InvalidOperationException("Mensagem inesperada: " & String.Join(" | ", oJanelas.Mensagens))
        End If
    End Sub

    ''' <summary>A reading typed or scanned into the screen's reading field, then a key (Enter if none).</summary>
    Public Sub Le(ByVal oEcra As Form, ByVal strLeitura As String, Optional ByVal eTecla As Keys = Keys.Enter)
        oEcra.Controls.Find("txtLeitura", True)(0).Text = strLeitura
        Prime(oEcra, eTecla)
    End Sub

    ''' <summary>Several readings, each followed by Enter.</summary>
    Public Sub LeVarias(ByVal oEcra As Form, ByVal ParamArray aLeituras() As String)
        For Each strLeitura As String In aLeituras
            Le(oEcra, strLeitura)
        Next
    End Sub

    ''' <summary>A click on a row of a grid, as the mouse selects it.</summary>
    Public Sub ClicaLinha(ByVal oGrelha As DataGrid, ByVal iLinha As Integer)
        oGrelha.Select(iLinha)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oGrelha, {EventArgs.Empty})
    End Sub

    ''' <summary>A handler for Janelas that picks, in the selection list, the row whose code is
    ''' strCodigo; a list without it is closed with no pick.</summary>
    Public Function Escolhe(ByVal strCodigo As String, Optional ByVal lstListas As List(Of DataTable) = Nothing) As Func(Of Form, Boolean)
        Return Function(oJanela)
                   Dim oSel As frmSel = TryCast(oJanela, frmSel)
                   If oSel Is Nothing Then Return False
                   If lstListas IsNot Nothing Then lstListas.Add(oSel.dtSeleccao)
                   Dim iLinha As Integer = oSel.dtSeleccao.Rows.Cast(Of DataRow).ToList().FindIndex(Function(o) o(0).ToString() = strCodigo)
                   If iLinha < 0 Then Return False
                   oSel.SEL_Escolhe(iLinha)
                   Return True
               End Function
    End Function

End Module
<CollectionDefinition("Servico")>
Public Class ColeccaoServico
    Implements ICollectionFixture(Of Servico)
End Class

''' <summary>
''' Runs an action that opens modal windows (message boxes, frmSel, a screen) and hands each window,
''' as it opens, to a handler that reads it and closes it; the text of each message box is kept.
''' </summary>
Public Class Janelas
    Public ReadOnly Mensagens As New List(Of String)
    Public Shared Activas As Integer
    Private ReadOnly oTratador As Func(Of Form, Boolean)
    Private ReadOnly oVistas As New HashSet(Of Form)

    ''' <summary>oTratador gets each new window; it returns False to leave it for the default, which
    ''' answers a message box with OK (Yes where it asks) and closes any other window.</summary>
    Public Sub New(ByVal oAccao As Action, Optional ByVal oTratador As Func(Of Form, Boolean) = Nothing)
        Me.oTratador = oTratador
        For Each oJanela As Form In Application.OpenForms
            oVistas.Add(oJanela)
        Next
        Using oRelogio As New Timer With {.Interval = 50}
            AddHandler oRelogio.Tick, AddressOf Verifica
            oRelogio.Start()
            Activas += 1
            Try
                oAccao()
            Finally
                Activas -= 1
            End Try
        End Using
    End Sub

    Private Sub Verifica(ByVal sender As Object, ByVal e As EventArgs)
        Dim lstNovas As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(o) o.Visible AndAlso Not oVistas.Contains(o)).ToList()
        ' Message boxes first: a window that opened one in its Load is handled once the box is gone.
        If lstNovas.Any(Function(o) o.GetType().Name = "MessageBoxForm") Then lstNovas = lstNovas.Where(Function(o) o.GetType().Name = "MessageBoxForm").ToList()
        For Each oJanela As Form In lstNovas
            oVistas.Add(oJanela)
            If oJanela.GetType().Name = "MessageBoxForm" Then
                Mensagens.Add(CStr(oJanela.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oJanela)))
            End If
            If oTratador IsNot Nothing AndAlso oTratador(oJanela) Then
            ElseIf oJanela.GetType().Name = "MessageBoxForm" Then
                oJanela.DialogResult = DialogResult.Yes
            Else
                oJanela.Close()
            End If
        Next
    End Sub
End Class
