' Runs the pre-sale screen. It lists saved pre-sales in grdDet using the screen's filters, loads
' one into grdProd, and saves it to pvendac and pvendai. It can also delete a pre-sale, print it,
' or pass it to f_Vendas_Add as a sale. One key links all the pieces: the header's Id_Chave sits
' in lblID, the items are stored under "VDC-" plus that key, and the payment simulation is stored
' under "ORC-" plus it. Grava_Registro must return True before Vender, printing or the reset can
' run, and Vender reads lblID before cmdCancelar clears the screen. A lblSituacao of "9" marks an
' invoiced pre-sale: Vender and Grava_Registro refuse it, and the list hides it unless chkFechados
' is checked.
Imports MySql.Data.MySqlClient
Imports ZenteVio.BancoDados
Imports ZenteVio.AFuncoes


Partial Public Class f_PVenda
    Inherits System.Windows.Forms.Form

#Region " Variáveis e Listas "

    ''' <summary>
    ''' Holds a customer's fields together; cmdCancelar replaces the form's varTyCliente with a new,
    ''' empty instance, so no customer data survives a cancel.
    ''' </summary>
    Structure tyClientes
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

    ''' <summary>
    ''' Groups an operation's description, its two CFOP codes, its entry/exit type and invoice type,
    ''' and two flags: one for taxing the invoice and one for a referenced invoice.
    ''' </summary>
    Structure tyOperacao
        Dim Descricao As String
        Dim CFOP_N As String
        Dim CFOP_ST As String
        Dim TipoES As String
        Dim TipoNF As String
        Dim TributaNF As Boolean
        Dim NFReferenciada As Boolean
    End Structure


#End Region

#Region "Rotinas Gerais"

    ''' <summary>
    ''' Turns the loaded pre-sale into a sale. It opens and clears f_Vendas_Add, copies the
    ''' customer, salesperson, note and each described item, recalculates totals and discount there,
    ''' resets this screen, and loads the pre-sale's payment simulation into f_Pagamentos. cmdVender
    ''' calls it only after Grava_Registro returns True, so the copied data matches what was saved.
    ''' </summary>
    Public Sub Vender()

        Dim StrChavePV As String = ""

        ' "9" is the invoiced state that Procura_Orcamento reads into lblSituacao; a pre-sale in
        ' that state is not sent to a sale again.
        If lblSituacao.Text = "9" Then
            MsgBox("Esta pré-venda já foi faturada.", MsgBoxStyle.Critical, "Aviso")
            Exit Sub
        End If


        f_Vendas_Add.Show()
        f_Vendas_Add.LblGravada.Visible = True
        ' Cancelar runs after Show and before any copying, so the sale screen starts empty and
        ' only this pre-sale's data lands in it.
        f_Vendas_Add.Cancelar()
        f_Vendas_Add.LblPreVenda.Visible = True

        ' LblPreVenda carries this pre-sale's key into the sale screen.
        f_Vendas_Add.LblPreVenda.Text = Me.lblID.Text
        f_Vendas_Add.txtCliente.Text = Me.txtCliente.Text
        ' Procura_Cliente(1) on the sale screen works from the customer code just written into its
        ' txtCliente.
        f_Vendas_Add.Procura_Cliente(1)
        ' An empty salesperson here leaves whatever the sale screen already shows.
        If Me.cboVendedor.Text <> "" Then
            f_Vendas_Add.cboVendedor.Text = Me.cboVendedor.Text
        End If
        f_Vendas_Add.txtObservacao.Text = Me.txtObservacao.Text



        'Pesquisa itens
        Dim x As Integer
        ' Rows keep the same index on both grids, and rows with an empty description are skipped.
        ' Sem edição aberta na grade da venda: no Mono, a linha nova em edição vira linha a mais ao se acrescentarem os itens.
        f_Vendas_Add.grdProd.CancelEdit() : f_Vendas_Add.grdProd.EndEdit()
        For x = 0 To Me.grdProd.Rows.Count - 1
            If Me.grdProd.Rows(x).Cells("Descricao").FormattedValue.ToString <> "" Then
                ' O Mono não guarda valores postos na linha nova da grade: ela é criada antes, como em f_Condicional_Add.
                If f_Vendas_Add.grdProd.Rows(x).IsNewRow Then f_Vendas_Add.grdProd.Rows.Add() : f_Vendas_Add.grdProd.CurrentCell = f_Vendas_Add.grdProd.Rows(x).Cells(1)
                ' The product code goes in first. Procura_Produto on the sale screen is then
                ' called with the current cell on this row's Descricao, and the cell is pointed
                ' there again afterwards. The pre-sale's own complement, quantity, unit price,
                ' discount and total are then written over the row.
                f_Vendas_Add.grdProd.Rows(x).Cells("CodigoProduto").Value = Me.grdProd.Rows(x).Cells("CodigoProduto").FormattedValue.ToString
                f_Vendas_Add.grdProd.CurrentCell = f_Vendas_Add.grdProd.Rows(x).Cells("Descricao")
                f_Vendas_Add.Procura_Produto()
                f_Vendas_Add.grdProd.CurrentCell = f_Vendas_Add.grdProd.Rows(x).Cells("Descricao")
                f_Vendas_Add.grdProd.Rows(x).Cells("Complemento").Value = Me.grdProd.Rows(x).Cells("Complemento").FormattedValue.ToString
                f_Vendas_Add.grdProd.Rows(x).Cells("Quantidade").Value = Me.grdProd.Rows(x).Cells("Quantidade").FormattedValue.ToString
                f_Vendas_Add.grdProd.Rows(x).Cells("ValorUnitario").Value = Me.grdProd.Rows(x).Cells("ValorUnitario").FormattedValue.ToString
                f_Vendas_Add.grdProd.Rows(x).Cells("Desconto").Value = Me.grdProd.Rows(x).Cells("Desconto").FormattedValue.ToString
                f_Vendas_Add.grdProd.Rows(x).Cells("Total").Value = Me.grdProd.Rows(x).Cells("Total").FormattedValue.ToString
                f_Vendas_Add.grdProd.Refresh()
            End If
        Next


        ' Totals are rebuilt only once every item is in. The header discount is set after that,
        ' and Calcula_DescontoRS applies it against the new total.
        f_Vendas_Add.Calcula_Total(True, True)
        f_Vendas_Add.txtDesconto.Text = Me.txtDesconto.Text
        f_Vendas_Add.Calcula_DescontoRS()

        ' Read before cmdCancelar resets this screen, because the payment lookup below still needs
        ' the key.
        StrChavePV = Me.lblID.Text

        Me.cmdCancelar.PerformClick()

        ' f_Pagamentos is switched to "vendas_add" and given the sale screen's final total rather
        ' than this screen's.
        f_Pagamentos.varTela = "vendas_add"
        ' From here to the end of the method, any runtime error is skipped and the next statement
        ' runs.
        On Error Resume Next
        f_Pagamentos.lblValorTotal.Text = f_Vendas_Add.lblTotalFinal.Text
        f_Pagamentos.Show()
        f_Pagamentos.Select()
        ' Loads the payments saved for this pre-sale under "ORC-" plus its key, so the sale starts
        ' from the simulated payments.
        f_Pagamentos.Procura_Pgtos("ORC-" & StrChavePV)

        ' Focus goes back to f_Vendas_Add once f_Pagamentos has been loaded.
        f_Vendas_Add.Select()

    End Sub

    ''' <summary>
    ''' Each filter control re-runs Processa_Orcamentos on change, so grdDet always follows the
    ''' current filters; for the note box, this means one query per keystroke.
    ''' </summary>
    Private Sub lblCliente_TextChanged(sender As Object, e As EventArgs) Handles lblCliente.TextChanged
        Processa_Orcamentos()
    End Sub


    Private Sub cmdDataFim_ValueChanged(sender As Object, e As EventArgs) Handles cmdDataFim.ValueChanged
        Processa_Orcamentos()
    End Sub

    Private Sub cmdDataIni_ValueChanged(sender As Object, e As EventArgs) Handles cmdDataIni.ValueChanged
        Processa_Orcamentos()
    End Sub

    Private Sub txtObservacaoCons_TextChanged(sender As Object, e As EventArgs) Handles txtObservacaoCons.TextChanged
        Processa_Orcamentos()
    End Sub

    ''' <summary>
    ''' Saves first, and only if the save succeeds does it switch the default printer and reset the
    ''' screen. The printer comes from the "NFe-ImpressoraPadrao" setting and is changed only when
    ''' that setting is not empty. The button stays disabled meanwhile, so a second click cannot
    ''' start another save.
    ''' </summary>
    Private Sub cmdImprimirA4_Click(sender As Object, e As EventArgs) Handles cmdImprimirA4.Click
        Dim strImpressora As String

        Me.cmdImprimirA4.Enabled = False

        If Grava_Registro() Then
            strImpressora = Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", "")
            If strImpressora <> "" Then
                DefineImpressoraPadrao(strImpressora)
            End If
            ' DoEvents lets pending window messages run after the printer change and before the
            ' screen is reset.
            Application.DoEvents()

            Me.cmdCancelar.PerformClick()
        End If
        Me.cmdImprimirA4.Enabled = True
    End Sub

    ''' <summary>
    ''' Deletes the pre-sale selected in grdDet, after an access check, a confirmation and a log
    ''' entry, then refreshes the list.
    ''' </summary>
    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click

        Dim T As MsgBoxResult

        Dim StrNomeTab As String, StrChaveExc As String, StrAux As String, StrSQL As String

        ' Requires access level 4 on "PreVenda"; a failed check ends the handler with nothing
        ' changed.
        If Usuario_Acesso("PreVenda", 4, AFuncoes.varSNO.S, "") = False Then Exit Sub

        If Me.grdDet.CurrentRow Is Nothing Then Exit Sub

        ' A selected row without an Id cannot be deleted, and the handler stops quietly.
        If Me.grdDet.Rows(Me.grdDet.CurrentRow.Index).Cells.Item("Id").FormattedValue = "" Then
            Exit Sub
        End If

        ' vbDefaultButton2 makes "No" the default button, so pressing Enter at the prompt does not
        ' delete.
        T = MsgBox("Confirma a exclusão desta pré-venda ?" & vbCrLf, MsgBoxStyle.Question + vbYesNo + vbDefaultButton2, "Confirmação")
        If T = MsgBoxResult.No Then Exit Sub

        StrChaveExc = Me.grdDet.Rows(Me.grdDet.CurrentRow.Index).Cells.Item("Id").FormattedValue
        StrNomeTab = "PreVenda"

        ' The log detail is the customer name followed by " Valor : " and the row's total.
        StrAux = Me.grdDet.Rows(Me.grdDet.CurrentRow.Index).Cells.Item("Cliente").FormattedValue & " Valor : " & _
                 Me.grdDet.Rows(Me.grdDet.CurrentRow.Index).Cells.Item("TotalVenda").FormattedValue

        ' The log entry is written before the rows are removed, while the grid values are still
        ' available.
        Grava_Log_M(StrNomeTab, "Exclusão", StrChaveExc, StrAux)

        ' Header rows are matched on Id_Chave, and items on "VDC-" plus the same key; the key
        ' passes through MySqlHelper.EscapeString before it is joined into the SQL text.
        StrSQL = "Delete from pvendaC Where Id_Chave = '" & MySqlHelper.EscapeString(StrChaveExc) & "'"
        Comando_SQL(StrSQL, False)
        StrSQL = "Delete from pvendaI Where Id_Referencia = 'VDC-" & MySqlHelper.EscapeString(StrChaveExc) & "'"
        Comando_SQL(StrSQL, False)
        ' Refreshing the list drops the deleted row and recalculates LblTotalOrc.
        Me.Processa_Orcamentos()

        Me.LblStatus.Text = ""

    End Sub

    ''' <summary>
    ''' Opens the payment screen for this pre-sale in "orcamento_add" mode with the current final
    ''' total. Its cancel button is pressed so entry starts from blank, and the cursor goes to the
    ''' cash field; any error after On Error Resume Next is skipped.
    ''' </summary>
    Private Sub cmdPagamento_Click(sender As Object, e As EventArgs) Handles cmdPagamento.Click

        f_Pagamentos.Show()
        f_Pagamentos.Select()

        f_Pagamentos.varTela = "orcamento_add"
        On Error Resume Next
        f_Pagamentos.lblValorTotal.Text = Me.lblTotalFinal.Text
        f_Pagamentos.cmdCancelar.PerformClick()
        f_Pagamentos.txtDinheiro.Select()

    End Sub

    ''' <summary>
    ''' Procura_Vendedor runs before the list refresh, which filters on lblCodVendedor when the
    ''' salesperson frame is visible.
    ''' </summary>
    Private Sub cboVendedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendedor.SelectedIndexChanged
        Procura_Vendedor(Me.cboVendedor.Text)
        Processa_Orcamentos()
    End Sub

    ''' <summary>
    ''' Runs only when varVeltaTiaLocal is set. The form is exported to HTML, a PDF is generated
    ''' from the PDF2-Modelo.html template, and the file at the same path ending in ".pdf" is
    ''' opened.
    ''' </summary>
    Private Sub picIcone_Click(sender As Object, e As EventArgs) Handles picIcone.Click

        If varVeltaTiaLocal Then
            Dim StrArqModelo As String
            Dim f As Veltatia_PDF_Form

            Call ExpForm_to_HTML(Me)

            StrArqModelo = App_Path() & "\Relatorios\PDF2-Modelo.html"

            f = New Veltatia_PDF_Form
            f.GeraPDF(Me, StrArqModelo)

            Abre_Documento(StrArqModelo.Replace(".html", ".pdf"))
        End If
    End Sub

    Private Sub txtNumeroPV_TextChanged(sender As Object, e As EventArgs) Handles txtNumeroPV.TextChanged

    End Sub

    ''' <summary>
    ''' Enter copies the typed number into lblID; a number without "." makes Procura_Orcamento look
    ''' it up by Id instead of Id_Chave.
    ''' </summary>
    Private Sub txtNumeroPV_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumeroPV.KeyDown

        If e.KeyCode = Keys.Enter Then
            Me.lblID.Text = Me.txtNumeroPV.Text
            Procura_Orcamento()
        End If
    End Sub

    Private Sub chkFechados_CheckedChanged(sender As Object, e As EventArgs) Handles chkFechados.CheckedChanged

        Processa_Orcamentos()
    End Sub


#End Region

#Region "Totais, consulta, gravação e eventos da tela"

    ''' <summary>
    ''' Totals come from f_Vendas_Add.Calcula_TotalGrade, which works on this form's grid, labels
    ''' and discount box, with both flags passed through unchanged. Each row's discounted unit price
    ''' is then Total divided by Quantidade: for example, a total of 90 for a quantity of 3 gives
    ''' 30. Rows with a zero or non-numeric value keep their previous figure.
    ''' </summary>
    Public Sub Calcula_Total(ByVal varRecalculaItens As Boolean, ByVal varRecalculaDesconto As Boolean)
        f_Vendas_Add.Calcula_TotalGrade(grdProd, varRecalculaItens, varRecalculaDesconto, lblTotalFinal, lblDescontoItens, txtDesconto, lblTotalServicos)
        ' Valor unitário já com o desconto do item.
        For I As Integer = 0 To grdProd.RowCount - 1
            If IsNumeric(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(I).Cells("Total").FormattedValue.ToString) Then
                If CDbl(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString) <> 0 Then grdProd.Rows(I).Cells("ValorUnitDescontado").Value = FormatMoeda(CDbl(grdProd.Rows(I).Cells("Total").FormattedValue.ToString) / CDbl(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString), "")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Puts the cursor on the code cell of the grid's last row, where a new item is typed; any
    ''' error, such as a grid with no rows, is ignored.
    ''' </summary>
    Private Sub Foca_grdProdutos()
        Try
            grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells("CodigoProduto")
            grdProd.Select()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lista as pré-vendas em grdDet com os filtros da tela; sem chkFechados as faturadas
    ''' (Situacao "9") ficam de fora. A coluna Id traz o Id_Chave, que cmdExcluir e
    ''' Procura_Orcamento usam.
    ''' </summary>
    Private Sub Processa_Orcamentos()
        ' DoEvents lets the processing label paint before the query holds the screen.
        LblProcessando.Visible = True
        Application.DoEvents()

        ' An always-true first condition, so each optional filter can be appended starting with
        ' "and".
        Dim Filtro As String = " Where pvendac.Id <> '' "
        If txtCliente.Text <> "" Then Filtro &= " and pvendac.CodigoCliente = @CodigoCliente "
        If txtObservacaoCons.Text <> "" Then Filtro &= " and pvendac.Observacao like @Observacao "
        If cmdDataIni.Checked = True Then Filtro &= " and pvendac.Data >= @DataIni "
        If cmdDataFim.Checked = True Then Filtro &= " and pvendac.Data <= @DataFim "
        ' A null Situacao counts as open, so those pre-sales still show when invoiced ones are
        ' hidden.
        If chkFechados.Checked = False Then Filtro &= " and (pvendac.Situacao <> '9' or pvendac.Situacao is null) "
        ' The salesperson filter applies only when its frame is visible and a name is chosen.
        If fraVendedor.Visible = True And cboVendedor.Text <> "" Then Filtro &= " and pvendac.CodigoVendedor = @CodigoVendedor "
        Filtro &= " Order by pvendac.Data, pvendac.HoraTXT "

        ' The left joins keep pre-sales whose customer or salesperson code has no match; those
        ' rows get empty names.
        Dim Msql As String = "Select pvendac.Id_Chave as Id, pvendac.Numero, pvendac.Data, pvendac.HoraTXT, pvendac.CodigoCliente, pvendac.NomeCliente, pvendac.TotalVenda, pvendac.CodigoVendedor, pvendac.Situacao, pvendac.Observacao, usuarios.nome as Vendedor, Clientes.nome as cliente from pvendac left join Clientes on clientes.codigo = pvendac.codigocliente left join usuarios on usuarios.codigo = pvendac.codigovendedor " & Filtro
        Dim rsADO As New MySqlDataAdapter(Msql, ADOCom)
        ' All five parameters are added every time; one whose clause was not appended is simply
        ' not referenced by the SQL. The note search wraps the text in "%" so it matches anywhere:
        ' "urgente" becomes "%urgente%". Dates are passed as "yyyy-MM-dd" text.
        rsADO.SelectCommand.Parameters.AddWithValue("@CodigoCliente", txtCliente.Text)
        rsADO.SelectCommand.Parameters.AddWithValue("@Observacao", "%" & txtObservacaoCons.Text & "%")
        rsADO.SelectCommand.Parameters.AddWithValue("@DataIni", Format(cmdDataIni.Value, "yyyy-MM-dd"))
        rsADO.SelectCommand.Parameters.AddWithValue("@DataFim", Format(cmdDataFim.Value, "yyyy-MM-dd"))
        rsADO.SelectCommand.Parameters.AddWithValue("@CodigoVendedor", lblCodVendedor.Text)
        ' With AutoGenerateColumns off, grdDet keeps its designed columns, which bind by name to
        ' the query's aliases such as Id and cliente.
        grdDet.AutoGenerateColumns = False
        Dim ADOrs As New DataTable
        rsADO.Fill(ADOrs)
        grdDet.DataSource = ADOrs
        grdDet.Refresh()

        ' Sums TotalVenda over the rows shown, skipping non-numeric cells: for example, 100 and
        ' 50,5 give 150,5, shown in currency format.
        Dim varTotal As Double = 0
        For c As Integer = 0 To grdDet.Rows.Count - 1
            If IsNumeric(grdDet.Rows(c).Cells("TotalVenda").FormattedValue.ToString) Then varTotal += CDbl(grdDet.Rows(c).Cells("TotalVenda").FormattedValue.ToString)
        Next
        LblTotalOrc.Text = FormatCurrency(varTotal)

        LblProcessando.Visible = False
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Abre a pré-venda de lblID (Id_Chave, ou o Id quando não tem ponto): cabeçalho, itens
    ''' ("VDC-" + Id_Chave) e pagamentos ("ORC-" + Id_Chave) na tela de pagamentos.
    ''' </summary>
    Public Function Procura_Orcamento()
        ' The key is kept across the cancel, which resets the screen, and written back so the
        ' lookup below still has it.
        Dim varIdChave As String = lblID.Text
        cmdCancelar.PerformClick()
        lblID.Text = varIdChave

        Dim msql As String = "Select * from pvendac where Id_Chave = @Id;"
        ' Example: "1234" has no ".", so it is searched in the Id column.
        If InStr(lblID.Text, ".") = 0 Then msql = "Select * from pvendac where Id = @Id;"
        Dim rsADO As New MySqlDataAdapter(msql, ADOCom)
        rsADO.SelectCommand.Parameters.AddWithValue("@Id", lblID.Text)
        Dim ADOrs As New DataTable
        rsADO.Fill(ADOrs)
        ' When nothing matches, lblID is cleared and the screen stays in its reset state.
        If ADOrs.Rows.Count = 0 Then
            lblID.Text = ""
            Exit Function
        End If

        ' From here on, lblID holds Id_Chave whichever column matched, so the "VDC-" and "ORC-"
        ' lookups below use that key.
        lblID.Text = ADOrs.Rows(0).Item("Id_Chave").ToString
        lblSituacao.Text = ADOrs.Rows(0).Item("Situacao").ToString
        txtCliente.Text = ADOrs.Rows(0).Item("CodigoCliente").ToString
        ' Procura_Cliente works from the customer code; a saved NomeCliente that is not empty then
        ' replaces the name in txtNome.
        Procura_Cliente()
        If ADOrs.Rows(0).Item("NomeCliente").ToString <> "" Then txtNome.Text = ADOrs.Rows(0).Item("NomeCliente").ToString
        ' The salesperson is stored as a code, so the name is fetched from usuarios and passed to
        ' Procura_Vendedor; nothing happens when no user has that code.
        If ADOrs.Rows(0).Item("CodigoVendedor").ToString <> "" Then
            Dim rsADO1 As New MySqlDataAdapter("Select * from usuarios Where Codigo = @Codigo", ADOCom)
            rsADO1.SelectCommand.Parameters.AddWithValue("@Codigo", ADOrs.Rows(0).Item("CodigoVendedor").ToString)
            Dim ADOrs1 As New DataTable
            rsADO1.Fill(ADOrs1)
            If ADOrs1.Rows.Count > 0 Then Procura_Vendedor(ADOrs1.Rows(0).Item("Nome").ToString)
        End If
        txtObservacao.Text = ADOrs.Rows(0).Item("Observacao").ToString

        ' Items come back in Item order, which is the numbering Grava_Registro writes.
        Dim rsADO2 As New MySqlDataAdapter("Select * from pvendai where Id_Referencia = @Id_Referencia Order by Item;", ADOCom)
        rsADO2.SelectCommand.Parameters.AddWithValue("@Id_Referencia", "VDC-" & lblID.Text)
        Dim ADOrs2 As New DataTable
        rsADO2.Fill(ADOrs2)

        ' Filling starts with the current cell on the first row.
        grdProd.CurrentCell = grdProd.Rows(0).Cells(1)
        For c As Integer = 0 To ADOrs2.Rows.Count - 1
            ' O Mono não guarda valores postos na linha nova da grade: ela é criada antes, sem célula atual na
            ' linha nova. Voltar dela à criada, ainda sem descrição, faria o SelectionChanged abrir edição no
            ' código da criada no meio da troca, e o Mono não a fecha: o código não aparece e, confirmado, apaga a linha.
            If grdProd.Rows(grdProd.Rows.Count - 1).IsNewRow Then grdProd.CurrentCell = Nothing : grdProd.Rows.Add() : grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 2).Cells(1)
            ' The product code is written, Procura_Produto runs for the current row, and then the
            ' stored complement, quantity and unit price follow. The percent discount is stored as
            ' a number, so 10 becomes 10 / 100 = 0,1 and is shown as a percentage.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = ADOrs2.Rows(c).Item("CodigoProduto").ToString
            Procura_Produto()
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Complemento").Value = ADOrs2.Rows(c).Item("DescricaoComplemento").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = ADOrs2.Rows(c).Item("Quantidade").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatMoeda(ADOrs2.Rows(c).Item("ValorUnitario").ToString, "")
            If ADOrs2.Rows(c).Item("PDesconto").ToString <> "" Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value = FormatPercent(CDbl(ADOrs2.Rows(c).Item("PDesconto").ToString) / 100)
            End If
            ' Moving to the last row, which is the grid's new row, makes the next pass create a
            ' fresh row before writing into it.
            grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(1)
        Next
        ' Totals are recalculated once, after all items are in.
        Calcula_Total(True, True)

        ' The header discount is applied only when it is numeric and above zero; otherwise
        ' txtDesconto keeps the "0,00" set by the cancel.
        If IsNumeric(ADOrs.Rows(0).Item("Desconto").ToString) Then
            If CDbl(ADOrs.Rows(0).Item("Desconto").ToString) > 0 Then
                txtDesconto.Text = Format(CDbl(ADOrs.Rows(0).Item("Desconto").ToString), "0.00")
                Calcula_DescontoRS()
            End If
        End If

        ' These controls mark a loaded pre-sale, and cmdVender becomes available to send it to a
        ' sale.
        LblEditada.Visible = True
        cmdDuplicar.Visible = True
        cmdVender.Visible = True

        ' The payment simulation saved under "ORC-" plus the key is loaded into f_Pagamentos,
        ' which is shown for it.
        f_Pagamentos.Show()
        f_Pagamentos.Select()
        f_Pagamentos.Procura_Pgtos("ORC-" & lblID.Text)
    End Function

    ''' <summary>
    ''' Grava a pré-venda em aberto (Situacao "1"): cabeçalho em pvendac (lblID recebe o Id_Chave),
    ''' itens em pvendai ("VDC-" + Id_Chave), que o estoque disponível desconta, e a simulação de
    ''' pagamento em orcamentopgtos ("ORC-" + Id_Chave). Uma pré-venda aberta é regravada por inteiro.
    ''' </summary>
    Private Function Grava_Registro() As Boolean
        ' Every early exit returns False; only the last line of the method sets True.
        Grava_Registro = False

        If lblSituacao.Text = "9" Then
            MsgBox("Esta pré-venda já foi faturada.", MsgBoxStyle.Critical, "Aviso")
            Exit Function
        End If

        ' A row counts as an item only when it has both a code and a description; the same test
        ' decides which rows are saved below.
        Dim varItens As Integer = 0
        For I As Integer = 0 To grdProd.RowCount - 1
            If grdProd.Rows(I).Cells("CodigoProduto").FormattedValue.ToString <> "" And grdProd.Rows(I).Cells("Descricao").FormattedValue.ToString <> "" Then varItens += 1
        Next
        If varItens = 0 Then
            MsgBox("Nenhum produto lançado.", MsgBoxStyle.Information, "Aviso")
            Exit Function
        End If

        ' One Random instance supplies the random part of the header key and of every item key.
        Dim varT As New Random
        Dim varUsuario As String = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
        Dim varID As String = ""

        ' MySqlCommandBuilder builds the insert and update commands from this select, so da.Update
        ' writes the header without hand-written SQL.
        Dim da As New MySqlDataAdapter("Select * from pvendac Where Id_Chave = @Id_Chave;", ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Id_Chave", lblID.Text)
        Dim ds As New DataTable
        Dim cb As New MySqlCommandBuilder(da)
        da.Fill(ds)
        Dim row As DataRow
        ' An existing header is updated in place. An empty lblID, or a key with no matching row,
        ' creates a new header with a new key and creation stamps.
        If lblID.Text <> "" And ds.Rows.Count > 0 Then
            row = ds.Rows(0)
        Else
            row = ds.NewRow
            ds.Rows.Add(row)
            ' The key is the yyMMdd date, the HHmmss time, the milliseconds without padding and a
            ' random number from 0 to 998. With milliseconds 7 and random 42, the key ends in
            ' "742"; item keys below pad both parts to three digits, giving "007042".
            varID = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & varT.Next(0, 999)
            row("Id_Chave") = varID
            row("Cabin_Loja") = varVG_Empresa.CodigoLoja
            row("Cabin_Usu") = varUsuario
            row("CodigoLoja") = varVG_Empresa.CodigoLoja
            row("Data") = Format(Date.Now, "yyyy-MM-dd")
            row("DataOperacao") = Format(Date.Now, "yyyy-MM-dd")
            row("DataIND") = Format(Date.Now, "yyyyMMdd")
            row("HoraTXT") = Format(Date.Now, "HH:mm:ss")
        End If
        ' Every save puts the pre-sale back in the open state "1".
        row("Situacao") = "1"
        row("CodigoCliente") = txtCliente.Text
        row("NomeCliente") = txtNome.Text
        row("CodigoVendedor") = lblCodVendedor.Text
        row("Observacao") = txtObservacao.Text
        ' A non-numeric discount leaves the Desconto column as it was, or unset on a new row.
        If IsNumeric(txtDesconto.Text) Then row("Desconto") = CDbl(txtDesconto.Text)
        row("TotalVenda") = CDbl(lblTotalFinal.Text)
        cb.GetUpdateCommand()
        da.Update(ds)
        ' Only a new header reassigns lblID, using BD_Id_Chave for the new key; an empty result
        ' stops before the items are written and returns False.
        If varID <> "" Then lblID.Text = BD_Id_Chave("pvendac", varID)
        If lblID.Text = "" Then Exit Function

        ' All items under "VDC-" plus the key are deleted and written again from the grid, so each
        ' save replaces the whole list and rows removed from the grid disappear from the table.
        Dim varDel As New MySqlCommand("Delete from pvendai Where Id_Referencia = @Id_Referencia", ADOCom)
        varDel.Parameters.AddWithValue("@Id_Referencia", "VDC-" & lblID.Text)
        varDel.ExecuteNonQuery()

        Dim varItem As Integer = 0
        ' Item numbers restart at 1 and follow grid order over the counted rows only.
        For I As Integer = 0 To grdProd.RowCount - 1
            If grdProd.Rows(I).Cells("CodigoProduto").FormattedValue.ToString <> "" And grdProd.Rows(I).Cells("Descricao").FormattedValue.ToString <> "" Then
                varItem += 1
                ' Any rows this query returns stay unchanged, so Update inserts only the row added
                ' below.
                Dim daI As New MySqlDataAdapter("Select * from pvendai Where Id_Chave = 'NovoNovoNovo';", ADOCom)
                Dim dsI As New DataTable
                Dim cbI As New MySqlCommandBuilder(daI)
                daI.Fill(dsI)
                Dim rowI As DataRow = dsI.NewRow
                dsI.Rows.Add(rowI)
                ' A fresh key is built for each item; items saved within the same millisecond
                ' differ only in the random part.
                Dim varIDI As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(varT.Next(0, 999), "000")
                rowI("Id_Chave") = varIDI
                rowI("Cabin_Loja") = varVG_Empresa.CodigoLoja
                rowI("Cabin_Usu") = varUsuario
                rowI("Id_Referencia") = "VDC-" & lblID.Text
                rowI("Item") = varItem
                rowI("Situacao") = "1"
                rowI("TipoES") = "S"
                rowI("CodigoProduto") = grdProd.Rows(I).Cells("CodigoProduto").FormattedValue.ToString
                rowI("Descricao") = grdProd.Rows(I).Cells("Descricao").FormattedValue.ToString
                rowI("DescricaoComplemento") = grdProd.Rows(I).Cells("Complemento").FormattedValue.ToString
                rowI("Unidade") = grdProd.Rows(I).Cells("Unidade").FormattedValue.ToString
                If IsNumeric(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString) Then rowI("Quantidade") = CDbl(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString)
                If IsNumeric(grdProd.Rows(I).Cells("ValorUnitario").FormattedValue.ToString) Then rowI("ValorUnitario") = CDbl(grdProd.Rows(I).Cells("ValorUnitario").FormattedValue.ToString)
                If IsNumeric(grdProd.Rows(I).Cells("Total").FormattedValue.ToString) Then rowI("Subtotal") = CDbl(grdProd.Rows(I).Cells("Total").FormattedValue.ToString)
                ' The "%" is stripped, so "10,00%" gives 10. A zero leaves PDesconto unset, which
                ' Procura_Orcamento reads back as no discount.
                Dim varPDesconto As String = Replace(grdProd.Rows(I).Cells("Desconto").FormattedValue.ToString, "%", "")
                If IsNumeric(varPDesconto) Then
                    If CDbl(varPDesconto) <> 0 Then rowI("PDesconto") = CDbl(varPDesconto)
                End If
                rowI("GrupoFiscal") = grdProd.Rows(I).Cells("GrupoFiscal").FormattedValue.ToString
                rowI("CST") = grdProd.Rows(I).Cells("CST").FormattedValue.ToString
                cbI.GetUpdateCommand()
                daI.Update(dsI)
                BD_Id_Chave("pvendai", varIDI)
            End If
        Next

        ' Payments are saved through f_Orcamento_Add.Grava_Pgtos only while f_Pagamentos is
        ' visible; otherwise the stored simulation stays as it was.
        If f_Pagamentos.Visible = True Then f_Orcamento_Add.Grava_Pgtos("ORC-" & lblID.Text)

        ' The log entry records the key and the final total text.
        Grava_Log_M("PreVenda", "Gravar", lblID.Text, lblTotalFinal.Text)
        Grava_Registro = True
    End Function

    ''' <summary>
    ''' The button is disabled during the save so a second click cannot start another; a successful
    ''' save resets the screen.
    ''' </summary>
    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles cmdGravar.Click
        cmdGravar.Enabled = False
        If Grava_Registro() Then cmdCancelar.PerformClick()
        cmdGravar.Enabled = True
    End Sub

    ''' <summary>
    ''' Grava e imprime a pré-venda no modelo de impressão de pedido; sem modelo só grava.
    ''' </summary>
    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click
        cmdImprimir.Enabled = False
        If Grava_Registro() Then
            ' The template path is checked through Path_Local. When the file is missing, the save
            ' still stands and the screen is reset.
            Dim varArq As String = App_Path() & "\Relatorios\Orcamento\PDF2-Orcamento48.html"
            If System.IO.File.Exists(Path_Local(varArq)) Then
                Dim varPDF As New Veltatia_PDF_Form
                varPDF.GeraPDF(Me, varArq)
                ' The printer comes from the "NFCe-ImpressoraPadrao" setting.
                PDF_Print2(varArq, Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", ""))
            End If
            cmdCancelar.PerformClick()
        End If
        cmdImprimir.Enabled = True
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Como em f_Condicional_Add: no Mono, limpar a grade com a linha nova em edição deixa nela um
        ' índice velho, e a grade, ao se desenhar, encerra o programa.
        grdProd.CancelEdit()
        ' After LimpaForm, the screen's own defaults are set: no situation, "0,00" for discount
        ' and total, the loaded-record controls hidden, and the first tab selected.
        LimpaForm(Me, True, True, True, True)
        f_Pagamentos.Limpa_Zerando()
        varTyCliente = New tyClientes
        lblSituacao.Text = ""
        txtDesconto.Text = "0,00"
        lblTotalFinal.Text = "0,00"
        grdProd.Enabled = True
        LblEditada.Visible = False
        cmdDuplicar.Visible = False
        cmdEditar.Visible = False
        tab1.SelectedIndex = 0
        cmdGravar.Enabled = True
        Foca_grdProdutos()
    End Sub

    ''' <summary>
    ''' Toggles between the edit tab (0) and the list tab (1). Entering the list refreshes it and
    ''' shows cmdEditar in place of the print buttons; leaving the list brings back the print and
    ''' sale buttons.
    ''' </summary>
    Private Sub cmdConsulta_Click(sender As Object, e As EventArgs) Handles cmdConsulta.Click
        If tab1.SelectedIndex = 0 Then
            tab1.SelectedIndex = 1
            cmdEditar.Visible = True
            cmdImprimir.Visible = False
            cmdImprimirA4.Visible = False
            Processa_Orcamentos()
        Else
            tab1.SelectedIndex = 0
            cmdEditar.Visible = False
            cmdImprimir.Visible = True
            cmdImprimirA4.Visible = True
            cmdVender.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected row's Id_Chave through Procura_Orcamento and returns to the edit tab.
    ''' </summary>
    Private Sub cmdEditar_Click(sender As Object, e As EventArgs) Handles cmdEditar.Click
        If grdDet.Rows.Count = 0 Or grdDet.CurrentRow Is Nothing Then Exit Sub
        If grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue = "" Then Exit Sub
        lblID.Text = grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue
        Procura_Orcamento()
        tab1.SelectedIndex = 0
        cmdEditar.Visible = False
        cmdImprimir.Visible = True
        cmdImprimirA4.Visible = True
    End Sub

    ''' <summary>
    ''' Clearing lblID and lblSituacao makes the next Grava_Registro create a new header and item
    ''' set under a new key, leaving the original pre-sale untouched. This also lets an invoiced
    ''' pre-sale be saved as a new open one.
    ''' </summary>
    Private Sub cmdDuplicar_Click(sender As Object, e As EventArgs) Handles cmdDuplicar.Click
        If MsgBox("Você deseja duplicar esta pré-venda para alterações ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmação") = MsgBoxResult.No Then Exit Sub
        lblID.Text = ""
        lblSituacao.Text = ""
        LblEditada.Visible = False
        cmdDuplicar.Visible = False
        Foca_grdProdutos()
    End Sub

    ''' <summary>
    ''' On the list tab, the selected row is loaded first; the sale starts only if the save
    ''' succeeds.
    ''' </summary>
    Private Sub cmdVender_Click(sender As Object, e As EventArgs) Handles cmdVender.Click
        If tab1.SelectedIndex = 1 Then cmdEditar.PerformClick()
        If Grava_Registro() Then Vender()
    End Sub

    Private Sub cmdClientesAdd_Click(sender As Object, e As EventArgs) Handles cmdClientesAdd.Click
        f_Clientes_Cad.Show()
        f_Clientes_Cad.Select()
    End Sub

    Private Sub cmdProdutosAdd_Click(sender As Object, e As EventArgs) Handles cmdProdutosAdd.Click
        f_Produtos.Show()
        f_Produtos.Select()
    End Sub

    Private Sub cmdMinimizar_Click(sender As Object, e As EventArgs) Handles cmdMinimizar.Click
        Efect_Form(Me, "Minimize", "D")
    End Sub

    ''' <summary>
    ''' The cursor's offset from the form's corner is stored in mousex and mousey, so MouseMove
    ''' keeps that offset while drag is set.
    ''' </summary>
    Private Sub barTitulo_MouseDown(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove
        If drag Then
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub barTitulo_MouseUp(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Pressing Enter and leaving the field both look up the customer from the typed code.
    ''' </summary>
    Private Sub txtCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCliente.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            Procura_Cliente()
            txtCliente.SelectAll()
        End If
    End Sub

    Private Sub txtCliente_LostFocus(sender As Object, e As EventArgs) Handles txtCliente.LostFocus
        Procura_Cliente()
    End Sub

    ''' <summary>
    ''' Enter turns a non-numeric discount into "0,00" before Calcula_DescontoRS applies it.
    ''' </summary>
    Private Sub txtDesconto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDesconto.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            If Not IsNumeric(txtDesconto.Text) Then txtDesconto.Text = "0,00"
            Calcula_DescontoRS()
            txtDesconto.SelectAll()
        End If
    End Sub

    Private Sub txtDesconto_LostFocus(sender As Object, e As EventArgs) Handles txtDesconto.LostFocus
        Calcula_DescontoRS()
    End Sub

    ''' <summary>
    ''' TextBoxMoeda runs on every change to the discount box.
    ''' </summary>
    Private Sub txtDesconto_TextChanged(sender As Object, e As EventArgs) Handles txtDesconto.TextChanged
        TextBoxMoeda(sender)
    End Sub

    ''' <summary>
    ''' When f_Vendas_Add.Linha_Nova_Depois returns True, the handler stops here. Otherwise the
    ''' edited column decides the work: a barcode or code resolves the product, price and discount
    ''' are normalized, and totals are recalculated at the end.
    ''' </summary>
    Private Sub grdProd_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdProd.CellEndEdit
        If f_Vendas_Add.Linha_Nova_Depois(grdProd, e, AddressOf grdProd_CellEndEdit) Then Exit Sub
        Dim varNome As String = grdProd.Columns(e.ColumnIndex).Name

        If varNome = "CodBarras" Then
            ' The barcode is turned into a product code with Procura_CodigoBarras and is then
            ' resolved the same way as a typed code.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = Procura_CodigoBarras(grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").FormattedValue.ToString)
            Procura_Produto()
        End If
        If varNome = "CodigoProduto" Then Procura_Produto()
        If varNome = "ValorUnitario" Then
            ' A non-numeric price becomes 0 and is then formatted, so "abc" ends up as 0 in money
            ' format.
            If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").FormattedValue.ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = 0
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatMoeda(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").FormattedValue.ToString, "")
        End If
        If varNome = "Desconto" Then
            ' The typed discount is a percentage number: "5" becomes 5 / 100 = 0,05 and is shown
            ' as a percentage. Non-numeric input becomes 0 first.
            If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").FormattedValue.ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value = 0
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value = FormatPercent(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").FormattedValue / 100)
        End If
        ' Linha sem produto (sem descrição) sai ao editar quantidade, preço ou desconto.
        If varNome = "Quantidade" Or varNome = "ValorUnitario" Or varNome = "Desconto" Then
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue = "" And Not grdProd.CurrentRow.IsNewRow Then
                ' Sai depois que a grade deixou a célula, e a célula atual vai à linha nova: no Mono, tirar a linha dentro do CellEndEdit encerra o programa.
                Dim varLinha As DataGridViewRow = grdProd.CurrentRow
                ' The Index >= 0 check skips the removal when the row has already left the grid by
                ' the time the delegate runs.
                BeginInvoke(New MethodInvoker(Sub() If varLinha.Index >= 0 Then grdProd.CurrentCell = Nothing : grdProd.Rows.Remove(varLinha) : grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(1) : Calcula_Total(True, True)))
            End If
        End If
        ' This recalculation runs after every edit, including code and barcode lookups.
        Calcula_Total(True, True)
    End Sub

    ''' <summary>
    ''' Delete removes the current item and recalculates the totals; the grid's new row is never
    ''' removed.
    ''' </summary>
    Private Sub grdProd_KeyDown(sender As Object, e As KeyEventArgs) Handles grdProd.KeyDown
        If e.KeyCode = Keys.Delete Then
            If Not grdProd.CurrentRow.IsNewRow Then
                grdProd.Rows.Remove(grdProd.CurrentRow)
                Calcula_Total(True, True)
            End If
        End If
    End Sub

    Private Sub grdProd_SelectionChanged(sender As Object, e As EventArgs) Handles grdProd.SelectionChanged
        ' As linhas são preenchidas em ordem: linha anterior sem descrição recebe o cursor.
        Try
            ' Example: moving the cursor to row 3 while row 2 has no description sends it back to
            ' row 2, at column index 2, in edit mode. Errors such as having no current row are
            ' ignored.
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
    ''' Double-clicking the code or barcode column stores that column as the store's default code
    ''' type under "VendaTipoCodigoPadrao".
    ''' </summary>
    Private Sub grdProd_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdProd.CellDoubleClick
        Select Case grdProd.Columns(grdProd.CurrentCell.ColumnIndex).Name
            Case "CodigoProduto"
                Config_VeltaTia("VendaTipoCodigoPadrao", "CodigoProduto", True, True, varVG_Empresa.CodigoLoja, "")
            Case "CodBarras"
                Config_VeltaTia("VendaTipoCodigoPadrao", "CodigoBarras", True, True, varVG_Empresa.CodigoLoja, "")
        End Select
    End Sub

    Private Sub grdProd_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles grdProd.EditingControlShowing
        Dim varNomeCol As String = grdProd.Columns(grdProd.CurrentCell.ColumnIndex).Name
        Dim txt As TextBox = TryCast(e.Control, TextBox)
        If txt Is Nothing Then Exit Sub

        ' A grade usa sempre a mesma caixa de edição, por isso o evento sai antes de entrar.
        RemoveHandler txt.KeyPress, AddressOf txtEdit_Keypress
        ' Only the quantity, price and discount columns get the key filter; other columns accept
        ' any key.
        If varNomeCol = "Quantidade" Or varNomeCol = "ValorUnitario" Or varNomeCol = "Desconto" Then
            AddHandler txt.KeyPress, AddressOf txtEdit_Keypress
        End If
    End Sub

    ''' <summary>
    ''' Setting Handled to True drops the key, so letters never reach the cell; typing "1.5" leaves
    ''' "1,5" in the cell.
    ''' </summary>
    Private Sub txtEdit_Keypress(sender As Object, e As KeyPressEventArgs)
        ' Só números, backspace, "." e ","; o "." vira ",".
        If IsNumeric(e.KeyChar.ToString) Or e.KeyChar = Chr(8) Or e.KeyChar = "." Or e.KeyChar = "," Then
            If e.KeyChar = "." Then e.KeyChar = ","
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

#End Region


End Class
