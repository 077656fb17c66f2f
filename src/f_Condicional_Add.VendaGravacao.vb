' Records items delivered to a client on a conditional basis, as rows of grdProd: each row holds a
' delivered (Entregue) and a returned (Devolvido) quantity, and the quantity sold is their
' difference. Product lookup fills a row from the produtos table, and totals are computed by the
' sales form's shared routine. Saving writes a CondicionalC header and rebuilds its CondicionalI
' items, which are linked by "CDC-" plus the header key. Invoicing needs a saved header, found
' through lblID. It marks that header Faturada, writes back the returned quantities, and copies
' each line with a nonzero quantity into f_Vendas_Add.
Imports MySql.Data.MySqlClient

Partial Public Class f_Condicional_Add
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Groups a fiscal operation's description, two CFOP codes, two type strings and two flags into
    ''' one value.
    ''' </summary>
    Public Structure tyOperacao
        Dim Descricao As String
        Dim CFOP_N As String
        Dim CFOP_ST As String
        Dim TipoES As String
        Dim TipoNF As String
        Dim TributaNF As Boolean
        Dim NFReferenciada As Boolean
    End Structure

    ''' <summary>
    ''' Groups a client's identification, contact and address fields into one value, all held as
    ''' strings except none.
    ''' </summary>
    Public Structure tyClientes
        Dim Nome As String
        Dim NomeFantasia As String
        Dim Telefone As String
        Dim CPF As String
        Dim InscEst As String
        Dim Endereco As String
        Dim End_Numero As String
        Dim End_Complemento As String
        Dim End_Bairro As String
        Dim End_Municipio As String
        Dim Municipio_Cod As String
        Dim End_UF As String
        Dim End_CEP As String
        Dim E_mail As String
    End Structure

    'Variáveis

    Private Sub cmdClientesAdd_Click(sender As Object, e As EventArgs) Handles cmdClientesAdd.Click
        ' Show followed by Select opens the client registration form, or brings it to the front if
        ' it is already open.
        f_Clientes_Cad.Show()
        f_Clientes_Cad.Select()
    End Sub

    ''' <summary>
    ''' The grid reuses one editing TextBox across cells, so each handler is removed before it is
    ''' added. Without the removal, every edit would attach one more copy and a key would be
    ''' processed several times.
    ''' </summary>
    Private Sub grdProd_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles grdProd.EditingControlShowing

        Dim varCol As Integer = grdProd.CurrentCell.ColumnIndex
        Dim varNomeCol As String = grdProd.Columns(varCol).Name

        If varNomeCol = "Quantidade" Or varNomeCol = "ValorUnitario" Or varNomeCol = "Desconto" Then
            Dim txt As TextBox = CType(e.Control, TextBox)
            ' RemoveHandler with a fresh delegate still matches, because delegates to the same
            ' method on the same instance compare equal.
            RemoveHandler txt.KeyPress, New KeyPressEventHandler(AddressOf txtEdit_Keypress)
            AddHandler txt.KeyPress, New KeyPressEventHandler(AddressOf txtEdit_Keypress)
        End If

        If varNomeCol = "CodigoProduto" Or varNomeCol = "CodBarras" Then
            Dim txt As TextBox = CType(e.Control, TextBox)
            RemoveHandler txt.KeyPress, New KeyPressEventHandler(AddressOf txtEventosKey_Keypress)
            AddHandler txt.KeyPress, New KeyPressEventHandler(AddressOf txtEventosKey_Keypress)

            RemoveHandler txt.KeyDown, New KeyEventHandler(AddressOf grdProd_KeyDown)
            AddHandler txt.KeyDown, New KeyEventHandler(AddressOf grdProd_KeyDown)
        End If

    End Sub

    ''' <summary>
    ''' Accepts only digits, backspace (Chr(8)), period and comma, and suppresses every other key by
    ''' setting Handled.
    ''' </summary>
    Private Sub txtEdit_Keypress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        If IsNumeric(e.KeyChar.ToString) Or e.KeyChar = Chr(8) Or e.KeyChar = "." Or e.KeyChar = "," Then
            If e.KeyChar = "." Then
                ' A period is turned into a comma, the decimal separator used in values such as
                ' "0,00"; typing "2.5" yields "2,5".
                e.KeyChar = ","
            End If
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles the quantity prefix typed in a code cell. If the user types "3" and then "*",
    ''' Quantidade becomes 3 and the editor text and CodBarras are cleared. Procura_Produto later
    ''' reads that Quantidade as the delivered amount.
    ''' </summary>
    Private Sub txtEventosKey_Keypress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar.ToString = "*" Then
            Dim varText As String
            ' sender is an Object, so .text is resolved by late binding on the editing TextBox.
            varText = sender.text
            If Not IsNumeric(varText) Then
                ' Text that is not numeric, including empty text, gives a quantity of 1.
                varText = "1"
            End If
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varText
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = ""
            sender.text = ""
            e.Handled = True
        End If
    End Sub

    Private Sub cmdMinimizar_Click(sender As Object, e As EventArgs) Handles cmdMinimizar.Click
        ' Minimizes the form through Efect_Form instead of setting WindowState directly.
        Efect_Form(Me, "Minimize", "D")
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's corner, which is shared with MouseMove and
    ''' MouseUp. With Left at 100 and the cursor at X 130, mousex is 30.
    ''' </summary>
    Private Sub barTitulo_MouseDown(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove
        If drag Then
            ' Keeps the stored offset while dragging: if the cursor moves to X 200, Left becomes
            ' 200 - 30 = 170.
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub barTitulo_MouseUp(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseUp
        ' Ends the drag so that later mouse moves over the bar no longer move the form.
        drag = False
    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles cmdGravar.Click
        ' The cancel button is clicked only after a successful save, so a failed validation or
        ' save leaves the typed data in place.
        If Grava_Registro() Then
            cmdCancelar.PerformClick()
        End If
    End Sub

    Private Sub cmdTassociada_Click(sender As Object, e As EventArgs) Handles cmdTassociada.Click
        ' Opens f_Condicional_Mais, or brings it to the front.
        f_Condicional_Mais.Show()
        f_Condicional_Mais.Select()
    End Sub

    Private Sub cmdProdutosAdd_Click(sender As Object, e As EventArgs) Handles cmdProdutosAdd.Click
        ' Opens the product form, or brings it to the front.
        f_Produtos.Show()
        f_Produtos.Select()
    End Sub

    ''' <summary>
    ''' Stops the user from leaving a blank line behind. If the row above the new selection has no
    ''' description, the current cell moves back to that row's column 2 and editing starts. The Try
    ''' also absorbs the case where CurrentRow is Nothing.
    ''' </summary>
    Private Sub grdProd_SelectionChanged(sender As Object, e As EventArgs) Handles grdProd.SelectionChanged
        Try
            If grdProd.CurrentRow.Index > 0 Then
                If grdProd.Rows(grdProd.CurrentRow.Index - 1).Cells("Descricao").FormattedValue.ToString = "" Then
                    grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index - 1).Cells(2)
                    grdProd.BeginEdit(True)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking a code column calls Config_VeltaTia with key VendaTipoCodigoPadrao, the kind
    ''' of code that column holds and the current store. The Estoque column opens the inventory form
    ''' instead.
    ''' </summary>
    Private Sub grdProd_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProd.CellDoubleClick
        Dim varCol As Integer = grdProd.CurrentCell.ColumnIndex
        Dim varNomeCol As String = grdProd.Columns(varCol).Name

        If varNomeCol = "CodigoProduto" Then
            Config_VeltaTia("VendaTipoCodigoPadrao", "CodigoProduto", True, True, varVG_Empresa.CodigoLoja, "")
        End If
        If varNomeCol = "CodBarras" Then
            Config_VeltaTia("VendaTipoCodigoPadrao", "CodigoBarras", True, True, varVG_Empresa.CodigoLoja, "")
        End If

        If varNomeCol = "Estoque" Then
            f_ProdutosInventarios.Show()
            f_ProdutosInventarios.Select()
        End If

    End Sub

    ''' <summary>
    ''' Invoices the condicional. After the user confirms, the header found by lblID is marked
    ''' Faturada with today's date, and only then is the sales form filled. An empty lblID or a
    ''' missing header shows a message and stops before the sales form is touched.
    ''' </summary>
    Private Sub cmdVender_Click(sender As Object, e As EventArgs) Handles cmdVender.Click
        Dim varOp As MsgBoxResult = MsgBox("Deseja fechar e faturar esta condicional ?", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Confirmação")
        If varOp = MsgBoxResult.No Then Exit Sub
        Dim varSqL As String = "Select * from CondicionalC Where Id_Chave = @Id_Chave;"
        Dim adp As New MySqlDataAdapter(varSqL, ADOCom)
        adp.SelectCommand.Parameters.AddWithValue("@Id_Chave", lblID.Text)
        Dim tab As New DataTable
        ' The command builder derives the UPDATE statement from the SELECT, and GetUpdateCommand
        ' forces it to be built before Update runs.
        Dim cb As New MySqlCommandBuilder(adp)
        adp.Fill(tab)
        Dim row As DataRow
        If tab.Rows.Count > 0 Then
            row = tab.Rows(0)
        Else
            MsgBox("Problemas na gravação.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        row("Situacao") = "Faturada"
        ' The date is stored as a "yyyy-MM-dd" string, for example "2024-03-05" style text, not as
        ' a Date value.
        row("DataFaturamento") = Format(Date.Now, "yyyy-MM-dd")
        cb.GetUpdateCommand()
        adp.Update(tab)

        ' The sales form is cleared through its cancel button first, so no earlier sale's lines
        ' mix with the copied ones.
        f_Vendas_Add.Show()
        f_Vendas_Add.cmdCancelar.PerformClick()
        f_Vendas_Add.txtCliente.Text = txtCliente.Text
        ' Procura_Cliente is run after the client code is copied, so the sales form resolves that
        ' client itself.
        f_Vendas_Add.Procura_Cliente(1)
        ' The vendor is copied only when the vendor frame is visible on this form.
        If fraVendedor.Visible = True Then
            f_Vendas_Add.cboVendedor.Text = cboVendedor.Text
        End If

        Dim varLinha As Integer = 0
        For i = 0 To grdProd.Rows.Count - 1
            ' Rows without a description, such as the grid's blank new row or a failed lookup, are
            ' skipped both for write-back and for copying.
            If grdProd.Rows(i).Cells("Descricao").FormattedValue.ToString <> "" Then
                Dim vCodigo As String = grdProd.Rows(i).Cells("CodigoProduto").FormattedValue.ToString
                Dim vDevolvido As String = grdProd.Rows(i).Cells("Devolvido").FormattedValue.ToString

                ' Looks up the stored item by reference "CDC-" plus lblID and by product code, so
                ' the Devolvido value typed in the grid is saved even if the user never pressed
                ' Save.
                varSqL = "Select * from CondicionalI Where Id_Referencia = @Id_Referencia and CodigoProduto = @CodigoProduto ;"
                Dim adpI As New MySqlDataAdapter(varSqL, ADOCom)
                adpI.SelectCommand.Parameters.AddWithValue("@Id_Referencia", "CDC-" & lblID.Text)
                adpI.SelectCommand.Parameters.AddWithValue("@CodigoProduto", vCodigo)
                Dim tabI As New DataTable
                Dim cbI As New MySqlCommandBuilder(adpI)
                adpI.Fill(tabI)

                If tabI.Rows.Count > 0 Then
                    row = tabI.Rows(0)
                    row("Devolvido") = vDevolvido
                    cbI.GetUpdateCommand()
                    adpI.Update(tabI)
                End If

                ' A line whose quantity is "0" is not sold. With Entregue 3 and Devolvido 3,
                ' Calcula_Total sets Quantidade to 0 and the line is skipped; with Devolvido 1,
                ' "2" is copied.
                If grdProd.Rows(i).Cells("Quantidade").FormattedValue.ToString <> "0" Then
                    ' varLinha counts only the copied rows, so skipped rows leave no gaps in the
                    ' sale grid. The code is set and looked up before quantity, discount and total
                    ' are written.
                    ' O Mono não guarda valores postos na linha nova da grade: ela é criada antes.
                    If f_Vendas_Add.grdProd.Rows(varLinha).IsNewRow Then f_Vendas_Add.grdProd.Rows.Add() : f_Vendas_Add.grdProd.CurrentCell = f_Vendas_Add.grdProd.Rows(varLinha).Cells(1)
                    f_Vendas_Add.grdProd.Rows(varLinha).Cells("CodigoProduto").Value = grdProd.Rows(i).Cells("CodigoProduto").FormattedValue.ToString
                    f_Vendas_Add.Procura_Produto()
                    f_Vendas_Add.grdProd.Rows(varLinha).Cells("Quantidade").Value = grdProd.Rows(i).Cells("Quantidade").FormattedValue.ToString
                    f_Vendas_Add.grdProd.Rows(varLinha).Cells("Desconto").Value = grdProd.Rows(i).Cells("Desconto").FormattedValue.ToString
                    f_Vendas_Add.grdProd.Rows(varLinha).Cells("Total").Value = grdProd.Rows(i).Cells("Total").FormattedValue.ToString
                    ' After each copy, the sales grid's current cell is put back on its last row,
                    ' column 1, ready for the next line.
                    f_Vendas_Add.grdProd.CurrentCell = f_Vendas_Add.grdProd.Rows(f_Vendas_Add.grdProd.Rows.Count - 1).Cells(1)
                    varLinha = varLinha + 1
                End If
            End If
        Next
        ' Totals of the sales form are recalculated once, after all lines are in.
        f_Vendas_Add.Calcula_Total(True, True)
        f_Vendas_Add.Select()
    End Sub

    Private Sub grdProd_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdProd.CellValueChanged
        ' Every cell change re-runs CalculaPecas, including changes made by code such as
        ' Calcula_Total writing Quantidade.
        CalculaPecas()
    End Sub

    Private Sub Carrega_Vendedores()
        ' Users whose Ativo is '0' are excluded; users with a null Ativo are included.
        Dim varSQL As String = "Select * from usuarios Where Ativo <> '0' or Ativo is null ;"
        Dim ADOAdp As New MySqlDataAdapter(varSQL, ADOCom)
        Dim ADOTabela As New DataTable
        ADOAdp.Fill(ADOTabela)
        ' Each item is the name, a run of spaces and "◘", followed by the user code. The spaces
        ' push the code out of the visible width, and Procura_Vendedor splits at "◘".
        Dim varSeparador As String = "                                            ◘"
        cboVendedor.Items.Clear()
        For i = 0 To ADOTabela.Rows.Count - 1
            cboVendedor.Items.Add(ADOTabela.Rows(i).Item("Nome").ToString & varSeparador & ADOTabela.Rows(i).Item("Codigo").ToString)
        Next
    End Sub

    ''' <summary>
    ''' Selects the first vendor item that contains varNome as a substring and puts the text after
    ''' "◘" (up to 100 characters) into lblCodVendedor. For "Ana   ◘12", the code is "12".
    ''' </summary>
    Private Sub Procura_Vendedor(ByVal varNome As String)
        For i = 0 To cboVendedor.Items.Count - 1
            If InStr(cboVendedor.Items(i).ToString, varNome) Then
                lblCodVendedor.Text = Mid(cboVendedor.Items(i).ToString, InStr(cboVendedor.Items(i).ToString, "◘") + 1, 100)
                ' SelectedIndex is set only when the text differs. When this is called from
                ' SelectedIndexChanged, the text already matches, so the event is not raised again
                ' in a loop.
                If cboVendedor.Text <> varNome Then
                    cboVendedor.SelectedIndex = i
                End If
                Exit For
            End If
        Next
    End Sub

    Private Sub cboVendedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendedor.SelectedIndexChanged
        Procura_Vendedor(cboVendedor.Text)
    End Sub

    Private Sub cmdCCFind_Click(sender As Object, e As EventArgs) Handles cmdCCFind.Click
        f_Caixa_CC_Find.Show()
        ' varTela is set after Show and tells the finder which screen opened it.
        f_Caixa_CC_Find.varTela = "condicional_add"
        f_Caixa_CC_Find.Select()
    End Sub

    Private Sub txtCCusto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCCusto.KeyDown
        ' Enter triggers the cost-center lookup, and leaving the field does the same, so both
        ' paths fill lblCentroCusto.
        If e.KeyCode = Keys.Return Then
            Procura_CCusto()
        End If
    End Sub

    Private Sub txtCCusto_LostFocus(sender As Object, e As EventArgs) Handles txtCCusto.LostFocus
        Procura_CCusto()
    End Sub

    Public Sub Procura_CCusto()
        ' The label is cleared first, so an empty or unknown code leaves it blank.
        lblCentroCusto.Text = ""
        If txtCCusto.Text = "" Then Exit Sub
        ' Only numeric input is reformatted by PNFormataSubGrupo before the query; other text is
        ' searched as typed.
        If IsNumeric(txtCCusto.Text) Then txtCCusto.Text = PNFormataSubGrupo(txtCCusto.Text)
        Dim varSQL As String = "Select * from centrocusto Where Codigo = @Codigo;"
        Dim ADOAdp As New MySqlDataAdapter(varSQL, ADOCom)
        ADOAdp.SelectCommand.Parameters.AddWithValue("@Codigo", txtCCusto.Text)
        Dim ADOTabela As New DataTable
        ADOAdp.Fill(ADOTabela)
        If ADOTabela.Rows.Count > 0 Then
            lblCentroCusto.Text = ADOTabela.Rows(0).Item("Descricao").ToString
        End If
    End Sub

    Private Sub grdProd_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles grdProd.CellBeginEdit

        Dim varCol As Integer = e.ColumnIndex
        Dim varNomeCol As String = grdProd.Columns(varCol).Name

        ' Editing the unit price requires the VendaValorItem access right. If Usuario_Acesso
        ' refuses it, the edit is cancelled and the cell keeps its value.
        If varNomeCol = "ValorUnitario" Then
            Dim varNoAcesso As String = "VendaValorItem"
            Dim ret As Integer = 1
            If Not Usuario_Acesso(varNoAcesso, ret, varSNO.S, "") Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub picIcone_Click(sender As Object, e As EventArgs) Handles picIcone.Click
        ' Exports the form to HTML, builds a PDF from the PDF2-Modelo.html template in the
        ' application folder, and opens the file with the same name and a .pdf extension.
        ExpForm_to_HTML(Me)

        Dim varOrigem As String = "\Relatorios\PDF2-Modelo.html"
        varOrigem = App_Path() & varOrigem
        Dim varPDF As New Veltatia_PDF_Form
        varPDF.GeraPDF(Me, varOrigem)
        Abre_Documento(varOrigem.Replace(".html", ".pdf"))
    End Sub

#Region "Totais, produtos, gravação e impressão"

    ''' <summary>
    ''' A quantidade vendida de cada item é a entregue menos a devolvida; depois os totais são
    ''' refeitos como nas outras telas de venda.
    ''' </summary>
    Public Sub Calcula_Total(ByVal varRecalculaItens As Boolean, ByVal varRecalculaDesconto As Boolean)
        ' Rows whose Entregue is not numeric keep their Quantidade. For the others, Entregue 5
        ' with Devolvido 2 gives 3, and Entregue 5 with a blank Devolvido gives 5.
        For I As Integer = 0 To grdProd.RowCount - 1
            If IsNumeric(grdProd.Rows(I).Cells("Entregue").FormattedValue.ToString) Then
                Dim varDevolvido As Double = 0
                If IsNumeric(grdProd.Rows(I).Cells("Devolvido").FormattedValue.ToString) Then varDevolvido = CDbl(grdProd.Rows(I).Cells("Devolvido").FormattedValue.ToString)
                grdProd.Rows(I).Cells("Quantidade").Value = CDbl(grdProd.Rows(I).Cells("Entregue").FormattedValue.ToString) - varDevolvido
            End If
        Next
        ' Item and discount totals come from the sales form's Calcula_TotalGrade, applied to this
        ' grid and these labels, so both screens follow the same total rules.
        f_Vendas_Add.Calcula_TotalGrade(grdProd, varRecalculaItens, varRecalculaDesconto, lblTotalFinal, lblDescontoItens, txtDesconto)
    End Sub

    ''' <summary>
    ''' Preenche a linha atual com o produto de CodigoProduto (descrição, unidade, preço de venda e
    ''' estoque da loja). A quantidade entregue vem da quantidade digitada ("3*") ou é 1.
    ''' </summary>
    Public Sub Procura_Produto()
        ' Code, barcode and delivered amount are read before the row is cleared below; otherwise
        ' the clear would lose them.
        Dim varProd As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString
        Dim varCodBarras As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").FormattedValue.ToString
        Dim varEntregue As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Entregue").FormattedValue.ToString
        If Not IsNumeric(varEntregue) Then varEntregue = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").FormattedValue.ToString
        If Not IsNumeric(varEntregue) Then varEntregue = "1"

        ' Every cell is emptied so that nothing from a previous product remains; only the barcode
        ' is restored right after.
        For i As Integer = 0 To grdProd.Columns.Count - 1
            grdProd.Rows(grdProd.CurrentRow.Index).Cells(i).Value = ""
        Next
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = varCodBarras

        ' A numeric code is padded to six digits: "42" becomes "000042".
        If IsNumeric(varProd) Then varProd = Format(varProd * 1, "000000")
        ' An emptied code leaves the row blank and only refreshes the totals.
        If varProd = "" Then
            Calcula_Total(True, True)
            Exit Sub
        End If

        ' Na última linha entra uma nova para o próximo item.
        If grdProd.CurrentRow.Index = grdProd.Rows.Count - 1 Then
            grdProd.Rows.Add()
            grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index - 1).Cells(1)
        End If
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = varProd

        ' When the product is not found, the row keeps just its code and barcode, and totals are
        ' not recalculated.
        Dim varDa As New MySqlDataAdapter("Select * from produtos Where CodigoProduto = @CodigoProduto;", ADOCom)
        varDa.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varProd)
        Dim varDt As New DataTable
        varDa.Fill(varDt)
        If varDt.Rows.Count > 0 Then
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Value = varDt.Rows(0).Item("Descricao").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Unidade").Value = varDt.Rows(0).Item("Unidade").ToString
            ' The price starts at "0,00" and is replaced by the formatted PrecoVenda only when
            ' that value is numeric.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = "0,00"
            If IsNumeric(varDt.Rows(0).Item("PrecoVenda").ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatMoeda(varDt.Rows(0).Item("PrecoVenda").ToString, "")
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = "0"
            ' Stock is read from a per-store column, for example EstQuantidade_2 for store "2". If
            ' that column does not exist, Estoque stays "0".
            If varDt.Columns.Contains("EstQuantidade_" & varVG_Empresa.CodigoLoja) Then
                If IsNumeric(varDt.Rows(0).Item("EstQuantidade_" & varVG_Empresa.CodigoLoja).ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = varDt.Rows(0).Item("EstQuantidade_" & varVG_Empresa.CodigoLoja).ToString
            End If
            ' Entregue gets the amount captured earlier: the old Entregue, else the "*"-typed
            ' Quantidade, else 1.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Entregue").Value = varEntregue
            Calcula_Total(True, True)
        End If
    End Sub

    ''' <summary>
    ''' Grava a condicional "Em Aberto": cabeçalho em CondicionalC (lblID recebe o Id_Chave) e itens
    ''' em CondicionalI ("CDC-" + Id_Chave), como Procura_Venda os lê. Uma condicional já gravada é
    ''' regravada por inteiro.
    ''' </summary>
    Private Function Grava_Registro() As Boolean
        ' Every early exit below returns False, so cmdGravar leaves the form as it is.
        Grava_Registro = False

        ' Both the typed client code and the resolved client name are required.
        If txtCliente.Text = "" Or lblCliente.Text = "" Then
            MsgBox("Necessário selecionar o cliente.", MsgBoxStyle.Information, "Aviso")
            Exit Function
        End If
        Dim varItens As Integer = 0
        ' Only lines with both a code and a description count, and only these are saved later.
        For I As Integer = 0 To grdProd.RowCount - 1
            If grdProd.Rows(I).Cells("CodigoProduto").FormattedValue.ToString <> "" And grdProd.Rows(I).Cells("Descricao").FormattedValue.ToString <> "" Then varItens += 1
        Next
        If varItens = 0 Then
            MsgBox("Nenhum produto lançado.", MsgBoxStyle.Information, "Aviso")
            Exit Function
        End If

        ' One Random instance serves every key generated in this call.
        Dim varT As New Random
        Dim varUsuario As String = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
        Dim varID As String = ""

        ' Loads the header by lblID. When lblID is empty or not found, a new row is created with a
        ' generated key, the store, the user and the "Em Aberto" status; an existing header keeps
        ' its status.
        Dim da As New MySqlDataAdapter("Select * from CondicionalC Where Id_Chave = @Id_Chave;", ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Id_Chave", lblID.Text)
        Dim ds As New DataTable
        Dim cb As New MySqlCommandBuilder(da)
        da.Fill(ds)
        Dim row As DataRow
        If lblID.Text <> "" And ds.Rows.Count > 0 Then
            row = ds.Rows(0)
        Else
            row = ds.NewRow
            ds.Rows.Add(row)
            ' The key joins yyMMdd, HHmmss, the current millisecond and a random number from 0 to
            ' 998.
            varID = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & varT.Next(0, 999)
            row("Id_Chave") = varID
            row("Cabin_Loja") = varVG_Empresa.CodigoLoja
            row("Cabin_Usu") = varUsuario
            row("Situacao") = "Em Aberto"
        End If
        row("CodigoCliente") = txtCliente.Text
        row("CodigoVendedor") = lblCodVendedor.Text
        row("CodigoCentroCusto") = txtCCusto.Text
        row("Observacao") = txtObservacao.Text
        ' DataLimite is cleared and then set only when the date picker is checked, so unchecking
        ' it removes a stored date.
        row("DataLimite") = DBNull.Value
        If cmdDataPrev.Checked Then row("DataLimite") = Format(cmdDataPrev.Value, "yyyy-MM-dd")
        cb.GetUpdateCommand()
        da.Update(ds)
        ' Only for a new header, BD_Id_Chave is given the generated key, and its result becomes
        ' lblID.
        If varID <> "" Then lblID.Text = BD_Id_Chave("CondicionalC", varID)
        ' Without a header id, the function returns False before any item is written.
        If lblID.Text = "" Then Exit Function

        ' All stored items of this condicional are deleted and reinserted from the grid, so lines
        ' removed from the grid disappear from the table too.
        Dim varDel As New MySqlCommand("Delete from CondicionalI Where Id_Referencia = @Id_Referencia", ADOCom)
        varDel.Parameters.AddWithValue("@Id_Referencia", "CDC-" & lblID.Text)
        varDel.ExecuteNonQuery()

        Dim varItem As Integer = 0
        For I As Integer = 0 To grdProd.RowCount - 1
            If grdProd.Rows(I).Cells("CodigoProduto").FormattedValue.ToString <> "" And grdProd.Rows(I).Cells("Descricao").FormattedValue.ToString <> "" Then
                varItem += 1
                ' This query serves only to obtain CondicionalI's columns, so that NewRow and the
                ' command builder's INSERT match the table.
                Dim daI As New MySqlDataAdapter("Select * from CondicionalI Where Id_Chave = 'NovoNovoNovo';", ADOCom)
                Dim dsI As New DataTable
                Dim cbI As New MySqlCommandBuilder(daI)
                daI.Fill(dsI)
                Dim rowI As DataRow = dsI.NewRow
                dsI.Rows.Add(rowI)
                ' Unlike the header key, the item key pads the millisecond and the random part to
                ' three digits each.
                Dim varIDI As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(varT.Next(0, 999), "000")
                rowI("Id_Chave") = varIDI
                rowI("Cabin_Loja") = varVG_Empresa.CodigoLoja
                rowI("Cabin_Usu") = varUsuario
                rowI("Id_Referencia") = "CDC-" & lblID.Text
                ' Items are numbered 1, 2, 3… over the saved lines only, so skipped grid rows
                ' leave no gaps.
                rowI("Item") = varItem
                rowI("CodigoProduto") = grdProd.Rows(I).Cells("CodigoProduto").FormattedValue.ToString
                rowI("Entregue") = grdProd.Rows(I).Cells("Entregue").FormattedValue.ToString
                rowI("Devolvido") = grdProd.Rows(I).Cells("Devolvido").FormattedValue.ToString
                ' A non-numeric price leaves ValorUnitario unset in the new row.
                If IsNumeric(grdProd.Rows(I).Cells("ValorUnitario").FormattedValue.ToString) Then rowI("ValorUnitario") = CDbl(grdProd.Rows(I).Cells("ValorUnitario").FormattedValue.ToString)
                ' The percent sign is stripped, so "10%" is stored as "10". A non-numeric value
                ' leaves PDesconto unset.
                Dim varPDesconto As String = Replace(grdProd.Rows(I).Cells("Desconto").FormattedValue.ToString, "%", "")
                If IsNumeric(varPDesconto) Then rowI("PDesconto") = varPDesconto
                cbI.GetUpdateCommand()
                daI.Update(dsI)
                ' BD_Id_Chave is called for each item, and its result is not used here.
                BD_Id_Chave("CondicionalI", varIDI)
            End If
        Next

        ' The log records the condicional's id and the displayed final total; only after this does
        ' the function return True.
        Grava_Log_M("Condicional", "Gravar", lblID.Text, lblTotalFinal.Text)
        Grava_Registro = True
    End Function

    ''' <summary>
    ''' Imprime o comprovante da condicional pelo modelo PDF2-Condicional.html.
    ''' </summary>
    Private Sub Imprime_Doc_Condicional()
        ' The template must exist at the path resolved by Path_Local; otherwise a message names
        ' the missing file and nothing is printed.
        Dim varArquivo As String = App_Path() & "\Relatorios\Condicional\PDF2-Condicional.html"
        If Not System.IO.File.Exists(Path_Local(varArquivo)) Then
            MsgBox("Falta arquivo : " & varArquivo, MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        Dim varPDF As New Veltatia_PDF_Form
        varPDF.GeraPDF(Me, varArquivo)
        ' The PDF is printed on the printer named by the NFCe-ImpressoraPadrao setting.
        PDF_Print2(varArquivo, Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", ""))
    End Sub

#End Region


End Class
