' Implements the customer, fiscal-operation and cash-register lookups and the discount spreading
' for the sales form, plus edit permissions for the product grid. Each lookup runs a parameterized
' MySqlDataAdapter query on the shared ADOCom connection into a DataTable and copies the first row
' into form-level state (varTyCliente, varTyOperacao, varTipoCaixaPDV) and labels. Procura_Cliente
' resets the customer state before querying. When a customer is found, it then calls
' Procura_ContasCliente, Procura_Relacionamento and Foca_grdProdutos in that order.
' Procura_Operacao ends with Confere_Operacao, and Calcula_DescontoRS depends on Calcula_Total
' recomputing grid totals between its steps.
Imports System.Data.SqlClient
Imports System.Management
Imports System.Drawing.Color
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Partial Public Class f_VendasPI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The argument picks which address column set fills the address fields: no suffix, suffix 2 or
    ''' suffix 3. Any other value leaves them empty after the reset.
    ''' </summary>
    Public Sub Procura_Cliente(varNEndereco As Integer) 'Caso informado outro número de endereço, no campo é procurado estes dados.
        '1=Endereço Principal, 2=Endereço de cobrança, 3=Endereço de entrega
        LblCredSusp.Visible = False
        ' A fresh tyClientes replaces the customer record before anything else, so an empty code
        ' or a failed lookup leaves nothing from the previous customer.
        Dim varTyClienteLimpar As New tyClientes
        varTyCliente = varTyClienteLimpar
        lblCliente.Text = ""
        txtCPF.Text = ""
        varTyCliente.Nome = ""
        varTyCliente.CPF = ""
        varTyClienteLimpar.IM = ""
        varTyCliente.InscEst = ""
        varTyCliente.Endereco = ""
        varTyCliente.End_Numero = ""
        varTyCliente.End_Complemento = ""
        varTyCliente.End_Bairro = ""
        varTyCliente.End_Municipio = ""
        varTyCliente.End_UF = ""
        varTyCliente.End_CEP = ""
        varTyCliente.Telefone = ""
        varTyCliente.E_mail = ""
        varTyCliente.Municipio_Cod = ""
        varTyCliente.SubstitutoTrib = False
        varTyCliente.PaisOrigem = ""
        varTyCliente.DocEstrangeiro = ""
        varTyCliente.LimiteCredito = 0
        LblContasVencidas.Visible = False
        lblEndereco.Text = "" : lblBairro.Text = "" : lblMunicipio.Text = ""
        ' The exit comes after the clearing, so emptying the code field blanks the whole customer
        ' panel.
        If txtCliente.Text = "" Then Exit Sub
        ' Numeric codes are padded to six digits, e.g. "42" is searched as "000042". Non-numeric
        ' text is searched exactly as typed.
        If IsNumeric(txtCliente.Text) = True Then txtCliente.Text = Format((txtCliente.Text * 1), "000000")
        ' The municipality join matches on UF and city name concatenated, so CodigoMunicipio comes
        ' back empty unless both match a row exactly.
        Dim varComando As String = "Select Clientes.*, nfe_municipios.codigo as CodigoMunicipio from Clientes Left join nfe_municipios on concat(nfe_municipios.siglauf, nfe_municipios.nome) = concat(clientes.uf, clientes.municipio)  Where clientes.Codigo = @Codigo;"
        Dim adpClientes As New MySqlDataAdapter(varComando, ADOCom)
        adpClientes.SelectCommand.Parameters.AddWithValue("@Codigo", txtCliente.Text)
        Dim dtbClientes As New DataTable
        adpClientes.Fill(dtbClientes)
        ' With no matching row nothing else runs: the panel stays blank and the account,
        ' relationship and grid-focus steps are skipped.
        If dtbClientes.Rows.Count > 0 Then
            lblCliente.Text = dtbClientes.Rows(0)("Nome").ToString
            txtCPF.Text = dtbClientes.Rows(0)("CPF").ToString
            varTyCliente.Nome = lblCliente.Text
            varTyCliente.CPF = dtbClientes.Rows(0)("CPF").ToString
            ' In checkout mode a CPF with no digits only raises a warning; the lookup still
            ' carries on.
            If varCheckOut = True Then
                If Trim(Somente_Numero(varTyCliente.CPF)) = "" Then
                    MsgBox("Cliente sem CPF, não é permitido NFC-e.", MsgBoxStyle.Information, "Aviso")
                End If
            End If
            varTyCliente.InscEst = dtbClientes.Rows(0)("InscricaoEstadual").ToString
            If dtbClientes.Rows(0)("InscricaoMunicipal").ToString <> "" Then varTyCliente.IM = dtbClientes.Rows(0)("InscricaoMunicipal").ToString
            varTyCliente.SubstitutoTrib = False
            ' VB converts the stored text to Boolean, so "True"/"False" or numeric text such as
            ' "1" or "0" work here.
            If dtbClientes.Rows(0)("SubstitutoTributario").ToString <> "" Then varTyCliente.SubstitutoTrib = dtbClientes.Rows(0)("SubstitutoTributario").ToString
            ' BloquearCredito = "1" only shows the suspended-credit label; it does not stop the
            ' lookup.
            If dtbClientes.Rows(0)("BloquearCredito").ToString = "1" Then LblCredSusp.Visible = True
            If dtbClientes.Rows(0)("PaisOrigem").ToString <> "" Then varTyCliente.PaisOrigem = dtbClientes.Rows(0)("PaisOrigem").ToString
            If dtbClientes.Rows(0)("DocumentoOutros").ToString <> "" Then varTyCliente.DocEstrangeiro = dtbClientes.Rows(0)("DocumentoOutros").ToString
            ' Only a main-address lookup rebuilds the address combo. Lookups for address 2 or 3
            ' keep the list built earlier. fraEnd is shown only when a second or third address
            ' exists.
            If varNEndereco = 1 Then ' 1=Endereço Principal
                cboEndereco.Items.Clear()
                cboEndereco.Items.Add(dtbClientes.Rows(0)("Endereco").ToString & ", " & dtbClientes.Rows(0)("Numero").ToString)
                fraEnd.Visible = False
                If dtbClientes.Rows(0)("Endereco2").ToString <> "" Then
                    cboEndereco.Items.Add(dtbClientes.Rows(0)("Endereco2").ToString & ", " & dtbClientes.Rows(0)("Numero2").ToString)
                    fraEnd.Visible = True
                End If
                If dtbClientes.Rows(0)("Endereco3").ToString <> "" Then
                    cboEndereco.Items.Add(dtbClientes.Rows(0)("Endereco3").ToString & ", " & dtbClientes.Rows(0)("Numero3").ToString)
                    fraEnd.Visible = True
                End If
                ' Items.Clear leaves SelectedIndex at -1, so the first entry is always selected
                ' whenever fraEnd is shown. varProcurandoCliente is True only while that
                ' assignment runs, marking the change as coming from this lookup.
                If cboEndereco.SelectedIndex < 0 And fraEnd.Visible = True Then
                    varProcurandoCliente = True
                    cboEndereco.SelectedIndex = 0
                    varProcurandoCliente = False
                End If
            End If
            If varNEndereco = 1 Then ' 1 = Endereço Principal
                varTyCliente.Endereco = dtbClientes.Rows(0)("Endereco").ToString
                varTyCliente.End_Numero = dtbClientes.Rows(0)("Numero").ToString
                varTyCliente.End_Complemento = dtbClientes.Rows(0)("Complemento").ToString
                varTyCliente.End_Bairro = dtbClientes.Rows(0)("Bairro").ToString
                varTyCliente.End_Municipio = dtbClientes.Rows(0)("Municipio").ToString
                varTyCliente.End_UF = dtbClientes.Rows(0)("UF").ToString
                varTyCliente.End_CEP = dtbClientes.Rows(0)("CEP").ToString
            End If
            If varNEndereco = 2 Then ' 2 = Endereço Cobrança
                varTyCliente.Endereco = dtbClientes.Rows(0)("Endereco2").ToString
                varTyCliente.End_Numero = dtbClientes.Rows(0)("Numero2").ToString
                varTyCliente.End_Complemento = dtbClientes.Rows(0)("Complemento2").ToString
                varTyCliente.End_Bairro = dtbClientes.Rows(0)("Bairro2").ToString
                varTyCliente.End_Municipio = dtbClientes.Rows(0)("Municipio2").ToString
                varTyCliente.End_UF = dtbClientes.Rows(0)("UF2").ToString
                varTyCliente.End_CEP = dtbClientes.Rows(0)("CEP2").ToString
            End If
            If varNEndereco = 3 Then ' 3 = Endereço de entrega do produto.
                varTyCliente.Endereco = dtbClientes.Rows(0)("Endereco3").ToString
                varTyCliente.End_Numero = dtbClientes.Rows(0)("Numero3").ToString
                varTyCliente.End_Complemento = dtbClientes.Rows(0)("Complemento3").ToString
                varTyCliente.End_Bairro = dtbClientes.Rows(0)("Bairro3").ToString
                varTyCliente.End_Municipio = dtbClientes.Rows(0)("Municipio3").ToString
                varTyCliente.End_UF = dtbClientes.Rows(0)("UF3").ToString
                varTyCliente.End_CEP = dtbClientes.Rows(0)("CEP3").ToString
            End If
            Dim varRetornoTelefone As String = dtbClientes.Rows(0)("Telefone").ToString
            Dim varRetornoRecado As String
            Dim varTelefone As String = dtbClientes.Rows(0)("Telefone").ToString
            ' The phone field holds parts separated by "·", and only the text before the first
            ' separator is kept. For example, "A·B·C" gives Telefone "A". The loop runs at most
            ' once because of Exit Do. With no separator, the whole field is kept as Telefone.
            Do While InStr(varTelefone, "·") <> 0
                varRetornoTelefone = LeftPN(varTelefone, InStr(varTelefone, "·") - 1)
                varTelefone = Mid(varTelefone, InStr(varTelefone, "·") + 1, 500)
                varRetornoRecado = LeftPN(varTelefone, InStr(varTelefone, "·") - 1)
                varTelefone = Mid(varTelefone, InStr(varTelefone, "·") + 1, 500)
                varTelefone = Mid(varTelefone, InStr(varTelefone, "·") + 1, 500)
                Exit Do
            Loop
            varTyCliente.Telefone = varRetornoTelefone
            varTyCliente.E_mail = dtbClientes.Rows(0)("E_mail").ToString
            varTyCliente.LimiteCredito = 0
            ' LimiteCredito stays 0 when the column is empty or not numeric.
            If IsNumeric(dtbClientes.Rows(0)("LimiteCredito").ToString) = True Then varTyCliente.LimiteCredito = dtbClientes.Rows(0)("LimiteCredito").ToString * 1
            ' DesCripto receives the joined code from its fifth character on, up to ten
            ' characters. When the join found no city, the text passed is empty.
            varTyCliente.Municipio_Cod = DesCripto(Mid(dtbClientes.Rows(0)("CodigoMunicipio").ToString, 5, 10))
            ' A customer with a country of origin has its code, city and UF overwritten after the
            ' address was chosen. The labels then show EXTERIOR / EX whichever address was
            ' requested.
            If varTyCliente.PaisOrigem <> "" Then
                varTyCliente.Municipio_Cod = "9999999"
                varTyCliente.End_Municipio = "EXTERIOR"
                varTyCliente.End_UF = "EX"
            End If
            lblEndereco.Text = varTyCliente.Endereco & ", " & varTyCliente.End_Numero
            If varTyCliente.End_Complemento <> "" Then lblEndereco.Text += " - " & varTyCliente.End_Complemento
            lblBairro.Text = varTyCliente.End_Bairro
            lblMunicipio.Text = varTyCliente.End_Municipio & " / " & varTyCliente.End_UF
            Procura_ContasCliente()
            Procura_Relacionamento()
            Foca_grdProdutos()
        End If
    End Sub
    ''' <summary>
    ''' The guard works because Procura_Cliente hides LblContasVencidas first, so the overdue check
    ''' and its message box run once per customer lookup.
    ''' </summary>
    Private Sub Procura_ContasCliente()
        If LblContasVencidas.Visible = True Then Exit Sub
        Dim varWhere As String = " where codigoparticipante = @Codigo and TipoRP = 'R' and Situacao = '00' "
        ' It counts receivables ('R', Situacao '00') due today or earlier, since the comparison is
        ' <=. Grouping by participant returns no row at all when there are none, so nothing is
        ' shown.
        Dim varComando As String = "select count(id) as QtdContas from contas_rp " & varWhere & " and vencimento <= '" & Format(Date.Now, "yyyy-MM-dd") & "' group by codigoparticipante order by sum(ValorParcela) desc "
        Dim adpC As New MySqlDataAdapter(varComando, ADOCom)
        adpC.SelectCommand.Parameters.AddWithValue("@Codigo", txtCliente.Text)
        Dim dtbC As New DataTable
        adpC.Fill(dtbC)
        If dtbC.Rows.Count > 0 Then
            LblContasVencidas.ForeColor = Yellow
            LblContasVencidas.Visible = True
            ' Multiplying by 1 turns the count text into a number, e.g. "3" gives "Cliente possui
            ' 3 conta(s) vencida(s).".
            LblContasVencidas.Text = "Cliente possui " & dtbC.Rows(0)("QtdContas").ToString * 1 & " conta(s) vencida(s)."
            MsgBox("Cliente possui " & dtbC.Rows(0)("QtdContas").ToString * 1 & " conta(s) vencida(s).", MsgBoxStyle.Critical, "Aviso")
        End If
    End Sub
    Public Sub Procura_Operacao()
        If Me.Visible = False Then Exit Sub
        lblOperacao.Text = ""
        ' The payment button is made visible on every call; only a "CR" cash type hides it again
        ' near the end.
        btnPagamento.Visible = True
        If lblCodigoOperacao.Text = "" Then Exit Sub
        If IsNumeric(lblCodigoOperacao.Text) = True Then
            ' The code is padded to three digits, e.g. "5" becomes "005", so the comparisons with
            ' "001", "049" and so on below work.
            lblCodigoOperacao.Text = Format((lblCodigoOperacao.Text * 1), "000")
        End If
        ' Operation 001 needs no permission. Any other code needs OperacoesFiscaisNFe access;
        ' without it the method stops with the description blank and Confere_Operacao never
        ' called.
        If lblCodigoOperacao.Text <> "001" Then
            If Usuario_Acesso("OperacoesFiscaisNFe", 1, varSNO.N, "") = False Then Exit Sub
        End If
        Dim varComando As String = "Select * from operacoes Where Codigo = @Codigo;"
        Dim adpOP As New MySqlDataAdapter(varComando, ADOCom)
        adpOP.SelectCommand.Parameters.AddWithValue("@Codigo", lblCodigoOperacao.Text)
        Dim dtbOP As New DataTable
        adpOP.Fill(dtbOP)
        ' If the code is not found, the label stays blank but varTyOperacao keeps the previous
        ' operation's values, and the checks below still run on them.
        If dtbOP.Rows.Count > 0 Then
            lblOperacao.Text = dtbOP.Rows(0)("Descricao").ToString
            varTyOperacao.TipoES = dtbOP.Rows(0)("TipoES").ToString
            varTyOperacao.TipoCxES = dtbOP.Rows(0)("TipoCxES").ToString
            varTyOperacao.TipoCaixa = dtbOP.Rows(0)("TipoCaixa").ToString
            varTyOperacao.GeraCaixa = dtbOP.Rows(0)("GeraCaixa").ToString
            ' 001 gets a default chart-of-accounts code, which a non-empty CodigoPlanoContas in
            ' the row then replaces; other codes start with none.
            varTyOperacao.CodPlanoContas = If(lblCodigoOperacao.Text = "001", "004.01", "")
            If dtbOP.Rows(0)("CodigoPlanoContas").ToString <> "" Then
                varTyOperacao.CodPlanoContas = dtbOP.Rows(0)("CodigoPlanoContas").ToString
            End If
            varTyOperacao.TipoPreco = dtbOP.Rows(0)("TipoPreco").ToString
            ' With price type "Venda" and varAcessoProdutos below 3, the unit price is locked and
            ' reset to ValorCadastro. Otherwise the column becomes editable and prices are left
            ' alone.
            If varTyOperacao.TipoPreco = "Venda" And varAcessoProdutos < 3 Then
                grdProd.Columns("ValorUnitario").ReadOnly = True
                ' The reset runs only when the grid has at least two rows (Rows.Count - 1 > 0).
                ' The loop then covers every row, and totals are recomputed afterwards.
                If grdProd.Rows.Count - 1 > 0 Then
                    For varAux = 0 To grdProd.Rows.Count - 1
                        grdProd.Rows(varAux).Cells("ValorUnitario").Value = grdProd.Rows(varAux).Cells("ValorCadastro").Value
                    Next
                    Calcula_Total(True, True)
                End If
            Else
                grdProd.Columns("ValorUnitario").ReadOnly = False
            End If
        End If
        ' Codes 049 and 050 show txtOperacao pre-filled with the operation description.
        If lblCodigoOperacao.Text = "049" Or lblCodigoOperacao.Text = "050" Then
            txtOperacao.Text = lblOperacao.Text
            txtOperacao.Visible = True
        Else
            txtOperacao.Visible = False
        End If
        ' For 035 and 036 the checkbox state comes from the NFe-TributaManifesto setting, with "0"
        ' passed as the default.
        If lblCodigoOperacao.Text = "035" Or lblCodigoOperacao.Text = "036" Then
            chkTributar.Visible = True
            chkTributar.CheckState = Config_VeltaTia("NFe-TributaManifesto", "0", False, False, "*", "")
        Else
            chkTributar.Visible = False
        End If
        ' This also runs when the operation row was not found, using whatever TipoCaixa remained
        ' from before.
        If varTyOperacao.TipoCaixa = "CR" Then btnPagamento.Visible = False
        Confere_Operacao()
    End Sub
    ''' <summary>
    ''' The register code is padded to three digits into lblID, e.g. "7" becomes "007", and looked
    ''' up for the current store. Only an "Outros" register changes anything. Other types or a
    ''' missing row leave the label color and varTipoCaixaPDV as they were.
    ''' </summary>
    Public Sub Procura_Caixa()
        Dim varAuxCaixa As String = LblCaixa.Text
        If IsNumeric(varAuxCaixa) = True Then
            lblID.Text = Format(varAuxCaixa * 1, "000")
        Else
            lblID.Text = varAuxCaixa
        End If

        If lblID.Text = "" Then Exit Sub

        Dim varCaixa As String = "Select * from caixas Where CodigoLoja = @CodigoLoja and CodigoCaixa = @CodigoCaixa;"
        Dim adpCaixas As New MySqlDataAdapter(varCaixa, ADOCom)
        adpCaixas.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        adpCaixas.SelectCommand.Parameters.AddWithValue("@CodigoCaixa", lblID.Text)
        Dim dtbCaixas As New DataTable
        adpCaixas.Fill(dtbCaixas)
        If dtbCaixas.Rows.Count > 0 Then
            If dtbCaixas.Rows(0)("TipoCaixa").ToString = "Outros" Then
                LblCaixa.ForeColor = Color.Bisque
                varTipoCaixaPDV = "Outros"
            End If
        End If
    End Sub
    ''' <summary>
    ''' The currency discount becomes one percentage applied to every priced row. Then the rounding
    ''' gap is absorbed by the row with the largest total.
    ''' </summary>
    Public Sub Calcula_DescontoRS()
        ' Non-numeric inputs become "0,00", which uses a comma as the decimal separator.
        If IsNumeric(txtDesconto.Text) = False Then txtDesconto.Text = "0,00"
        If IsNumeric(lblDescontoItens.Text) = False Then lblDescontoItens.Text = "0,00"
        txtDesconto.Text = FormatMoeda(txtDesconto.Text, "")
        ' When the discount already applied equals the entered value, nothing is recomputed.
        If lblDescontoItens.Text = txtDesconto.Text Then Exit Sub
        Dim varDesconto As String = txtDesconto.Text
        lblDescontoItens.Text = "0"
        lblTotalServicos.Text = "0"
        lblTotalFinal.Text = "0"
        Dim varRatear As Double
        Dim varCalcularP As Double
        ' Row discounts are cleared first, so the following Calcula_Total yields the gross total
        ' that the percentage is based on.
        For varAux = 0 To grdProd.RowCount - 1
            If IsNumeric(grdProd.Rows(varAux).Cells("Quantidade").FormattedValue.ToString) = True And IsNumeric(grdProd.Rows(varAux).Cells("ValorUnitario").FormattedValue.ToString) = True Then
                grdProd.Rows(varAux).Cells("Desconto").Value = 0
            End If
        Next
        Calcula_Total(True, True)
        ' With a zero total the method leaves here, with the labels still at "0" and row discounts
        ' cleared.
        If lblTotalFinal.Text * 1 = 0 Then Exit Sub
        ' varRatear is the target net total, e.g. gross 30,00 minus discount 10,00 gives 20,00.
        varRatear = lblTotalFinal.Text - varDesconto
        Application.DoEvents()
        ' The percentage is rounded to one decimal. For example, 10/30*100 = 33.33 becomes 33.3,
        ' so row totals come to about 20,01 instead of 20,00.
        varCalcularP = Format((varDesconto / lblTotalFinal.Text * 100), "0.0")
        For varAux = 0 To grdProd.RowCount - 1
            If IsNumeric(grdProd.Rows(varAux).Cells("Quantidade").FormattedValue.ToString) = True And IsNumeric(grdProd.Rows(varAux).Cells("ValorUnitario").FormattedValue.ToString) = True Then
                grdProd.Rows(varAux).Cells("Desconto").Value = varCalcularP
            End If
        Next
        Calcula_Total(True, True)
        Dim varTotalN As Double = 0
        Dim varIndice As Integer = 0
        Dim varValor As Double = 0
        grdProd.Refresh()
        ' This sums the totals of priced rows other than TipoItem "09" and keeps the index of the
        ' largest one. With no such row, varIndice stays 0.
        For vbC = 0 To grdProd.RowCount - 1
            If IsNumeric(grdProd.Rows(vbC).Cells("Quantidade").FormattedValue.ToString) = True And IsNumeric(grdProd.Rows(vbC).Cells("ValorUnitario").FormattedValue.ToString) = True Then
                If grdProd.Rows(vbC).Cells("TipoItem").FormattedValue.ToString <> "09" Then
                    varTotalN += grdProd.Rows(vbC).Cells("Total").FormattedValue.ToString * 1
                    If grdProd.Rows(vbC).Cells("Total").FormattedValue.ToString * 1 > varValor Then
                        varIndice = vbC
                        varValor = grdProd.Rows(vbC).Cells("Total").FormattedValue.ToString * 1
                    End If
                End If
            End If
        Next
        ' The gap between that sum and the target comes off the largest row's Total, or is added
        ' below. For example, 20,01 against 20,00 lowers it by 0,01. The cell is written directly
        ' rather than rederived from its discount.
        If varTotalN > varRatear Then
            Dim varTotal As String = grdProd.Rows(varIndice).Cells("Total").Value
            Dim varResto As Double = varTotalN - varRatear
            grdProd.Rows(varIndice).Cells("Total").Value = FormatMoeda((Format(varTotal * 1, "0.00") * 1) - (Format(varResto, "0.00") * 1), "")
            varTotal = grdProd.Rows(varIndice).Cells("Total").FormattedValue
        End If
        If varTotalN < varRatear Then
            Dim varTotal As String = grdProd.Rows(varIndice).Cells("Total").Value
            Dim varResto As Double = varRatear - varTotalN
            grdProd.Rows(varIndice).Cells("Total").Value = FormatMoeda((Format(varTotal * 1, "0.00") * 1) + (Format(varResto, "0.00") * 1), "")
            varTotal = grdProd.Rows(varIndice).Cells("Total").FormattedValue
        End If
        ' Restoring the entered value makes lblDescontoItens equal txtDesconto, so an immediate
        ' repeat call exits at the early check.
        lblDescontoItens.Text = varDesconto
        txtDesconto.Text = varDesconto
        txtDescP.Text = varCalcularP
        Calcula_Total(False, False)
    End Sub

    ''' <summary>
    ''' Each check below can only set Cancel to True, never back to False, so any failing check
    ''' blocks the edit.
    ''' </summary>
    Private Sub grdProd_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles grdProd.CellBeginEdit
        If Usuario_Acesso("VendaEdicao", 1, varSNO.N, "") = False Then e.Cancel = True
        ' After the sale is recorded (LblGravada visible), edits are blocked unless the ValorIPI
        ' column is visible.
        If LblGravada.Visible = True And grdProd.Columns("ValorIPI").Visible = False Then
            e.Cancel = True
        End If
        Dim varDescricao As String
        Dim varIndice As Integer
        Dim varColuna As String
        ' CurrentRow can be Nothing. The exception is swallowed and varDescricao stays Nothing,
        ' which VB string comparison treats as "", so the checkout check does not cancel.
        Try
            varDescricao = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue.ToString
        Catch ex As Exception
        End Try
        ' In checkout mode, rows that already have a description cannot be edited.
        If varCheckOut = True And varDescricao <> "" Then e.Cancel = True
        varIndice = e.ColumnIndex
        varColuna = grdProd.Columns(varIndice).Name
        If varColuna = "ValorUnitario" Then
            If Usuario_Acesso("VendaValorItem", 1, varSNO.S, "") = False Then e.Cancel = True
        End If
        ' Unit price and discount columns also require VendaValorItem access.
        If varColuna = "ValorUnitario" Or varColuna = "Desconto" Then
            If Usuario_Acesso("VendaValorItem", 1, varSNO.S, "") = False Then e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' A double-click on a product code opens the product form with the current row's code. It then
    ''' calls Config_VeltaTia with VendaTipoCodigoPadrao and CodigoProduto for the current store.
    ''' </summary>
    Private Sub grdProd_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdProd.CellContentDoubleClick
        Dim varIndice As Integer = e.ColumnIndex
        Dim varColuna As String = grdProd.Columns(varIndice).Name
        If varColuna = "CodigoProduto" Then
            f_Produtos.txtCodigo.Text = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString
            f_Produtos.Show()
            f_Produtos.Select()
            Config_VeltaTia("VendaTipoCodigoPadrao", "CodigoProduto", True, True, varVG_Empresa.CodigoLoja, "")
        End If
    End Sub
End Class
