' Searches the products of a supplier or internal group and shows, per product, its stock, its
' sales in a date window and its latest purchase, with lookups for the client and group fields.
' PesquisaProdutos runs three separate queries: products, summed sales and purchase items. It
' merges them in memory by CodigoProduto into one table, binds that table to grdProd, can then sum
' per-store stock and spread monthly sales into added columns, and finally calls Pinta_Grd to drop
' rows. The stock checkboxes act twice: once in the SQL filter and again in that row removal.
' Procura_Cliente fills lblCliente, which the search requires, and txtCliente supplies the
' supplier parameter.
Imports MySql.Data.MySqlClient
Imports System
Imports BarcodeLib
Imports MessagingToolkit.QRCode
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports FontAwesome.Sharp

Partial Public Class f_ProdutosFornecedor
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the merged product, sales and purchase table for grdProd, then post-processes the
    ''' grid. Rows of dtPrincipalPai are added in the same order as dataTable, so index i refers to
    ''' the same product in both tables later on.
    ''' </summary>
    Private Sub PesquisaProdutos()
        ' At least one filter must be chosen, otherwise the query would list every supplier link.
        ' lblCliente is only filled when Procura_Cliente finds the typed code.
        If lblCliente.Text = "" And lblGrupoInt.Text = "" Then
            MsgBox("Selecione um forncedor ou um grupo interno para a pesquisa.", vbInformation, "Aviso")
            Exit Sub
        End If

        Dim dataTable As New DataTable
        Dim dataAdapter As MySqlDataAdapter
        Dim strSQL As String = " "

        Dim strWhere As String = " "
        Dim strCPO As String = " "
        Dim strJoin As String = " "
        Dim strOrderBy As String = " "

        strWhere = " Where produtos_fornecedores.id <> '' "

        ' With chkVendidos checked, no stock filter goes into the SQL, and Pinta_Grd alone decides
        ' which stock categories stay. Each unchecked box removes one category of the current
        ' store's stock. An unchecked chkPositivos, for example, keeps only stock below 0.001.
        If chkVendidos.Checked = False Then

            If chkZerados.Checked = False Then
                strWhere = strWhere & " and produtos.EstQuantidade_" & varVG_Empresa.CodigoLoja & " <> 0 "
            End If
            If chkPositivos.Checked = False Then
                strWhere = strWhere & " and produtos.EstQuantidade_" & varVG_Empresa.CodigoLoja & " < 0.001 "
            End If
            If chkNegativos.Checked = False Then
                strWhere = strWhere & " and produtos.EstQuantidade_" & varVG_Empresa.CodigoLoja & " > -0.001 "
            End If

        End If

        ' Both parameters are always added further down, but each one only takes effect when its
        ' placeholder has been appended here.
        If lblCliente.Text <> "" Then
            strWhere = strWhere & " and produtos_fornecedores.CodigoFornecedor = @fornecedor "
        End If

        If lblGrupoInt.Text <> "" Then
            strWhere = strWhere & " and produtos.Grupo = @grupo "
        End If

        Dim lsLoja As String
        lsLoja = ""
        Dim i, x, lb1, lb2, lb3, y, lbc As Integer
        ' Every designer column named like Est_<store> adds that store's stock column to the
        ' select. Mid from position 5 strips the "Est_" prefix, so "Est_000002" becomes
        ' produtos.EstQuantidade_000002.
        For i = 0 To grdProd.Columns.Count - 1
            If grdProd.Columns(i).Name Like "Est_*" Then
                lsLoja = lsLoja & ", produtos.EstQuantidade_" & Mid(grdProd.Columns(i).Name, 5, 99) & " "
            End If
        Next

        strCPO = ", right(produtos.CodigoBarras,15) as PCodigoBarras, produtos.descricao as Descricao, produtos.EstQuantidade_" & varVG_Empresa.CodigoLoja & " as Estoque " & lsLoja & ", produtos.Unidade, produtos.precovenda as PVenda , produtos.UCusto_NotaFiscalGeral as pcusto "

        strJoin = strJoin & " LEFT JOIN Produtos ON Produtos.CodigoProduto = produtos_fornecedores.CodigoProduto "

        strSQL = "Select produtos_fornecedores.* " & strCPO & " from produtos_fornecedores "

        ' Grouping by product collapses duplicate supplier links for the same product into one
        ' row.
        strWhere = strWhere &
                   " Group by produtos_fornecedores.codigoproduto "

        strOrderBy = " Order by produtos_fornecedores.CodigoProduto "

        strSQL = strSQL & strJoin & strWhere & strOrderBy
        dataAdapter = New MySqlDataAdapter(strSQL, BancoDados.ADOCom)
        dataAdapter.SelectCommand.Parameters.AddWithValue("@fornecedor", txtCliente.Text)
        dataAdapter.SelectCommand.Parameters.AddWithValue("@grupo", txtGrupoInt.Text)
        dataAdapter.Fill(dataTable)

        Dim dtPrincipalPai As DataTable
        Dim novaLinha As DataRow

        dtPrincipalPai = New DataTable
        dtPrincipalPai = dataTable.Clone
        x = dtPrincipalPai.Rows.Count

        Dim coluna As DataColumn

        coluna = New DataColumn("PQtdVenda", System.Type.GetType("System.Double"))
        dtPrincipalPai.Columns.Add(coluna)

        coluna = New DataColumn("PMV", System.Type.GetType("System.Double"))
        dtPrincipalPai.Columns.Add(coluna)

        coluna = New DataColumn("TotalVendaRS", System.Type.GetType("System.Double"))
        dtPrincipalPai.Columns.Add(coluna)

        ' Sales that have Situacao '2' or SituacaoNF '99' are left out. This same sales query and
        ' date window are repeated in Procura_VendasGrdP.
        strWhere = " Where VendaC.Situacao <> '2' and (VendaC.SituacaoNF <> '99' or VendaC.SituacaoNF is null) "

        ' In last-N-days mode, a non-numeric entry is reset to 90 and written back to the textbox.
        ' With 30, only sales strictly after today minus 30 days are counted. In date mode, each
        ' bound applies only when its picker is checked.
        If optTipoUD.Checked = True Then
            If IsNumeric(txtDiasVd.Text) = False Then
                txtDiasVd.Text = "90"
            End If

            strWhere = strWhere & " and vendaC.Data > '" & Format(Date.Now.AddDays(CDbl(txtDiasVd.Text) * -1), "yyyy-MM-dd") & "' "
        Else
            If cmdDataIni.Checked = True Then
                strWhere = strWhere & " and vendaC.Data >= '" & Format(cmdDataIni.Value, "yyyy-MM-dd") & "' "
            End If

            If cmdDataFim.Checked = True Then
                strWhere = strWhere & " and vendaC.Data <= '" & Format(cmdDataFim.Value, "yyyy-MM-dd") & "' "
            End If
        End If

        strWhere = strWhere & "Group by vendai.codigoproduto Order by vendai.codigoproduto"

        Dim strsqlD As String
        strsqlD = "Select VendaI.Codigoproduto, sum(VendaI.quantidade) as QtdVenda, sum(VendaI.subtotal) as ValorVd  from VendaI LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) " & strWhere

        Dim cmdD As MySqlDataAdapter
        Dim trd As DataTable = New DataTable
        cmdD = New MySqlDataAdapter(strsqlD, BancoDados.ADOCom)
        cmdD.Fill(trd)


        ' Values are copied as strings and converted by the DataRow to the cloned column types.
        ' Empty values are skipped, so those cells stay null instead of failing conversion.
        For i = 0 To dataTable.Rows.Count - 1
            'CRIA UMA LINHA
            novaLinha = dtPrincipalPai.NewRow

            'PREENCHE A LINHA COM DADOS
            For lb1 = 0 To dataTable.Columns.Count - 1
                If IsDBNull(dataTable.Rows(i)(dataTable.Columns(lb1).ColumnName).ToString) = False Then
                    If dataTable.Rows(i)(dataTable.Columns(lb1).ColumnName).ToString <> "" Then
                        novaLinha(dataTable.Columns(lb1).ColumnName) = dataTable.Rows(i)(dataTable.Columns(lb1).ColumnName).ToString
                    End If
                End If
            Next

            lb2 = 0
            'Processa Vendas
            For lb3 = 0 To trd.Rows.Count - 1
                If dataTable.Rows(i)("CodigoProduto").ToString = trd.Rows(lb3)("CodigoProduto").ToString Then
                    novaLinha("PQtdVenda") = CDbl(trd.Rows(lb3)("QtdVenda").ToString) * 1
                    novaLinha("PMV") = trd.Rows(lb3)("ValorVd").ToString / novaLinha("PQtdVenda")
                    novaLinha("TotalVendaRS") = CDbl(trd.Rows(lb3)("ValorVd").ToString) * 1
                    lb2 = lb3 - 10
                    If lb2 < 0 Then lb2 = 0
                    Exit For
                End If
            Next


            ' DoEvents lets the status label repaint during the long loop. It also lets other UI
            ' events run before the search has finished.
            LblStatus.Text = "Procurando vendas... " & dataTable.Rows.Count - i & " - " & dataTable.Rows(i)("CodigoProduto").ToString
            Application.DoEvents()
            dtPrincipalPai.Rows.Add(novaLinha)
        Next

        ' The purchase columns are added after the rows exist, so they start out null and are
        ' filled by index in the next loop.
        coluna = New DataColumn("DataCompra", System.Type.GetType("System.DateTime"))
        dtPrincipalPai.Columns.Add(coluna)

        coluna = New DataColumn("QuantidadeCompra", System.Type.GetType("System.Double"))
        dtPrincipalPai.Columns.Add(coluna)

        coluna = New DataColumn("NumeroNFe", System.Type.GetType("System.String"))
        dtPrincipalPai.Columns.Add(coluna)

        coluna = New DataColumn("CodigoNF", System.Type.GetType("System.String"))
        dtPrincipalPai.Columns.Add(coluna)

        LblStatus.Text = "Procurando compras... "
        Application.DoEvents()

        ' The purchases are ordered by product descending and then by entry date descending. The
        ' first match for a product is therefore its most recent purchase.
        Dim strsqlC As String = "SELECT fiscali.id, fiscali.codigonf, fiscalc.NumeroNFe, fiscali.CodigoProduto, fiscali.Quantidade, fiscalc.CodigoParticipante, fiscalc.nomeparticipante, (fiscalc.dataentrada), fiscalc.numeronfe" &
                                " from fiscali " &
                                " LEFT JOIN fiscalc ON fiscali.id_referencia = concat('NFC-', fiscalc.id_Chave) " &
                                " Where fiscalc.TipoOperacao = 'Compra' AND fiscalc.DataEntrada > '2000-01-01'" &
                                " ORDER BY fiscali.CodigoProduto Desc, fiscalc.DataEntrada DESC"

        Dim trC As DataTable = New DataTable
        Dim cmdC As MySqlDataAdapter = New MySqlDataAdapter(strsqlC, BancoDados.ADOCom)
        cmdC.Fill(trC)

        For i = 0 To dataTable.Rows.Count - 1

            For lb3 = 0 To trC.Rows.Count - 1
                ' Because trC is sorted by descending code, meeting a code smaller than the
                ' current product means no match can follow, so the scan stops early. It relies on
                ' the string comparison agreeing with the SQL order.
                If dataTable.Rows(i)("CodigoProduto").ToString = trC.Rows(lb3)("CodigoProduto").ToString Then
                    dtPrincipalPai.Rows(i)("CodigoNF") = trC.Rows(lb3)("CodigoNF")
                    dtPrincipalPai.Rows(i)("NumeroNFe") = trC.Rows(lb3)("NumeroNFe")
                    dtPrincipalPai.Rows(i)("DataCompra") = trC.Rows(lb3)("dataentrada")
                    dtPrincipalPai.Rows(i)("QuantidadeCompra") = trC.Rows(lb3)("Quantidade")

                    Exit For
                ElseIf dataTable.Rows(i)("CodigoProduto").ToString > trC.Rows(lb3)("CodigoProduto").ToString Then
                    Exit For
                End If
            Next

            LblStatus.Text = "Procurando compras... " & dataTable.Rows.Count - i & " - " & dataTable.Rows(i)("CodigoProduto").ToString
            Application.DoEvents()

        Next

        LblStatus.Text = ""

        grdProd.Visible = False

        ' AutoGenerateColumns is False, so only the grid's predefined columns show data. The extra
        ' stock and sales fields are visible only through columns named to match them.
        grdProd.AutoGenerateColumns = False
        cGridview.Fill(grdProd, dtPrincipalPai, Nothing)
        grdProd.Refresh()

        ' Adds one hidden column for the current month and for each of the four months before it,
        ' named vdMes_yyyyMM. Each column is chained in order after PQtdVenda. If adding or
        ' ordering a column fails, that month is skipped silently.
        If chkVendasM.Checked = True Then
            Dim colName As String = "PQtdVenda"
            For y = 0 To 4
                Dim mes As String = Format(Date.Now.AddMonths(y * -1), "yyyyMM")

                Dim grdvdm As New DataGridViewTextBoxColumn
                grdvdm.Name = "vdMes_" & mes
                grdvdm.HeaderText = Format(Date.Now.AddMonths(y * -1), "MMM/yy").ToLower
                grdvdm.Width = 80
                grdvdm.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                grdvdm.Visible = False

                Try
                    cGridview.AddCol(grdProd, grdvdm)
                    cGridview.ColumnSetOrder(grdProd, colName, grdvdm.Name)
                    colName = grdvdm.Name
                Catch ex As Exception

                End Try
            Next
        End If

        ' Per grid row, the Estoque cell is replaced by the sum of all numeric Est_* cells, and
        ' its header becomes "Est. Total". For example, cells 3, blank and 2.5 give 5.5.
        If lsLoja <> "" Or chkVendasM.Checked = True Then
            For lbc = 0 To grdProd.Rows.Count - 1
                If lsLoja <> "" Then
                Dim ltlSaldo As String = "0"
                For lb2 = 0 To grdProd.Columns.Count - 1
                    If grdProd.Columns(lb2).Name Like "Est_*" Then
                        If IsNumeric(grdProd.Rows(lbc).Cells(lb2).FormattedValue) = True Then
                            ltlSaldo = CDbl(ltlSaldo) * 1 + grdProd.Rows(lbc).Cells(lb2).FormattedValue * 1
                        End If
                    End If

                Next

                grdProd.Rows(lbc).Cells("Estoque").Value = ltlSaldo
                grdProd.Columns("Estoque").HeaderText = "Est. Total"

                LblStatus.Text = "Somando estoques... " & grdProd.Rows.Count - 1 - lbc
                Application.DoEvents()
                End If
                ' lblCodigo is set to the row's product code before Procura_Vendas is called, and
                ' grdVendas is read afterwards. Each sale is added into the column for its own
                ' month.
                If chkVendasM.Checked = True Then
                    lblCodigo.Text = grdProd.Rows(lbc).Cells("CodigoProduto").FormattedValue.ToString
                    LblProcessando.Visible = True
                    Application.DoEvents()

                    Procura_Vendas()

                    For i = 0 To grdVendas.Rows.Count - 1

                        If IsNumeric(grdVendas.Rows(i).Cells("QtdVenda").FormattedValue) = True Then
                            Dim mesV As String = Format(CDate(grdVendas.Rows(i).Cells("DataVd").FormattedValue), "yyyyMM")
                            Dim cello As DataGridViewTextBoxCell
                            ' A sale from a month with no vdMes_ column makes the cell lookup
                            ' throw, and that sale is skipped. A month column becomes visible only
                            ' once it receives a quantity, and an empty cell starts at 0 before
                            ' accumulating.
                            Try
                                cello = grdProd.Rows(lbc).Cells("vdMes_" & mesV)
                            Catch ex As Exception
                                Continue For
                            End Try

                            If IsNothing(cello) = False Then
                                grdProd.Columns(cello.ColumnIndex).Visible = True
                                If cello.FormattedValue = "" Then cello.Value = 0
                                cello.Value += grdVendas.Rows(i).Cells("QtdVenda").FormattedValue * 1
                            End If

                        End If
                    Next

                End If


            Next
        End If

        ' Runs after the stock totals, so rows are judged on the Estoque value now shown in the
        ' grid.
        Pinta_Grd()

        grdProd.Visible = True
        LblProcessando.Visible = False

    End Sub

    ''' <summary>
    ''' Removes grid rows whose Estoque falls in an unchecked category (positive, zero or negative),
    ''' unless PQtdVenda shows positive sales in the window. After each removal the loop restarts
    ''' from the top, because indexes have shifted and the For bound was taken before the removal.
    ''' </summary>
    Private Sub Pinta_Grd()


Inicio:
        LblStatus.Text = "Formatando..." & grdProd.Rows.Count
        Application.DoEvents()

        For i = 0 To grdProd.Rows.Count - 1
            If chkPositivos.Checked = False Then
                If grdProd.Rows(i).Cells("Estoque").FormattedValue * 1 > 0 Then
                    If IsNumeric(grdProd.Rows(i).Cells("PQtdVenda").FormattedValue) = False Then
                        grdProd.Rows.Remove(grdProd.Rows(i))
                        GoTo Inicio
                    ElseIf grdProd.Rows(i).Cells("PQtdVenda").FormattedValue * 1 <= 0 Then
                        grdProd.Rows.Remove(grdProd.Rows(i))
                        GoTo Inicio
                    End If
                End If
            End If

            If chkZerados.Checked = False Then
                If grdProd.Rows(i).Cells("Estoque").FormattedValue * 1 = 0 Then
                    If IsNumeric(grdProd.Rows(i).Cells("PQtdVenda").FormattedValue) = False Then
                        grdProd.Rows.Remove(grdProd.Rows(i))
                        GoTo Inicio
                    ElseIf grdProd.Rows(i).Cells("PQtdVenda").FormattedValue * 1 <= 0 Then
                        grdProd.Rows.Remove(grdProd.Rows(i))
                        GoTo Inicio
                    End If
                End If
            End If

            If chkNegativos.Checked = False Then
                If grdProd.Rows(i).Cells("Estoque").FormattedValue * 1 < 0 Then
                    If IsNumeric(grdProd.Rows(i).Cells("PQtdVenda").FormattedValue) = False Then
                        grdProd.Rows.Remove(grdProd.Rows(i))
                        GoTo Inicio
                    ElseIf grdProd.Rows(i).Cells("PQtdVenda").FormattedValue * 1 <= 0 Then
                        grdProd.Rows.Remove(grdProd.Rows(i))
                        GoTo Inicio
                    End If
                End If
            End If
        Next


        LblStatus.Text = ""

    End Sub

    ''' <summary>
    ''' Clears the name and CPF first, so a code that is not found leaves lblCliente empty and
    ''' blocks PesquisaProdutos. A numeric code is padded to six digits, so "42" becomes "000042",
    ''' both in the query and in the textbox.
    ''' </summary>
    Sub Procura_Cliente()
        lblCliente.Text = ""
        txtCPF.Text = ""

        If txtCliente.Text = "" Then
            Exit Sub
        End If

        If IsNumeric(txtCliente.Text) = True Then
            txtCliente.Text = Format(CDbl(txtCliente.Text) * 1, "000000")
        End If

        Dim st1 As String
        st1 = "Select Clientes.*, nfe_municipios.codigo as CodigoMunicipio from Clientes Left join nfe_municipios on concat(nfe_municipios.siglauf, nfe_municipios.nome) = concat(clientes.uf, clientes.municipio)  Where clientes.Codigo = @codigo;"

        Dim adp1 As MySqlDataAdapter
        Dim tr1 As DataTable
        adp1 = New MySqlDataAdapter(st1, BancoDados.ADOCom)
        adp1.SelectCommand.Parameters.AddWithValue("@codigo", txtCliente.Text)
        tr1 = New DataTable
        adp1.Fill(tr1)

        If tr1.Rows.Count > 0 Then
            lblCliente.Text = tr1.Rows(0)("Nome").ToString
            txtCPF.Text = tr1.Rows(0)("CPF").ToString
        End If

    End Sub
    ''' <summary>
    ''' Enter (character 13) runs the lookup and selects the text so the next code can be typed over
    ''' it.
    ''' </summary>
    Private Sub txtCliente_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCliente.KeyPress
        If e.KeyChar = ChrW(13) Then
            Call Procura_Cliente()
            txtCliente.SelectAll()
        End If
    End Sub
    Private Sub txtCliente_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCliente.LostFocus
        Call Procura_Cliente()
    End Sub
    Private Sub cmdClientesFind_Click(sender As Object, e As EventArgs) Handles cmdClientesFind.Click
        f_Clientes_Find.Show()
        f_Clientes_Find.varTela = "produtosfornecedor"
        f_Clientes_Find.Select()
    End Sub
    ''' <summary>
    ''' Drags the form by its title bar. With no button pressed (e.Button 0), the code records the
    ''' cursor offset. While a button is held, it moves the form by the change from that offset.
    ''' </summary>
    Private Sub barTitulo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles barTitulo.MouseMove
        If e.Button = 0 Then
            varMouseX = e.X
            varMouseY = e.Y
        Else
            Me.Left = Me.Left + (e.X - varMouseX)
            Me.Top = Me.Top + (e.Y - varMouseY)
        End If
    End Sub
    ''' <summary>
    ''' Switches to the first tab so the result grid is the one on display.
    ''' </summary>
    Private Sub cmdAtualizar_Click(sender As Object, e As EventArgs) Handles cmdAtualizar.Click
        tab1.SelectedIndex = 0
        Call PesquisaProdutos()

    End Sub

    Private Sub cmdGrupoFind_Click(sender As Object, e As EventArgs) Handles cmdGrupoFind.Click
        f_GrupoProdutos_Find.Show()
        f_GrupoProdutos_Find.varTela = "produtos_fornecedor"
        f_GrupoProdutos_Find.Select()
    End Sub

    ''' <summary>
    ''' Looks up the group in txtGrupoInterno and lists its products in grdProdG. These controls are
    ''' separate from txtGrupoInt and lblGrupoInt, which filter PesquisaProdutos.
    ''' </summary>
    Sub Procura_Grupo()
        lblGrupo.Text = ""
        If txtGrupoInterno.Text = "" Then
            Exit Sub
        End If

        ' Code 999 skips the group lookup and goes straight to the product listing. That listing
        ' matches the group prefix '999%'. Any other code is first passed through
        ' PNFormataSubGrupo, and products are listed only if the group exists.
        If txtGrupoInterno.Text = "999" Then
            lblGrupo.Text = "** Sem grupo"

            Call Procura_Produtos()

            Exit Sub
        Else
            txtGrupoInterno.Text = PNFormataSubGrupo(txtGrupoInterno.Text)
        End If

        Dim st1 As String
        st1 = "Select * from produtos_grupos Where Codigo = @codigo;"

        Dim adp1 As MySqlDataAdapter
        Dim tr1 As DataTable
        adp1 = New MySqlDataAdapter(st1, BancoDados.ADOCom)
        adp1.SelectCommand.Parameters.AddWithValue("@codigo", txtGrupoInterno.Text)
        tr1 = New DataTable
        adp1.Fill(tr1)

        If tr1.Rows.Count > 0 Then
            lblGrupo.Text = tr1.Rows(0)("Descricao").ToString
            Call Procura_Produtos()
        End If

    End Sub

    ''' <summary>
    ''' Lists active products, meaning ativo '1', '-' or null, into grdProdG. On tab 0 it matches
    ''' the description containing txtProcurar, or lists all active products unordered when that box
    ''' is empty. On other tabs it matches groups starting with txtGrupoInterno.
    ''' </summary>
    Private Sub Procura_Produtos()

        Dim tr As DataTable
        Dim cmd As MySqlDataAdapter
        Dim cb As MySqlCommandBuilder
        Dim orderType As String = ""
        tr = New DataTable

        Dim varW As String

        varW = " Where produtos.id <> '' "
        varW = varW & " and (produtos.ativo = '1' or produtos.ativo is null or produtos.ativo = '-') "

        If tabTPesq.SelectedIndex = 0 Then
            If txtProcurar.Text <> "" Then
                varW = varW & " and produtos.Descricao like @procurar order by produtos.descricao " & orderType
            End If
        Else
            varW = varW & " and produtos.grupo like @grupo order by produtos.descricao " & orderType
        End If

        Dim varJ As String = " "
        varJ = varJ & " LEFT JOIN produtos_grupos ON produtos.grupo = produtos_grupos.codigo "

        Dim loja As String = "000001"


        ' Falls back to store 000001 for the stock column when no store code is set.
        If varVG_Empresa.CodigoLoja <> "" Then loja = varVG_Empresa.CodigoLoja

        cmd = New MySqlDataAdapter("Select *, produtos_grupos.Descricao as grupoDesc, EstQuantidade_" & loja & " as estoque from produtos " & varJ & varW, BancoDados.ADOCom)
        cmd.SelectCommand.Parameters.AddWithValue("@procurar", "%" & txtProcurar.Text & "%")
        cmd.SelectCommand.Parameters.AddWithValue("@grupo", txtGrupoInterno.Text & "%")
        cb = New MySqlCommandBuilder(cmd)

        grdProdG.AutoGenerateColumns = False

        cmd.Fill(tr)
        grdProdG.DataSource = tr

        ' The attempt to select the first row fails when the list is empty, and that failure is
        ' ignored.
        Try
            grdProdG.CurrentCell = grdProdG.Rows(0).Cells(1)
        Catch ex As Exception

        End Try

        ' Every listed product starts out selected, and chkTodas is set to match.
        chkTodas.Checked = True
        For i = 0 To grdProdG.RowCount - 1
            grdProdG.Rows(i).Cells("Seleciona").Value = chkTodas.Checked
        Next


    End Sub
    ''' <summary>
    ''' Writes the summed sales quantity of each product into PQtdVenda of matching grdProd rows,
    ''' using the same sales query as PesquisaProdutos.
    ''' </summary>
    Private Sub Procura_VendasGrdP()

        Dim strWhere As String

        strWhere = " Where VendaC.Situacao <> '2' and (VendaC.SituacaoNF <> '99' or VendaC.SituacaoNF is null) "

        If optTipoUD.Checked = True Then
            If IsNumeric(txtDiasVd.Text) = False Then
                txtDiasVd.Text = "90"
            End If

            strWhere = strWhere & " and vendaC.Data > '" & Format(Date.Now.AddDays(CDbl(txtDiasVd.Text) * -1), "yyyy-MM-dd") & "' "
        Else


            If cmdDataIni.Checked = True Then
                strWhere = strWhere & " and vendaC.Data >= '" & Format(cmdDataIni.Value, "yyyy-MM-dd") & "' "
            End If

            If cmdDataFim.Checked = True Then
                strWhere = strWhere & " and vendaC.Data <= '" & Format(cmdDataFim.Value, "yyyy-MM-dd") & "' "
            End If
        End If

        strWhere = strWhere & "Group by vendai.codigoproduto Order by vendai.codigoproduto"

        Dim strsql As String
        strsql = "Select VendaI.Codigoproduto, sum(VendaI.quantidade) as QtdVenda, sum(VendaI.subtotal) as ValorVd  from VendaI LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) " & strWhere

        Dim cmd As MySqlDataAdapter
        Dim tr As DataTable = New DataTable
        cmd = New MySqlDataAdapter(strsql, BancoDados.ADOCom)
        cmd.Fill(tr)


        Dim z2, y2 As Integer
        z2 = 0
        For i = 0 To tr.Rows.Count - 1

            ' Assumes grdProd is ordered by product code like the sales rows. After a match at row
            ' y2, the next search resumes at y2 minus 10, so a match at row 25 resumes at 15,
            ' never below 0. A product with sales but no grid row scans to the end.
            For y2 = z2 To grdProd.Rows.Count - 1

                If tr.Rows(i)("CodigoProduto").ToString = grdProd.Rows(y2).Cells("CodigoProduto").FormattedValue.ToString Then
                    grdProd.Rows(y2).Cells("PQtdVenda").Value = tr.Rows(i)("QtdVenda").ToString
                    z2 = y2 - 10
                    If z2 < 0 Then z2 = 0
                    Exit For
                End If

                LblStatus.Text = "Procurando vendas... " & tr.Rows.Count - i & " - " & tr.Rows(i)("CodigoProduto").ToString
                Application.DoEvents()
            Next
        Next

        LblStatus.Text = ""

    End Sub

End Class
