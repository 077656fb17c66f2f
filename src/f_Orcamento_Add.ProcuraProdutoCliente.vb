' Looks up products and customers for the quote-entry form and writes the results into its
' controls. Procura_CodigoBarras turns a scanned code into a product code, trying the barcode list
' first and the product code second. For scale codes it also sets the current row's quantity from
' the encoded value and the price. Procura_Produto fills the current grid row from the products
' table and its fiscal group, and hands a kit set to list its items to SubProduto_Discriminar,
' which adds one row per component and calls Procura_Produto again for each. Procura_Cliente loads
' the customer, decides whether cboTabela is shown (Procura_Produto reads it), and checks overdue
' receivables. Every grid write goes through grdProd.CurrentRow, so the current cell must sit on
' the target row before each lookup.
Imports MySql.Data.MySqlClient
Partial Public Class f_Orcamento_Add
    Inherits System.Windows.Forms.Form

#Region "Declarações"

#End Region

#Region "Código de Barras"
    ''' <summary>
    ''' Returns the product code for a scanned or typed code, or an empty string when nothing
    ''' matches. Along the way it may also write Quantidade and CodBarras into the grid's current
    ''' row.
    ''' </summary>
    Public Function Procura_CodigoBarras(ByVal varCodigoBarras) As String
        Procura_CodigoBarras = ""

        If Trim(varCodigoBarras) = "" Then
            Exit Function
        End If

        Dim varQuant As Double = 1
        Dim WhereCodBarras As String
        Dim varCodBarrasNum As String = ""

        ' A 13-character code starting with varPrefBalanca is read as a scale label: characters 8
        ' to 12 are read as hundredths, so "01250" gives 12.5, and only the first seven characters
        ' are kept for the search.
        If LeftPN(varCodigoBarras, 1) = varPrefBalanca And Len(varCodigoBarras) = 13 Then
            'Calcula valores
            varQuant = (Mid(varCodigoBarras, 8, 5) * 1) / 100
            ' The added 0.0001 keeps the value from ever equalling 1, so a label whose digits give
            ' exactly 1.00 still takes the price-based branch below; plain codes keep 1 and skip
            ' it.
            varQuant += 0.0001

            varCodigoBarras = Mid(varCodigoBarras, 1, 7)
        End If

        'Verifica Código de Barras
        If IsNumeric(varCodigoBarras) Then
            ' A numeric code is also tried zero-padded to 13 digits, so "789" is searched as
            ' "0000000000789" too. For a non-numeric code WhereCodBarras stays Nothing and adds
            ' nothing to the SQL.
            varCodBarrasNum = Format(varCodigoBarras * 1, "0000000000000")
            WhereCodBarras = " or CodigoBarras like @CodBarrasNum "
        End If

        ' CodigoBarras holds codes wrapped in pipes, so the parameters are matched as "%|code|%".
        ' Ordering by CodigoProduto descending makes the highest product code win when several
        ' products carry the same code.
        Dim Sql As String =
           "Select codigoproduto, precovenda, PrecoPromocao, DataEntradaPromocao, DataFimPromocao  from produtos where CodigoBarras like @CodBarras " _
           & WhereCodBarras _
           & " Order by CodigoProduto desc"

        Dim Verifica_Existe As Boolean = False

        ' Runs at most twice: the first pass searches barcodes, and on a miss the second searches
        ' the same input as a product code. A second miss leaves the result empty.
        Do While True
            Dim da As New MySqlDataAdapter(Sql, ADOCom)
            If Verifica_Existe Then
                da.SelectCommand.Parameters.AddWithValue("@CodigoProduto", CStr(varCodigoBarras))
            Else
                da.SelectCommand.Parameters.AddWithValue("@CodBarras", "%|" & CStr(varCodigoBarras) & "|%")
                da.SelectCommand.Parameters.AddWithValue("@CodBarrasNum", "%|" & varCodBarrasNum & "|%")
            End If
            Dim dt As New DataTable
            da.Fill(dt)

            If dt.Rows.Count > 0 Then
                Procura_CodigoBarras = dt.Rows(0).Item("codigoproduto").ToString
                ' Only scale labels reach this branch. The promotional price is chosen by the same
                ' date rules as in Procura_Produto.
                If Not varQuant = 1 Then
                    Dim varPreco As Double = dt.Rows(0).Item("precovenda").ToString

                    If IsNumeric(dt.Rows(0).Item("PrecoPromocao").ToString) Then
                        If IsDate(dt.Rows(0).Item("DataEntradaPromocao").ToString) Then
                            If IsDate(dt.Rows(0).Item("DataFimPromocao").ToString) Then
                                If Not Format(CDate(dt.Rows(0).Item("DataEntradaPromocao").ToString), "yyyyMMdd") > Format(Date.Now, "yyyyMMdd") Then
                                    If Not Format(CDate(dt.Rows(0).Item("DataFimPromocao").ToString), "yyyyMMdd") < Format(Date.Now, "yyyyMMdd") Then
                                        varPreco = dt.Rows(0).Item("PrecoPromocao").ToString * 1
                                    End If
                                End If
                            Else
                                If Not Format(CDate(dt.Rows(0).Item("DataEntradaPromocao").ToString), "yyyyMMdd") > Format(Date.Now, "yyyyMMdd") Then
                                    varPreco = dt.Rows(0).Item("PrecoPromocao").ToString * 1
                                End If
                            End If
                        End If
                    End If

                    ' The encoded value is divided by the unit price to give the quantity: 12.5001
                    ' at a price of 25 gives about 0.5. A price of 0 gives Infinity, since Double
                    ' division does not throw.
                    Dim varTotal As Double = varQuant / varPreco
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varTotal
                End If
                ' On a product-code match, the CodBarras cell shows the six-digit padded code in
                ' grey italics rather than as typed.
                If Verifica_Existe = True Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = varCodigoBarras
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Style.Font = New System.Drawing.Font("Segoe UI", 10, FontStyle.Italic)
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Style.ForeColor = Color.DimGray
                End If

                Exit Do
            ElseIf Verifica_Existe = True Then
                Exit Do
            Else
                Verifica_Existe = True
                ' The second pass pads a numeric input to six digits, so "42" is queried as
                ' "000042".
                If IsNumeric(varCodigoBarras) Then varCodigoBarras = Format(varCodigoBarras * 1, "000000")
                Sql = "Select codigoproduto, precovenda, PrecoPromocao, DataEntradaPromocao, DataFimPromocao from produtos where CodigoProduto = @CodigoProduto " _
                    & " Order by CodigoProduto desc"
            End If
        Loop

        Exit Function

    End Function

#End Region

#Region "Procura Produto"

    ''' <summary>
    ''' Refills the current grid row from the product code typed in it, keeping only the barcode and
    ''' quantity the user entered. A kit set to list its items is expanded instead of filled.
    ''' </summary>
    Public Sub Procura_Produto()

        Dim varCodigoProduto As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString
        Dim varCodigoBarras As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").FormattedValue.ToString
        Dim varQuantidade As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").FormattedValue.ToString

        ' Every cell is blanked first, so nothing from a previously looked-up product survives.
        ' The barcode and quantity are then put back, and Item numbers the row from 1, so row
        ' index 4 shows "05".
        For i As Integer = 0 To grdProd.Columns.Count - 1
            grdProd.Rows(grdProd.CurrentRow.Index).Cells(i).Value = ""
        Next

        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = varCodigoBarras
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varQuantidade

        grdProd.Rows(grdProd.CurrentRow.Index).Cells("Item").Value = Format(grdProd.CurrentRow.Index + 1, "00")

        ' "42" is padded to "000042" to match the stored code; a non-numeric code is queried as
        ' typed.
        If IsNumeric(varCodigoProduto) Then varCodigoProduto = Format(varCodigoProduto * 1, "000000")

        ' An emptied code leaves the row blank except for barcode, quantity and item number, and
        ' totals are recalculated so its old value drops out.
        If varCodigoProduto = "" Then
            Calcula_Total(True, True)
            Exit Sub
        End If

        ' When the current row is the grid's last, a row is added and the current cell moves to
        ' column 1 of the row just above the current row's index after the add. Every later write
        ' in this method goes through CurrentRow.
        If grdProd.CurrentRow.Index = grdProd.Rows.Count - 1 Then
            grdProd.Rows.Add()
            grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index - 1).Cells(1)
        End If

        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = varCodigoProduto
        ' Fiscal group values come under aliases ending in GF, so they do not clash with the
        ' product's own NCM, ICMS and item-type columns read further down. The left join still
        ' returns a product with no group, and those aliases then read as empty strings.
        Dim Sql As String = "Select produtos.*, grupo_fiscal.NCM as NCM_GF, grupo_fiscal.ICMS_Base as ICMS_BaseGF, grupo_fiscal.ICMS_Aliquota as ICMS_AliquotaGF, grupo_fiscal.tipoitem as TipoItemGF, concat(grupo_fiscal.icms_o, grupo_fiscal.icms_st) as CST_ICMS from produtos left join grupo_fiscal on produtos.grupof = grupo_fiscal.codigo Where CodigoProduto = @CodigoProduto;"
        Dim da As New MySqlDataAdapter(Sql, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varCodigoProduto)
        Dim dt As New DataTable
        da.Fill(dt)

        If dt.Rows.Count > 0 Then

            ' A blank quantity defaults to 1 when the row has no description yet.
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue.ToString = "" Then
                If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").FormattedValue.ToString = "" Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = "1"
                End If
            End If
            If dt.Rows(0).Item("TipoItem").ToString = "05" Then
                If dt.Rows(0).Item("DiscriminarItens").ToString = "1" Then
                    ' A kit (TipoItem "05") set to list its items is replaced by its components,
                    ' and this row is not filled beyond its description, which it keeps until it is removed:
                    ' under Mono grdProd_SelectionChanged moves the current cell back to a row above with no
                    ' description, and the items would go on it.
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Value = dt.Rows(0).Item("Descricao").ToString
                    SubProduto_Discriminar(varCodigoProduto, grdProd.CurrentRow.Index, grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").FormattedValue.ToString * 1)
                    Exit Sub
                End If
            End If

            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Value = dt.Rows(0).Item("Descricao").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Unidade").Value = dt.Rows(0).Item("Unidade").ToString
            ' A missing or non-numeric sale price becomes 0 rather than an error.
            If IsNumeric(dt.Rows(0).Item("PrecoVenda").ToString) Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = dt.Rows(0).Item("PrecoVenda").ToString * 1
            Else
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = 0
            End If
            ' A numeric promotional price with a valid start date applies when today is not before
            ' the start and, if a valid end date exists, not after the end. Dates are compared as
            ' yyyyMMdd strings, whose text order matches date order.
            If IsNumeric(dt.Rows(0).Item("PrecoPromocao").ToString) Then
                If IsDate(dt.Rows(0).Item("DataEntradaPromocao").ToString) Then
                    If IsDate(dt.Rows(0).Item("DataFimPromocao").ToString) Then
                        If Not Format(CDate(dt.Rows(0).Item("DataEntradaPromocao").ToString), "yyyyMMdd") > Format(Date.Now, "yyyyMMdd") Then
                            If Not Format(CDate(dt.Rows(0).Item("DataFimPromocao").ToString), "yyyyMMdd") < Format(Date.Now, "yyyyMMdd") Then
                                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = dt.Rows(0).Item("PrecoPromocao").ToString * 1
                                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Promocao").Value = "1"
                            End If
                        End If
                    Else
                        If Not Format(CDate(dt.Rows(0).Item("DataEntradaPromocao").ToString), "yyyyMMdd") > Format(Date.Now, "yyyyMMdd") Then
                            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = dt.Rows(0).Item("PrecoPromocao").ToString * 1
                            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Promocao").Value = "1"
                        End If
                    End If
                End If
            End If
            ' Promocao ends as "1" for a promotional price or "0" otherwise. The price cell is
            ' amber only in the first case; otherwise it matches the description cell's
            ' background.
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Promocao").Value = "1" Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Style.BackColor = Color.FromArgb(250, 215, 100)
            Else
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Promocao").Value = "0"
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Style.BackColor = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Style.BackColor
            End If

            ' The cost table replaces any sale or promotional price with UCusto_NotaFiscalGeral
            ' and marks Promocao as "PCusto". Procura_Cliente shows cboTabela only for a customer
            ' whose special table is PCusto and a user granted access.
            If cboTabela.Visible Then
                If cboTabela.Text = "Preço Custo" Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Promocao").Value = "PCusto"
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = dt.Rows(0).Item("UCusto_NotaFiscalGeral").ToString * 1
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Style.ForeColor = Color.Blue
                End If
            End If

            ' colValorAtual takes a copy of the unit price as just looked up, with the same
            ' colours.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("colValorAtual").Style.BackColor = grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Style.BackColor
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("colValorAtual").Style.ForeColor = grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Style.ForeColor
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("colValorAtual").Value = grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").FormattedValue

            ' Stock shows "0" unless this store's column EstQuantidade_<CodigoLoja> is numeric.
            ' With VendaSomarEstoqueFiliais set to "1", it becomes the sum of the numeric columns
            ' EstQuantidade_000001 to EstQuantidade_000009, so 3 and 5 in two of them give 8. The
            ' sum is only taken when this store's own column is numeric.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = "0"
            If IsNumeric(dt.Rows(0).Item("EstQuantidade_" & varVG_Empresa.CodigoLoja).ToString) Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = dt.Rows(0).Item("EstQuantidade_" & varVG_Empresa.CodigoLoja).ToString
                If Config_VeltaTia("VendaSomarEstoqueFiliais", "0", False, False, "*", "") = "1" Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = "0"
                    For i As Integer = 1 To 9
                        If IsNumeric(dt.Rows(0).Item("EstQuantidade_" & Format(i, "000000")).ToString) Then
                            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").FormattedValue.ToString * 1 + dt.Rows(0).Item("EstQuantidade_" & Format(i, "000000")).ToString * 1
                        End If
                    Next
                End If
            End If
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Style.Font = New System.Drawing.Font("Segoe UI", 10, FontStyle.Italic)

            ' Zero or negative stock is shown bold in firebrick, and negative stock also gets the
            ' amber background.
            If IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").FormattedValue) Then
                If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").FormattedValue * 1 * 1 <= 0 Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Style.Font = New System.Drawing.Font("Segoe UI", 10, FontStyle.Italic Or FontStyle.Bold)
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Style.ForeColor = Color.Firebrick
                    If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").FormattedValue * 1 * 1 < 0 Then
                        grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Style.BackColor = Color.FromArgb(250, 215, 100)
                    End If
                End If
            End If

            ' Fiscal group values are written first and then overridden. A product with its own
            ' NCM_SH replaces the NCM, and only such a product with TributacaoIndividual "1" also
            ' replaces CST, base and rate; a blank NCM_SH keeps the group's tax data even when
            ' TributacaoIndividual is "1".
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMS").Value = dt.Rows(0).Item("ICMS_BaseGF").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ICMS").Value = dt.Rows(0).Item("ICMS_AliquotaGF").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("GrupoFiscal").Value = dt.Rows(0).Item("GrupoF").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("TipoItem").Value = dt.Rows(0).Item("TipoItemGF").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST").Value = dt.Rows(0).Item("CST_ICMS").ToString

            grdProd.Rows(grdProd.CurrentRow.Index).Cells("NCM").Value = dt.Rows(0).Item("NCM_GF").ToString

            If Not dt.Rows(0).Item("NCM_SH").ToString = "" Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("NCM").Value = dt.Rows(0).Item("NCM_SH").ToString
                If dt.Rows(0).Item("TributacaoIndividual").ToString = "1" Then
                    ' CST is built by appending ICMS_ST to ICMS_O, the same concatenation the
                    ' query does for the group's CST_ICMS.
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST").Value = dt.Rows(0).Item("ICMS_O").ToString
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST").Value += dt.Rows(0).Item("ICMS_ST").ToString
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMS").Value = dt.Rows(0).Item("ICMS_Base").ToString
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ICMS").Value = dt.Rows(0).Item("ICMS_Aliquota").ToString
                End If
            End If

            ' Totals are recalculated only when the product was found. An unknown code leaves the
            ' row holding only barcode, quantity, item number and code.
            Calcula_Total(True, True)
        End If

    End Sub

    ''' <summary>
    ''' Replaces a kit row with one row per component from subprodutos, fills each by a recursive
    ''' Procura_Produto call, and then removes the kit row.
    ''' </summary>
    Private Sub SubProduto_Discriminar(ByVal varCodSubProduto As String, ByVal varRowProd As Integer, ByVal varQuant As Double)
        ' The kit row's product code is cleared before components are added, so it carries no
        ' product while it waits to be removed.
        grdProd.Rows(varRowProd).Cells("CodigoProduto").Value = ""
        Dim Sql As String = "Select * from subprodutos where CodigoProduto =  @CodigoProduto;"
        Dim da As New MySqlDataAdapter(Sql, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varCodSubProduto)
        Dim dt As New DataTable
        da.Fill(dt)

        ' Components are appended after the last grid row and not inserted at the kit's row: each
        ' goes on the row Rows.Add puts above the blank row at the bottom, so a component kit
        ' expanded before it leaves the next component below its own items.
        Dim varRowKit As Integer = varRowProd
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Rows.Add returns the index of the new row, which is then made current because
            ' Procura_Produto works only on grdProd.CurrentRow.
            varRowProd = grdProd.Rows.Add()
            grdProd.Refresh()
            grdProd.Rows(varRowProd).Cells("CodigoProduto").Value = dt.Rows(i).Item("CodigoComponente").ToString
            ' The component quantity is set before Procura_Produto, which keeps it, and is
            ' multiplied by the kit quantity: 2 per kit times 3 kits gives 6, and a component kit
            ' passes it on.
            grdProd.Rows(varRowProd).Cells("Quantidade").Value = dt.Rows(i).Item("Quantidade").ToString * varQuant
            grdProd.CurrentCell = grdProd.Rows(varRowProd).Cells(1)
            grdProd.Refresh()
            Procura_Produto()
            grdProd.Refresh()
        Next

        ' The current cell moves to the last row before the kit row is removed. varRowKit still
        ' points at the kit because every component was added after it, and removing the kit
        ' shifts the following rows up by one. A kit with no components is simply removed.
        grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(1)
        grdProd.Refresh()
        grdProd.Rows.Remove(grdProd.Rows(varRowKit))
    End Sub

#End Region

#Region "Procura Cliente"
    ''' <summary>
    ''' Loads the customer typed in txtCliente into the header labels and varTyCliente. Everything
    ''' is reset first, so a failed or empty lookup leaves no earlier customer on screen.
    ''' </summary>
    Public Sub Procura_Cliente()

        Dim EmptyP As New tyClientes
        varTyCliente = EmptyP
        txtNome.Text = ""
        txtCPF.Text = ""
        LblContasVencidas.Visible = False
        lblEndereco.Text = ""
        lblBairro.Text = ""
        lblMunicipio.Text = ""
        lblTelefone.Text = ""
        cboTabela.Visible = False

        If txtCliente.Text = "" Then
            Exit Sub
        End If

        ' The padded code is written back to txtCliente, so Procura_ContasCliente, which reads the
        ' box, queries the same "000057" form for input "57".
        If IsNumeric(txtCliente.Text) Then txtCliente.Text = Format(txtCliente.Text * 1, "000000")
        ' Municipalities are matched on state abbreviation and name concatenated, giving
        ' CodigoMunicipio. A customer with no match still loads, with that column empty.
        Dim Sql As String = "Select Clientes.*, nfe_municipios.codigo as CodigoMunicipio from Clientes " _
                            & "Left join nfe_municipios on concat(nfe_municipios.siglauf, nfe_municipios.nome) = concat(clientes.uf, clientes.municipio) " _
                            & " Where clientes.Codigo = @Codigo;"
        Dim da As New MySqlDataAdapter(Sql, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Codigo", txtCliente.Text)
        Dim dt As New DataTable
        da.Fill(dt)

        If dt.Rows.Count > 0 Then
            txtNome.Text = dt.Rows(0).Item("Nome").ToString
            txtCPF.Text = dt.Rows(0).Item("CPF").ToString

            varTyCliente.Nome = txtNome.Text
            varTyCliente.CPF = dt.Rows(0).Item("CPF").ToString
            varTyCliente.InscEst = dt.Rows(0).Item("InscricaoEstadual").ToString
            varTyCliente.Endereco = dt.Rows(0).Item("Endereco").ToString
            varTyCliente.End_Numero = dt.Rows(0).Item("Numero").ToString
            varTyCliente.End_Complemento = dt.Rows(0).Item("Complemento").ToString
            varTyCliente.End_Bairro = dt.Rows(0).Item("Bairro").ToString
            lblBairro.Text = dt.Rows(0).Item("Bairro").ToString
            varTyCliente.End_Municipio = dt.Rows(0).Item("Municipio").ToString
            lblMunicipio.Text = dt.Rows(0).Item("Municipio").ToString
            varTyCliente.End_UF = dt.Rows(0).Item("UF").ToString
            varTyCliente.End_CEP = dt.Rows(0).Item("CEP").ToString
            varTyCliente.Telefone = dt.Rows(0).Item("Telefone").ToString
            varTyCliente.E_mail = dt.Rows(0).Item("E_mail").ToString

            lblEndereco.Text = dt.Rows(0).Item("Endereco").ToString & ", " & dt.Rows(0).Item("Numero").ToString
            If Not dt.Rows(0).Item("Complemento").ToString = "" Then
                lblEndereco.Text += " - " & dt.Rows(0).Item("Complemento").ToString
            End If
            lblTelefone.Text = dt.Rows(0).Item("Telefone").ToString

            ' Only a customer whose TabelaEspecial is "PCusto" can see cboTabela, and only when
            ' Usuario_Acesso allows VendaCusto. Procura_Produto reads its visibility and text when
            ' pricing.
            If dt.Rows(0).Item("TabelaEspecial").ToString = "PCusto" Then
                cboTabela.Visible = Usuario_Acesso("VendaCusto", 1, varSNO.N, "")
            Else
                cboTabela.Visible = False
            End If

            ' Characters 5 to 14 of the joined municipality code pass through AFuncoes.DesCripto
            ' before being stored.
            varTyCliente.Municipio_Cod = AFuncoes.DesCripto(Mid(dt.Rows(0).Item("CodigoMunicipio").ToString, 5, 10))

            Procura_ContasCliente()

            Call Foca_grdProdutos()
        End If

        ' The quotes tab is reprocessed whether or not the customer was found, but not for a blank
        ' code, which returned earlier.
        If tab1.SelectedIndex = 1 Then
            Call Processa_Orcamentos()
        End If

    End Sub

    ''' <summary>
    ''' Warns about the customer's overdue receivables, using the visible label as an "already
    ''' warned" flag. Procura_Cliente hides it before calling, so each lookup checks again.
    ''' </summary>
    Private Sub Procura_ContasCliente()

        If LblContasVencidas.Visible Then
            Exit Sub
        End If

        Dim Filtro As String = " where codigoparticipante = @CodigoParticipante and TipoRP = 'R' and Situacao = '00' "

        ' Counts open receivables (TipoRP "R", Situacao "00") due today or earlier, with today
        ' written into the SQL as yyyy-MM-dd. Grouping by participant yields one row or none, so
        ' any row means at least one overdue account.
        Dim Sql As String = "select count(id) as QtdContas from contas_rp " _
                     & Filtro _
                     & " and vencimento <= '" & Format(Date.Now, "yyyy-MM-dd") & "' " _
                     & " group by codigoparticipante " _
                     & " order by sum(ValorParcela) desc "

        Dim da As New MySqlDataAdapter(Sql, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@CodigoParticipante", txtCliente.Text)
        Dim dt As New DataTable
        da.Fill(dt)

        If dt.Rows.Count > 0 Then
            LblContasVencidas.ForeColor = Color.Yellow
            LblContasVencidas.Visible = True
            ' The count is shown both in the yellow label and in a blocking message box.
            LblContasVencidas.Text = "Cliente possui " & dt.Rows(0).Item("QtdContas").ToString * 1 & " conta(s) vencida(s)."
            MsgBox("Cliente possui " & dt.Rows(0).Item("QtdContas").ToString * 1 & " conta(s) vencida(s).", vbCritical, "Aviso")
        End If

    End Sub

#End Region

End Class
