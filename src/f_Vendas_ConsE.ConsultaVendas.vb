' Lets the user query sales from MySQL through a set of filter controls, showing sale headers in
' grdDet, per-product totals in grdProd2 and payment totals in grdPgto. varWhereG turns the
' filters into one shared WHERE clause, and each query method calls it right before building its
' SQL. Processa_VendasG is the main refresh: it runs the product and seller queries first, then
' the header query, then colours rows and sums the totals. Procura_Operacao and Procura_Caixa fill
' description labels, whose being non-empty switches the matching filter on, and then refresh. The
' title-bar mouse handlers drag the window.
Partial Public Class f_Vendas_ConsE
    Inherits System.Windows.Forms.Form

    Private Sub f_Vendas_ConsE_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Skin_Form(Me, 4)
        ' A 1x1 item size shrinks the tab headers to almost nothing, so pages are changed from
        ' code, as cmdCancelar does by going back to page 0.
        tab1.ItemSize = New Size(1, 1)
        Carrega_Horarios()
        ' With 00:00:00 and 23:59:59 the HoraTXT conditions in varWhereG let every time of day
        ' through, so only the dates filter at first.
        dtHoraIni.Text = "00:00:00"
        dtHoraFim.Text = "23:59:59"
        ' varWhereG adds no payment condition for index 0, and Processa_Vendas_Prod checks the
        ' combo's text before it runs.
        cboPgtos.SelectedIndex = 0
        fraCC.Visible = Config_VeltaTia("VendaMostraCentroCusto", "0", False, False, "*", "")
        ToolTip1.SetToolTip(cmdNotasLote, "Impressão em lote de NF-e")

        Configura_Sistema()

        ' Sellers are loaded and the first query is run only when Usuario_Acesso grants the
        ' "ConsultaVendas" permission.
        If Usuario_Acesso("ConsultaVendas", 1, varSNO.S, "") Then
            Carrega_Vendedores()
            Processa_VendasG()
        End If

        ' When access is denied the form disposes itself, which also raises Disposed and runs
        ' Fontes_Liberar.
        If Usuario_Acesso("ConsultaVendas", 1, varSNO.S, "") = False Then Me.Dispose()
    End Sub
    ''' <summary>
    ''' Shows or hides controls by the database profile text in f_Sobre.lblPadraoBD: "nfe" hides the
    ''' annul button, while "gold" and "silver" set up the cost columns and the seller frame.
    ''' </summary>
    Private Sub Configura_Sistema()
        Dim varPadraoBD As String = f_Sobre.lblPadraoBD.Text
        If varPadraoBD = "nfe" Then
            cmdAnular.Visible = False
        End If
        If varPadraoBD = "gold" Or varPadraoBD = "silver" Then
            Configura_ColunasProd()
            fraVendedor.Visible = Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "")
        End If
        If varPadraoBD = "silver" Then
            Configura_ColunasProd()
        End If
    End Sub

    ''' <summary>
    ''' Both cost columns start hidden. When "ConsVendaE-MostraCustos" is on, exactly one is shown:
    ''' Custo if "EstoqueCustoPadrao" is "UC", otherwise CustoMed.
    ''' </summary>
    Private Sub Configura_ColunasProd()
        grdProd2.Columns("Custo").Visible = False
        grdProd2.Columns("CustoMed").Visible = False
        If Config_VeltaTia("ConsVendaE-MostraCustos", False, False, False, "*", "") = True Then
            chkUCusto.Checked = True
            If Config_VeltaTia("EstoqueCustoPadrao", "UC", False, False, "*", "") = "UC" Then
                grdProd2.Columns("Custo").Visible = True
            Else
                grdProd2.Columns("CustoMed").Visible = True
            End If
        End If
    End Sub

    Private Sub cmdSair_Click(sender As System.Object, e As System.EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub Limpa_Tela()
        LimpaForm(Me, True, True, True, True)
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        tab1.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' The inner loop runs only once (0 To 0 Step 30), so the combo gets 24 whole-hour entries from
    ''' "00:00" to "23:00".
    ''' </summary>
    Private Sub Carrega_Horarios()
        Dim tHH As Integer
        Dim tMM As Integer
        cboHoraSaida.Items.Clear()
        For tHH = 0 To 23
            For tMM = 0 To 0 Step 30
                cboHoraSaida.Items.Add(Format(tHH, "00") & ":" & Format(tMM, "00"))
            Next
        Next
    End Sub

    ''' <summary>
    ''' The base condition needs a non-empty ID and limits rows to the current store or to rows with
    ''' no store. It drops SituacaoNF '99' but keeps NULLs, because in SQL a plain &lt;&gt; would
    ''' also drop NULL rows. Most filters turn on when their description label is non-empty, but
    ''' they take their value from the paired text box or code label. The function returns the
    ''' clause as a string.
    ''' </summary>
    Private Function varWhereG()
        ' This resets the shared join fragment, so a supplier join from an earlier call does not
        ' carry over; Processa_Vendas_Prod reads it after this call.
        varSQL_Inner = ""
        ' An empty store code is written back to varVG_Empresa as "000001", so later queries such
        ' as Procura_Caixa's see that value too.
        If varVG_Empresa.CodigoLoja = "" Then varVG_Empresa.CodigoLoja = "000001"
        Dim varWhere As String = " Where VendaC.ID <> '' and (SituacaoNF <> '99' or SituacaoNF is null) and (VendaC.CodigoLoja is null or VendaC.CodigoLoja = '" & varVG_Empresa.CodigoLoja & "') "
        ' Code "000" means all operations; cmdCancelOperacao resets to it.
        If Not lblOperacao.Text = "" And Not lblCodigoOperacao.Text = "000" Then
            varWhere &= " and CodigoTipoVenda = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(lblCodigoOperacao.Text) & "' "
        End If
        If chkDestinatario.Checked = True Then
            varWhere &= " and vendaC.CodigoCliente <> '' "
        End If
        If Not lblCliente.Text = "" Then
            varWhere &= " and vendaC.CodigoCliente = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtCliente.Text) & "' "
        End If
        If Not lblCentroCusto.Text = "" Then
            varWhere &= " and vendaC.CodigoCentroCusto = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtCCusto.Text) & "' "
        End If
        If Not lblCaixaDescricao.Text = "" Then
            varWhere &= " and VendaC.PDV = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(lblCaixaCod.Text) & "' "
        End If
        If Not lblGrupo.Text = "" Then
            ' Group uses a prefix LIKE, so group "01" also matches "0105". Produtos and VendaI
            ' conditions need those tables joined, which the callers add only when a group or
            ' product is chosen.
            varWhere &= " and Produtos.grupo like '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtGrupoInterno.Text) & "%' "
        End If
        If Not lblProduto.Text = "" Then
            varWhere &= " and VendaI.codigoproduto = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtProduto.Text) & "' "
        End If
        ' Only a numeric seller code turns this filter on.
        If IsNumeric(lblCodVendedor.Text) Then
            varWhere &= " and vendaC.CodigoVendedor = '" & lblCodVendedor.Text & "' "
        End If
        ' The "nfe" profile compares DataIND as yyyyMMdd text, and other profiles compare
        ' DataOperacao as yyyy-MM-dd. In both formats text order matches date order. The hour is
        ' compared separately with HoraTXT, so 08:00:00 to 18:00:00 over several days keeps only
        ' the sales between 08:00 and 18:00 of each day.
        If varSistemaPadraoBD = "nfe" Then
            If cmdDataIni.Checked = True Then
                varWhere = varWhere & " and VendaC.DataIND >= '" & Format(cmdDataIni.Value, "yyyyMMdd") & "' and VendaC.HoraTXT >= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Format(dtHoraIni.Value, "HH:mm:ss")) & "' "
            End If
            If cmdDataFim.Checked = True Then
                varWhere = varWhere & " and VendaC.DataIND <= '" & Format(cmdDataFim.Value, "yyyyMMdd") & "' and VendaC.HoraTXT <= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Format(dtHoraFim.Value, "HH:mm:ss")) & "' "
            End If
        Else
            If cmdDataIni.Checked = True Then
                varWhere = varWhere & " and VendaC.DataOperacao >= '" & Format(cmdDataIni.Value, "yyyy-MM-dd") & "' and VendaC.HoraTXT >= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Format(dtHoraIni.Value, "HH:mm:ss")) & "' "
            End If
            If cmdDataFim.Checked = True Then
                varWhere = varWhere & " and VendaC.DataOperacao <= '" & Format(cmdDataFim.Value, "yyyy-MM-dd") & "' and VendaC.HoraTXT <= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Format(dtHoraFim.Value, "HH:mm:ss")) & "' "
            End If
        End If

        ' The literal 'Contigencia' in N_ChaveNFCe marks contingency sales; chkNFeAuto also
        ' requires CodigoRetornoSefaz '100'.
        If chkContigencia.Checked = True Then varWhere &= " and vendaC.N_ChaveNFCe = 'Contigencia' "
        If chkNFCeAuto.Checked = True Then varWhere &= " and VendaC.N_CupomFiscal <> '' and (SituacaoNF <> '99' or SituacaoNF is null) and VendaC.n_chavenfce <> 'Contigencia' "
        If chkNFeAuto.Checked = True Then varWhere &= " and VendaC.N_NFe <> '' and (SituacaoNF <> '99' or SituacaoNF is null) and CodigoRetornoSefaz = '100' "
        If chkNaoContigencia.Checked = True Then varWhere &= " and vendaC.N_ChaveNFCe <> 'Contigencia' "
        If Not txtObservacao.Text = "" Then varWhere &= " and VendaC.Observacao like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtObservacao.Text) & "%' "
        ' The supplier filter also queues a LEFT JOIN in varSQL_Inner. Only the product query
        ' appends that join, and Processa_VendasG stops before the header query when a supplier is
        ' set.
        If Not txtFornecedor.Text = "" Then
            Beep()
            varWhere &= " and produtos_fornecedores.CodigoFornecedor = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtFornecedor.Text) & "' "
            varSQL_Inner &= " LEFT JOIN produtos_fornecedores ON Produtos.CodigoProduto = produtos_fornecedores.CodigoProduto "
        End If
        ' These conditions name the pagamentos table, so they only work in queries that join it:
        ' the non-"nfe" header query and the payment query. Indexes 1–4 map to 'Din', any code
        ' starting with 'Crt', 'Chq' and 'Prz'.
        If cboPgtos.SelectedIndex = 1 Then varWhere &= " and pagamentos.CodigoPagamento = 'Din' "
        If cboPgtos.SelectedIndex = 2 Then varWhere &= " and pagamentos.CodigoPagamento like 'Crt%' "
        If cboPgtos.SelectedIndex = 3 Then varWhere &= " and pagamentos.CodigoPagamento = 'Chq' "
        If cboPgtos.SelectedIndex = 4 Then varWhere &= " and pagamentos.CodigoPagamento = 'Prz' "

        Return varWhere
    End Function

    ''' <summary>
    ''' One font of each style is shared by every styled cell; all three are released in
    ''' Fontes_Liberar when the form is disposed.
    ''' </summary>
    Private ReadOnly fonteAnulada As New Font("Segoe UI", 10, FontStyle.Italic)
    Private ReadOnly fonteCaixa As New Font("Segoe UI", 10, FontStyle.Bold)
    Private ReadOnly fonteContingencia As New Font("Segoe UI", 10, FontStyle.Bold Or FontStyle.Italic)

    Private Sub Fontes_Liberar(sender As Object, e As EventArgs) Handles MyBase.Disposed
        fonteAnulada.Dispose()
        fonteCaixa.Dispose()
        fonteContingencia.Dispose()
    End Sub

    Sub Processa_VendasG()
        LblProcessando.Visible = True
        ' DoEvents lets the "processing" label paint before the blocking queries start.
        Application.DoEvents()

        Processa_Vendas_Prod()
        Processa_Vendas_Grupos()
        If cmdVendedores.Visible = True Then Processa_Vendas_Vendedor()

        ' With a supplier filter, grdDet and the header totals are not refreshed and keep their
        ' previous contents.
        If txtFornecedor.Text <> "" Then LblProcessando.Visible = False : Exit Sub

        Dim tbMR As New DataTable
        Dim comMR As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim cmDR As MySql.Data.MySqlClient.MySqlCommandBuilder
        Dim varWhere As String = varWhereG()
        Dim varSQL As String
        Dim varCaixa As String = "sum(pagamentos.valor)"
        ' Item and product joins are added only when a group or product filter needs VendaI or
        ' Produtos columns.
        If lblGrupo.Text <> "" Or lblProduto.Text <> "" Then
            varSQL &= " LEFT JOIN vendaI ON vendai.id_referencia = concat('VDC-', vendac.id_Chave)  left join produtos on vendai.codigoproduto = produtos.codigoproduto "
            ' Each payment row repeats once per matching item row, so the sum is divided by that count.
            varCaixa = "round(sum(pagamentos.valor) / count(distinct vendai.id), 2)"
        End If
        ' varSQL starts as Nothing, which VB concatenation treats as an empty string.
        varSQL &= " Left Join usuarios on usuarios.codigo = vendac.codigovendedor "
        ' Outside "nfe", joining payments gives the Caixa column as the sum of payments per sale.
        ' Grouping by vendac.id keeps one row per sale even with the extra joins.
        If f_Sobre.lblPadraoBD.Text <> "nfe" Then
            varSQL &= " Left Join pagamentos on pagamentos.id_referencia = concat('VDC-', vendac.id_Chave) "
            varSQL &= " left join operacoes on vendac.codigotipovenda = operacoes.codigo "
            comMR = New MySql.Data.MySqlClient.MySqlDataAdapter("Select VendaC.*, concat(vendac.n_cupomfiscal,'.',vendac.numeroserie) as NFCeSerie, " & varCaixa & " as caixa, usuarios.nome as Vendedor, operacoes.descricao as operacao, Clientes.nome as cliente from VendaC " & varSQL & " left join Clientes on clientes.codigo = vendac.codigocliente " & varWhere & " Group by vendac.id Order by id", ADOCom)
        Else
            comMR = New MySql.Data.MySqlClient.MySqlDataAdapter("Select VendaC.*, usuarios.nome as Vendedor, Clientes.nome as cliente from VendaC " & varSQL & " left join Clientes on clientes.codigo = vendac.codigocliente " & varWhere & " Group by vendac.id Order by DataInd, HoraTXT ", ADOCom)
        End If
        cmDR = New MySql.Data.MySqlClient.MySqlCommandBuilder(comMR)
        grdDet.AutoGenerateColumns = False
        comMR.Fill(tbMR)
        grdDet.DataSource = tbMR
        grdDet.Refresh()

        'Process Lines
        LblTotalDia.Text = "0"
        LblAnulados.Text = "0"
        Dim varValor As Double
        Dim varColor As Color = Color.Firebrick

        ' The label text is used as a running total. For example, "0" += 12.5 converts to a
        ' number, adds, and is stored back as "12.5". Situacao "0" and "1" count toward the day
        ' total. Situacao "2" is treated as annulled: it is shown italic and firebrick and added
        ' to LblAnulados instead.
        For Each line As DataGridViewRow In grdDet.Rows
            varColor = Color.Firebrick
            ' The FormattedValue string is converted to Double by multiplying it, using the
            ' current culture's number format.
            varValor = line.Cells("TotalVenda").FormattedValue.ToString * 1.00
            If line.Cells("Situacao").Value.ToString.Equals("0") Or line.Cells("Situacao").Value.ToString.Equals("1") Then
                LblTotalDia.Text += varValor
            End If
            If line.Cells("Situacao").Value.ToString.Equals("2") Then
                ' The number of cells is taken from row 0; every row has the same columns.
                For counter As Integer = 0 To grdDet.Rows(0).Cells.Count - 1
                    grdDet.Rows(line.Index).Cells(counter).Style.ForeColor = varColor
                    grdDet.Rows(line.Index).Cells(counter).Style.Font = fonteAnulada
                Next
                LblAnulados.Text += varValor
            End If
            ' SituacaoNF "TM" repaints the row's text blue; this comes after the annulled check,
            ' so it overrides that colour.
            If line.Cells("SituacaoNF").Value.ToString = "TM" Then
                varColor = Color.FromArgb(0, 107, 159)
                For counter As Integer = 0 To grdDet.Rows(0).Cells.Count - 1
                    grdDet.Rows(line.Index).Cells(counter).Style.ForeColor = varColor
                Next
            End If
            If f_Sobre.lblPadraoBD.Text <> "nfe" Then
                ' If the sale total and the payment sum differ as text, Caixa is shown bold red;
                ' for example, a 100 sale with 90 in payments.
                If line.Cells("TotalVenda").Value.ToString <> line.Cells("Caixa").Value.ToString Then
                    grdDet.Rows(line.Index).Cells("Caixa").Style.ForeColor = Color.Firebrick
                    grdDet.Rows(line.Index).Cells("Caixa").Style.Font = fonteCaixa
                End If
                If line.Cells("ChaveNFCe").Value.ToString = "Contigencia" Then
                    grdDet.Rows(line.Index).Cells("NFCe").Style.ForeColor = Color.Firebrick
                    grdDet.Rows(line.Index).Cells("NFCe").Style.Font = fonteContingencia
                End If
            End If
        Next
        ' This overwrites the subtotal that Processa_Vendas_Prod put in LblTotalProd earlier in
        ' the same refresh.
        LblTotalDia.Text = FormatCurrency(LblTotalDia.Text)
        LblTotalProd.Text = LblTotalDia.Text
        ' LblAnulados still holds a raw number here, so the multiplication works; it is formatted
        ' only when the total is positive.
        If LblAnulados.Text * 1.00 > 0 Then
            LblTAnulados.Visible = True
            LblAnulados.Visible = True
            LblAnulados.Text = FormatCurrency(LblAnulados.Text)
            LblTAnulados.ForeColor = Color.Firebrick
            LblAnulados.ForeColor = Color.Firebrick
        Else
            LblTAnulados.Visible = False
            LblAnulados.Visible = False
        End If
        LblProcessando.Visible = False
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Totals sold items per product from VendaI joined to VendaC, leaving out annulled sales
    ''' (Situacao '2'). This query has no pagamentos join, so it runs only when the payment filter
    ''' shows "Todas"; otherwise the products button is hidden.
    ''' </summary>
    Private Sub Processa_Vendas_Prod()
        Dim tbMR As New DataTable
        Dim comMR As MySql.Data.MySqlClient.MySqlDataAdapter
        If cboPgtos.Text <> "Todas" Then
            cmdProdutos.Visible = False
            Exit Sub
        Else
            cmdProdutos.Visible = True
        End If

        Dim varWhere As String = varWhereG()
        varWhere &= " and VendaC.Situacao <> '2' "
        If Not lblOperacao.Text = "" And Not lblCodigoOperacao.Text = "000" Then
            varWhere &= " and CodigoTipoVenda = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(lblCodigoOperacao.Text) & "' "
        End If
        If Not lblCliente.Text = "" Then
            varWhere &= " and CodigoCliente = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtCliente.Text) & "' "
        End If
        If Not lblCaixaDescricao.Text = "" Then
            varWhere &= " and VendaC.PDV = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(lblCaixaCod.Text) & "' "
        End If
        If Not lblGrupo.Text = "" Then
            varWhere &= " and Produtos.grupo like '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtGrupoInterno.Text) & "%' "
        End If
        If Not lblProduto.Text = "" Then
            varWhere &= " and VendaI.codigoproduto = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtProduto.Text) & "' "
        End If
        If IsNumeric(lblCodVendedor.Text) Then
            varWhere &= " and vendaC.CodigoVendedor = '" & lblCodVendedor.Text & "' "
        End If
        ' Here the date always goes through DataIND as yyyyMMdd, whatever the profile.
        If cmdDataIni.Checked = True Then
            varWhere = varWhere & " and DataIND >= '" & Format(cmdDataIni.Value, "yyyyMMdd") & "' and HoraTXT >= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Format(dtHoraIni.Value, "HH:mm:ss")) & "' "
        End If
        If cmdDataFim.Checked = True Then
            varWhere = varWhere & " and DataIND <= '" & Format(cmdDataFim.Value, "yyyyMMdd") & "' and HoraTXT <= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Format(dtHoraFim.Value, "HH:mm:ss")) & "' "
        End If
        ' GROUP BY and ORDER BY are added to the clause itself, so varSQL_Inner has to come before
        ' varWhere in the query text.
        varWhere &= " group by VendaI.codigoproduto Order by VendaI.codigoproduto"

        Select Case f_Sobre.lblPadraoBD.Text
            Case "nfe"
                ' The unit price is an average: 3 units with a subtotal of 30 give 10. In MySQL a
                ' total quantity of zero gives NULL instead of a number.
                comMR = New MySql.Data.MySqlClient.MySqlDataAdapter("Select VendaI.codigoproduto, produtos.unidade, sum(VendaI.quantidade) as quantidade, sum(VendaI.subtotal) / sum(VendaI.quantidade) as valorunitario,  sum(VendaI.subtotal) as subtotal, produtos.descricao from VendaI LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave)  left join produtos on vendai.codigoproduto = produtos.codigoproduto " & varSQL_Inner & varWhere, ADOCom)
            Case Else
                ' The stock column name is built from the store code, for example
                ' EstQuantidade_000001. Custo is quantity × UCusto_NotaFiscalGeral and LucroV is
                ' subtotal minus that cost: 4 units at 5 with a subtotal of 30 give Custo 20 and
                ' LucroV 10.
                comMR = New MySql.Data.MySqlClient.MySqlDataAdapter("Select VendaI.codigoproduto, produtos.EstQuantidade_" & varVG_Empresa.CodigoLoja & " as estoque, produtos.codigobarras as codigobarrasP,  vendai.unidade, sum(VendaI.quantidade) * UCusto_NotaFiscalGeral as Custo, sum(VendaI.subtotal) - (sum(VendaI.quantidade) * UCusto_NotaFiscalGeral) as LucroV,  vendai.unidade, sum(VendaI.quantidade) * MCusto_NotaFiscalGeral as CustoMed, sum(VendaI.quantidade) as quantidade, sum(VendaI.subtotal) / sum(VendaI.quantidade) as valorunitario,  sum(VendaI.subtotal) as subtotal, produtos.descricao " &
                " from VendaI LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave)  left join produtos on vendai.codigoproduto = produtos.codigoproduto " & varSQL_Inner & varWhere, ADOCom)
        End Select

        grdProd2.AutoGenerateColumns = False
        comMR.Fill(tbMR)
        grdProd2.DataSource = tbMR
        grdProd2.Refresh()
        Dim varValor As Double = 0
        Dim varValor2 As Double = 0
        Dim varValor3 As Double = 0
        Dim varSubtotal As Double = 0

        ' Cells that are not numeric, such as empty cost cells, are skipped, so they add nothing
        ' to the totals.
        For Each line As DataGridViewRow In grdProd2.Rows
            If IsNumeric(line.Cells("Subtotal2").FormattedValue.ToString) Then
                varSubtotal += line.Cells("Subtotal2").FormattedValue.ToString * 1.00
            End If
            If IsNumeric(line.Cells("Custo").FormattedValue.ToString) Then
                varValor = line.Cells("Custo").FormattedValue.ToString * 1.00
                varValor2 += varValor
            End If
            If IsNumeric(line.Cells("Lucro").FormattedValue.ToString) Then
                varValor = line.Cells("Lucro").FormattedValue.ToString * 1.00
                varValor3 += varValor
            End If
        Next

        LblTotalProd.Text = FormatCurrency(varSubtotal)
        LblTotCusto.Text = FormatCurrency(varValor2)
        LblTotLucro.Text = FormatCurrency(varValor3)
    End Sub
    ''' <summary>
    ''' Sums the payments of sales with Situacao '1', grouped by payment code and largest first,
    ''' into grdPgto.
    ''' </summary>
    Private Sub Processa_VendasPgtos()
        LblProcessando.Visible = True
        Application.DoEvents()

        Dim tbMR As New DataTable
        Dim comMR As MySql.Data.MySqlClient.MySqlDataAdapter = Nothing
        Dim cmDR As MySql.Data.MySqlClient.MySqlCommandBuilder
        Dim varWhere As String = varWhereG()
        Dim varInner As String = " Left Join vendac on pagamentos.id_referencia = concat('VDC-', vendac.id_Chave) "
        If lblGrupo.Text <> "" Or lblProduto.Text <> "" Then
            varInner &= " LEFT JOIN vendaI ON vendai.id_referencia = concat('VDC-', vendac.id_Chave)  left join produtos on vendai.codigoproduto = produtos.codigoproduto "
        End If
        If f_Sobre.lblPadraoBD.Text <> "nfe" Then
            If lblGrupo.Text <> "" Or lblProduto.Text <> "" Then
                ' With item joins, each payment row repeats once per matching item. SELECT
                ' DISTINCT removes the repeats before summing, so a 50 payment on a sale with 3
                ' matching items still counts 50, not 150.
                comMR = New MySql.Data.MySqlClient.MySqlDataAdapter("Select t.*, sum(t.valor) as ValorTotal from (Select distinct pagamentos.* from pagamentos " & varInner & varWhere & " and VendaC.Situacao = '1') t Group by t.codigopagamento Order by  sum(t.valor) desc", ADOCom)
            Else
                comMR = New MySql.Data.MySqlClient.MySqlDataAdapter("Select pagamentos.*, sum(pagamentos.valor) as ValorTotal from pagamentos " & varInner & varWhere & " and VendaC.Situacao = '1' Group by pagamentos.codigopagamento Order by  sum(pagamentos.valor) desc", ADOCom)
            End If
        End If
        cmDR = New MySql.Data.MySqlClient.MySqlCommandBuilder(comMR)
        grdPgto.AutoGenerateColumns = False
        comMR.Fill(tbMR)
        grdPgto.DataSource = tbMR
        grdPgto.Refresh()

        'Process Lines
        LblTotPgtos.Text = "0"
        Dim varValor As Double
        ' Same label-as-accumulator pattern as the header totals, then formatted as currency.
        For Each line As DataGridViewRow In grdPgto.Rows
            varValor = line.Cells("TotalPgto").FormattedValue.ToString * 1.00
            LblTotPgtos.Text += varValor
        Next
        LblTotPgtos.Text = FormatCurrency(LblTotPgtos.Text)

        LblProcessando.Visible = False
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Changing the start date refreshes every grid right away.
    ''' </summary>
    Private Sub cmdDataIni_ValueChanged(sender As Object, e As EventArgs) Handles cmdDataIni.ValueChanged
        Processa_VendasG()
    End Sub

    Private Sub cmdAnular_Click(sender As Object, e As EventArgs) Handles cmdAnular.Click

    End Sub

    ''' <summary>
    ''' Opens the selected sale in f_Vendas_Add by putting its Id into lblID and calling
    ''' Procura_Venda. The button stays disabled during the wait so repeated clicks do not reopen
    ''' the sale.
    ''' </summary>
    Private Sub cmdAbrir_Click(sender As Object, e As EventArgs) Handles cmdAbrir.Click
        If grdDet.Rows.Count = 0 Then Exit Sub
        If grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue = "" Then Exit Sub
        cmdAbrir.Enabled = False
        f_Vendas_Add.Show()
        f_Vendas_Add.Select()
        f_Vendas_Add.lblID.Text = grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue
        f_Vendas_Add.Procura_Venda(False)
        TempoMilisec(500, True)
        f_Vendas_Add.Select()
        cmdAbrir.Enabled = True
        f_Vendas_Add.Select()
    End Sub

    ''' <summary>
    ''' Shows the operation lookup and sets its varTela to "vendas_consE".
    ''' </summary>
    Private Sub cmdOperacaoFind_Click(sender As Object, e As EventArgs) Handles cmdOperacaoFind.Click
        f_Operacoes_Find.Show()
        f_Operacoes_Find.varTela = "vendas_consE"
        f_Operacoes_Find.Select()
    End Sub
    ''' <summary>
    ''' A numeric code is padded to three digits ("7" becomes "007") and looked up with a parameter.
    ''' If nothing is found, lblOperacao stays empty, which turns the operation filter off. The
    ''' grids are refreshed in every case.
    ''' </summary>
    Sub Procura_Operacao()
        lblOperacao.Text = ""
        If lblCodigoOperacao.Text = "" Then Processa_VendasG() : Exit Sub
        If IsNumeric(lblCodigoOperacao.Text) Then lblCodigoOperacao.Text = Format(lblCodigoOperacao.Text * 1.00, "000")

        Dim varSQLm As String = "Select * from operacoes Where Codigo = @Codigo;"
        Dim comMR As New MySql.Data.MySqlClient.MySqlDataAdapter(varSQLm, ADOCom)
        comMR.SelectCommand.Parameters.AddWithValue("@Codigo", lblCodigoOperacao.Text)
        Dim tbMR As New DataTable
        comMR.Fill(tbMR)
        If tbMR.Rows.Count > 0 Then
            lblOperacao.Text = tbMR.Rows(0)("Descricao").ToString
        End If

        Processa_VendasG()
    End Sub

    ''' <summary>
    ''' "000" turns the operation filter off in varWhereG even though the label shows "--".
    ''' </summary>
    Private Sub cmdCancelOperacao_Click(sender As Object, e As EventArgs) Handles cmdCancelOperacao.Click
        lblCodigoOperacao.Text = "000"
        lblOperacao.Text = "--"
        Processa_VendasG()
    End Sub

    Private Sub cmdCaixaFind_Click(sender As Object, e As EventArgs) Handles cmdCaixaFind.Click
        f_Caixas_Find.Show()
        f_Caixas_Find.varTela = "VendasConsE"
        f_Caixas_Find.Select()
    End Sub
    ''' <summary>
    ''' Looks up the till by store and code, both padded to match. A match fills lblCaixaDescricao
    ''' as "Descricao  (TipoCaixa)", which switches the PDV filter on; the grids are refreshed in
    ''' every case.
    ''' </summary>
    Sub Procura_Caixa()
        lblCaixaDescricao.Text = ""
        If lblCaixaCod.Text = "" Then Processa_VendasG() : Exit Sub
        lblCaixaCod.Text = Format(lblCaixaCod.Text * 1.00, "000")

        Dim varSQLm As String = "Select * from Caixas Where CodigoLoja = @CodigoLoja and CodigoCaixa = @CodigoCaixa;"
        Dim comMR As New MySql.Data.MySqlClient.MySqlDataAdapter(varSQLm, ADOCom)
        comMR.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        comMR.SelectCommand.Parameters.AddWithValue("@CodigoCaixa", lblCaixaCod.Text)
        Dim tbMR As New DataTable
        comMR.Fill(tbMR)
        If tbMR.Rows.Count > 0 Then
            lblCaixaDescricao.Text = tbMR.Rows(0)("Descricao").ToString & "  (" & tbMR.Rows(0)("TipoCaixa").ToString & ")"
        End If

        Processa_VendasG()
    End Sub
    Private Sub cmdMinimizar_Click(sender As Object, e As EventArgs) Handles cmdMinimizar.Click
        Efect_Form(Me, "Minimize", "D")
    End Sub

    ''' <summary>
    ''' The cursor's offset from the window corner is saved on mouse down, so the window keeps the
    ''' same grab point while it moves.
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


End Class
