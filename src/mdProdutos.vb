' Handles the product query screen, using an input box that takes both shortcut letters and
' product codes. PRO_ValidaLeitura is the central path: it normalises the input and either runs a
' shortcut through PRO_TrataFuncao, or sends the code to the logistics web service. On success it
' binds the stock rows to the grid and styles them with PRO_GrelhaProdutosAplicaEstilo.
' PRO_MostraSeleccao lets the user search and pick a code from a dialog, then feeds that code back
' through the form's Enter handling. All shared state lives on the passed frmProdutos, mainly
' txtLeitura and intAccao.
Option Strict Off
Option Explicit On

Imports BradaRo.Dortano.Logistica.PDA.UI.wsLogisticaDortano
Imports System.Windows.Forms

Module mdProdutos

    'Passos e atalhos do ecrã
    Public Const PRO_ACCAO_PRODUTO As Integer = 1
    Public Const PRO_ATALHO_LIMPAR As String = "L"
    Public Const PRO_ATALHO_SAIR As String = "S"

    'Tratamento da leitura
    'funcao que valida aquilo que foi lido ou escrito, assim como executar funcoes
    Public Sub PRO_ValidaLeitura(ByVal oProdutos As frmProdutos)
        'Objecto de retorno
        Dim sttStock As New wsLogisticaDortano.sttResultadoOperacao
        ' Dataset onde colocar uma leitura
        Dim dtLeitura As New DataSet

        'Valida Leitura ...................
        oProdutos.txtLeitura.Text = UCase(RTrim(LTrim(oProdutos.txtLeitura.Text)))
        'se nao for igual a vazio
        If oProdutos.txtLeitura.Text <> "" Then
            'Caracter de função
            If Len(oProdutos.txtLeitura.Text) = 1 And Not IsNumeric(oProdutos.txtLeitura.Text) Then
                ' A single non-numeric character is treated as a shortcut. Only "S" and "L" act,
                ' and any other letter is erased. A single digit such as "7" fails the IsNumeric
                ' test, so it goes to the product lookup instead.
                If oProdutos.txtLeitura.Text = PRO_ATALHO_SAIR Or oProdutos.txtLeitura.Text = PRO_ATALHO_LIMPAR Then
                    Call PRO_TrataFuncao(oProdutos.txtLeitura.Text, oProdutos)
                Else
                    oProdutos.txtLeitura.Text = ""
                End If
                oProdutos.txtLeitura.SelectAll()
                Cursor.Current = Cursors.Default
                Exit Sub
            Else
                ' Codes are looked up only while the screen is in product mode. Clearing with "L"
                ' does not change intAccao.
                If oProdutos.intAccao = PRO_ACCAO_PRODUTO Then

                    'key
                    ' An empty table, not Nothing: Mono's DataGrid fails when the focus leaves it unbound.
                    oProdutos.GrelhaProdutos.DataSource = New DataTable
                    sttStock = wsServicoLogisticaDortano.PRO_ValidaProduto(gstrUtilizador, gstrPalavraChave, oProdutos.txtLeitura.Text, oProdutos.strDescProduto1, oProdutos.strDescProduto2, oProdutos.strDescProduto3, dtLeitura)

                    ' On Cancelado or Excepcao the grid stays bound to the empty table, and the
                    ' message label is left untouched.
                    If sttStock.Resultado = ResultadoOperacao.Sucesso Then
                        oProdutos.GrelhaProdutos.DataSource = dtLeitura.Tables(0)
                        Call PRO_GrelhaProdutosAplicaEstilo(oProdutos)
                        ' The Integer 1 reaches the String parameter as "1" under Option Strict
                        ' Off. It matches the third branch there because "S" and "L" are compared
                        ' first.
                        Call PRO_TrataFuncao(PRO_ACCAO_PRODUTO, oProdutos)
                        Call PRO_MostraMensagem(oProdutos.txtLeitura.Text & " - " & oProdutos.strDescProduto1 & " " & oProdutos.strDescProduto2 & " " & oProdutos.strDescProduto3, enu_TIPOMSG.intSucesso, oProdutos)
                    ElseIf sttStock.Resultado = ResultadoOperacao.Cancelado Then
                        MsgBox(PreparaCancelado(sttStock.Mensagem), MsgBoxStyle.Critical, gstrTitulo)
                    ElseIf sttStock.Resultado = ResultadoOperacao.Excepcao Then
                        MsgBox(PreparaExcepcao(sttStock.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)
                    End If
                    oProdutos.txtLeitura.SelectAll()
                End If
            End If
        End If
    End Sub

    'Mensagem
    Public Sub PRO_MostraMensagem(ByVal strMsg As String, ByVal intTipoMsg As enu_TIPOMSG, ByVal oProdutos As frmProdutos)
        oProdutos.lblMensagem.Text = strMsg
        ' An empty message clears the label and keeps its previous colour. Only errors also raise
        ' a blocking message box.
        If strMsg <> "" Then
            If intTipoMsg = enu_TIPOMSG.intErro Then
                oProdutos.lblMensagem.ForeColor = System.Drawing.Color.Red
                MsgBox(strMsg, MsgBoxStyle.Critical, gstrTitulo)
            ElseIf intTipoMsg = enu_TIPOMSG.intAlerta Then
                oProdutos.lblMensagem.ForeColor = System.Drawing.Color.Yellow
            ElseIf intTipoMsg = enu_TIPOMSG.intSucesso Then
                oProdutos.lblMensagem.ForeColor = System.Drawing.Color.Green
            End If
        End If

    End Sub

    'tratamento das funcoes
    Public Sub PRO_TrataFuncao(ByVal strFuncao As String, ByVal oProdutos As frmProdutos)
        'sair
        If strFuncao = PRO_ATALHO_SAIR Then
            ' Closes the form directly. Any further handling of the form after this call runs on a
            ' closing form.
            oProdutos.Close()
            'limpar
        ElseIf strFuncao = PRO_ATALHO_LIMPAR Then
            Call PRO_LimpaCampos(oProdutos)
            'key
        ElseIf strFuncao = PRO_ACCAO_PRODUTO Then
            oProdutos.lblLeitura.Text = "Produto"
            oProdutos.intAccao = PRO_ACCAO_PRODUTO
            oProdutos.picSel.Visible = True
        End If

    End Sub

    'tratamento de limpeza de campos
    Public Sub PRO_LimpaCampos(ByVal oProdutos As frmProdutos)
        oProdutos.txtLeitura.Text = ""
        oProdutos.lblLeitura.Text = "Produto"
        oProdutos.picSel.Visible = True
        ' Binds an empty table rather than clearing the source, matching how PRO_ValidaLeitura
        ' resets the grid.
        oProdutos.GrelhaProdutos.DataSource = New DataTable
        oProdutos.lblMensagem.Text = ""
    End Sub

#Region "Selecção"

    Public Sub PRO_MostraSeleccao(ByVal oProdutos As frmProdutos)
        Dim sttResultado As New wsLogisticaDortano.sttResultadoOperacao
        Dim dtsResultado As New DataSet

        ' The length is checked on the raw text. A search term padded with spaces, such as "a  ",
        ' passes the three-character test.
        If oProdutos.txtLeitura.Text.Length < 3 Then
            MsgBox("Deve inserir um critério de pesquisa com pelo menos três caracteres!", MsgBoxStyle.Information, gstrTitulo)
            GoTo Fim
        End If

        sttResultado = wsServicoLogisticaDortano.PRO_ObtemDadosSeleccao(gstrUtilizador, gstrPalavraChave, oProdutos.txtLeitura.Text, dtsResultado)


        If sttResultado.Resultado = ResultadoOperacao.Sucesso Then
            ' Runs as a modal dialog and is disposed explicitly, because ShowDialog does not free
            ' the form when it closes.
            Dim frmSel As New frmSel
            frmSel.dtSeleccao = dtsResultado.Tables(0)
            frmSel.ShowDialog()
            frmSel.Dispose()

            ' A non-empty strRetorna after the dialog is treated as the chosen code. An empty one
            ' clears the input and returns focus to it.
            If strRetorna <> "" Then
                oProdutos.txtLeitura.Text = Trim(strRetorna)
                ' Replays the Enter key, so a picked code goes through the same key handling as a
                ' typed or scanned one.
                oProdutos.frmProdutos_KeyDown(Nothing, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
                oProdutos.Show()
                oProdutos.Focus()
                oProdutos.txtLeitura.Focus()
            Else
                oProdutos.txtLeitura.Text = ""
                oProdutos.Show()
                oProdutos.Focus()
                oProdutos.txtLeitura.Focus()
            End If
        ElseIf sttResultado.Resultado = ResultadoOperacao.Cancelado Then
            MsgBox(PreparaCancelado(sttResultado.Mensagem), MsgBoxStyle.Critical, gstrTitulo)
        ElseIf sttResultado.Resultado = ResultadoOperacao.Excepcao Then
            MsgBox(PreparaExcepcao(sttResultado.DetalheExcepcao), MsgBoxStyle.Critical, gstrTitulo)
        End If
Fim:
        ' Reached on every path, including the short-search jump, so the input is always selected
        ' and ready for the next entry.
        oProdutos.txtLeitura.SelectAll()

    End Sub

#End Region

    Public Sub PRO_GrelhaProdutosAplicaEstilo(ByVal oProdutos As frmProdutos)

        Dim g As Graphics = oProdutos.GrelhaProdutos.CreateGraphics
        Dim dtb As DataTable = Nothing
        Dim ts As DataGridTableStyle = New DataGridTableStyle
        Dim tcs1 As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim tcs2 As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim tcs3 As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim tcs4 As DataGridTextBoxColumn = New DataGridTextBoxColumn
        Dim tcs5 As DataGridTextBoxColumn = New DataGridTextBoxColumn

        ' DirectCast requires the grid to be bound to a DataTable, so this runs only after the
        ' service's first table is bound. Setting MappingName to that table's name is what makes
        ' the DataGrid apply this style to it.
        dtb = DirectCast(oProdutos.GrelhaProdutos.DataSource, DataTable)
        ts.MappingName = dtb.TableName

        ' Five fixed columns totalling 260 pixels in width: 40, 50, 60, 50 and 60. Each
        ' MappingName must match a column name in the returned table for that column to show.
        tcs1.HeaderText = "Arm."
        tcs1.MappingName = "Arm"
        tcs1.Width = 40

        tcs2.HeaderText = "Local"
        tcs2.MappingName = "Local"
        tcs2.Width = 50

        tcs3.HeaderText = "Lote"
        tcs3.MappingName = "Lote"
        tcs3.Width = 60

        tcs4.HeaderText = "Qtd."
        tcs4.MappingName = "Qtd"
        tcs4.Width = 50

        tcs5.HeaderText = "Validade"
        tcs5.MappingName = "DataValidade"
        tcs5.Width = 60

        'Adiciona as colunas a grelha
        ts.GridColumnStyles.Add(tcs1)
        ts.GridColumnStyles.Add(tcs2)
        ts.GridColumnStyles.Add(tcs3)
        ts.GridColumnStyles.Add(tcs4)
        ts.GridColumnStyles.Add(tcs5)

        ' Clearing first keeps exactly one style, so repeated lookups do not add a second style
        ' mapped to the same table name.
        oProdutos.GrelhaProdutos.TableStyles.Clear()
        oProdutos.GrelhaProdutos.TableStyles.Add(ts)
        g.Dispose()

    End Sub

End Module
