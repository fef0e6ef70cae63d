Imports BradaRo.Dortano.Logistica.PDA.UI.mdComumUI
Imports BradaRo.Dortano.Logistica.PDA.UI.mdCargaCriar
Imports BradaRo.Dortano.Logistica.PDA.UI.mdComum

Public Class frmCargaCriar

	Public intAccao As Integer = 1
	Public strEstadoCarga As String = ""
	Public strDescViatura As String
	Public strDescDistribuidor As String
    Public strIdTransaccao As String = ""
    Public dsEncomendas As DataSet
    Public dsLinhasEncomendas As DataSet

    ''' <summary>
    ''' Tratamento de teclas pressionadas
    ''' </summary>
    ''' <param name="sender">Componente que gerou o evento</param>
    ''' <param name="e">argumentos do evento</param>
    Public Sub frmCargaCriar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            '---------------- Respostas standard do form -------------------------
            Cursor.Current = Cursors.WaitCursor
            ' KeyPreview is set on the form, so the function keys reach this handler whichever
            ' control has focus. F1 and F3 both open the screen menu.
            Select Case e.KeyCode
                Case Keys.F1, Keys.F3
                    CAR_CRI_MostraSeleccao(Me)

                Case Keys.F5
                    CAR_CRI_VoltarAtras(Me)
            End Select
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            ' The error is shown and not rethrown, so the screen stays open after a failed step.
            MsgBox(ex.Message, vbCritical, gstrTitulo)
        End Try
    End Sub

    ''' <summary>
    ''' Tratamento de slecção das teclas pressionadas que tenham caracter
    ''' </summary>
    ''' <param name="sender">Componente que gerou o evento</param>
    ''' <param name="e">argumentos do evento</param>
    Public Sub frmCargaCriar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Try
            '---------------- Respostas standard do form -------------------------
            Cursor.Current = Cursors.WaitCursor
            Select Case e.KeyChar
                ' Enter, as typed or as sent by the scanner after a read, submits the text in the
                ' reading field for validation. KeyPreview routes it here before the focused text
                ' box.
                Case Convert.ToChar(Keys.Enter)
                    CAR_CRI_ValidaLeitura(Me)

            End Select
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox(ex.Message, vbCritical, gstrTitulo)
        End Try
    End Sub

    ''' <summary>
    ''' Carrega os dados iniciais do form
    ''' </summary>
    ''' <param name="sender">Componente que gerou o evento</param>
    ''' <param name="e">argumentos do evento</param>
    Private Sub frmCargaCriar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Inicializações gerais do form
        CAR_CRI_LimpaCampos(Me)
        ' The starting step is the distributor reading, which matches the designer's
        ' "Distribuidor" caption on the reading label.
        CAR_CRI_MudaCorComponente(Me)
        'Início
        CAR_CRI_TrataFuncao(CAR_CRI_ACCAO_DISTRIBUIDOR, Me)

        'Coloca foco na leitura
        txtLeitura.Focus()
    End Sub

    ''' <summary>
    ''' Mostra informações de utilização
    ''' </summary>
    ''' <param name="sender">Componente que gerou o evento</param>
    ''' <param name="e">argumentos do evento</param>
    Private Sub picInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picInfo.Click
        MsgBox(CAR_CRI_ATALHO_VOLTAR + " - Voltar atrás" & vbCrLf & _
                                CAR_CRI_ATALHO_LIMPAR + " - Limpar informação" & vbCrLf & _
                                CAR_CRI_ATALHO_CRIAR + " - Criar carga" & vbCrLf & _
                                CAR_CRI_ATALHO_ALTERAR + " - Alterar carga" & vbCrLf & _
                                CAR_CRI_ATALHO_IMPRIMIRRESUMO + " - Imprimir resumo" & vbCrLf & _
                                CAR_CRI_ATALHO_SAIR + " - Sair", vbInformation, gstrTitulo)
    End Sub

    ''' <summary>
    ''' Lista de ecrans possíveis
    ''' </summary>
    ''' <param name="sender">Componente que gerou o evento</param>
    ''' <param name="e">argumentos do evento</param>
    Private Sub picSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSel.Click
        ' Passing Nothing as sender works because the key handler never reads it, so the icon
        ' behaves exactly like pressing F1.
        frmCargaCriar_KeyDown(Nothing, New System.Windows.Forms.KeyEventArgs(Keys.F1))
    End Sub

    ''' <summary>
    ''' Chamada de info sobre viatura
    ''' </summary>
    ''' <param name="sender">Componente que gerou o evento</param>
    ''' <param name="e">argumentos do evento</param>
    Private Sub picViatura_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picViatura.Click
        ' An empty field means no vehicle has been read yet, so no message is shown. Focus goes
        ' back to the reading field so the next scan lands there.
        If txtViatura.Text <> "" Then
            MsgBox(txtViatura.Text & vbCrLf & strDescViatura, vbInformation, "Viatura")
            txtLeitura.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Chamada de info sobre distribuidor
    ''' </summary>
    ''' <param name="sender">Componente que gerou o evento</param>
    ''' <param name="e">argumentos do evento</param>
    Private Sub picDistribuidor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picDistribuidor.Click
        ' With no distributor read yet, nothing is shown. Focus goes back to the reading field
        ' afterwards, as for the vehicle.
        If txtDistribuidor.Text <> "" Then
            MsgBox(txtDistribuidor.Text & vbCrLf & strDescDistribuidor, vbInformation, "Distribuidor")
            txtLeitura.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Fica com o foco no tab agora acedido
    ''' </summary>
    ''' <param name="sender">Componente que gerou o evento</param>
    ''' <param name="e">argumentos do evento</param>
    Private Sub tabCarga_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabCarga.SelectedIndexChanged
        ' Index 0 is the load data tab and 1 is the order lines tab, following the order in which
        ' the designer adds the pages. Reordering the pages breaks this mapping.
        If tabCarga.SelectedIndex = 0 Then
            txtLeitura.Focus()
        ElseIf tabCarga.SelectedIndex = 1 Then
            GrelhaLinhasEncomendas.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Actualiza campo de leitura com a data seleccionada
    ''' </summary>
    ''' <param name="sender">Componente que gerou o evento</param>
    ''' <param name="e">argumentos do evento</param>
    Private Sub calData_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles calData.DateChanged
        'Actualiza campo com data
        txtLeitura.Text = Format(calData.SelectionStart, "dd-MM-yyyy")
    End Sub

    ''' <summary>
    ''' Mostra/oculta calendário
    ''' </summary>
    ''' <param name="sender">Componente que gerou o evento</param>
    ''' <param name="e">argumentos do evento</param>
    Private Sub picData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picData.Click
        ' Each click flips the calendar between shown and hidden.
        calData.Visible = Not calData.Visible

    End Sub

End Class
