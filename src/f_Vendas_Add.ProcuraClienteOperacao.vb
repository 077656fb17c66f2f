' Loads a customer, a fiscal operation and a cash register from MySQL through ADOCom into the sale
' form's labels, grid and shared records (varTyCliente, varTyOperacao, varTipoCaixaPDV), and
' spreads a whole-sale discount over the product grid. Procura_Cliente clears every customer field
' before querying, so a failed or empty lookup leaves the form blank rather than showing the
' previous customer; on a hit it then chains into the overdue-account check, the relationship
' lookup and grid focus. Procura_Operacao reprices or relocks grid rows according to the
' operation's price type and ends in Confere_Operacao. Calcula_DescontoRS relies on Calcula_Total
' to refresh the totals between its passes. The grid handlers only ever cancel edits, so each
' permission check can block an edit but none can re-allow one.
Imports MySql.Data.MySqlClient
Imports ZenteVio.AFuncoes
Imports ZenteVio.BancoDados

Partial Public Class f_Vendas_Add
    Inherits System.Windows.Forms.Form

    'Variaveis

    'Structures

    Public Sub Procura_Cliente(ByVal varNEndereco As Integer)


        LblCredSusp.Visible = False

        ' A fresh record replaces the previous customer, and the explicit resets below make sure
        ' every field starts blank, zero or False before the lookup.
        Dim varClienteNovo As New tyClientes
        varTyCliente = varClienteNovo

        lblCliente.Text = ""
        txtCPF.Text = ""
        LblIdCliente.Text = ""
        varTyCliente.Nome = ""
        varTyCliente.CPF = ""
        varClienteNovo.IM = ""
        varClienteNovo.ContribuinteICMS = "0"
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

        ' With no code typed, the search stops here with the form already cleared.
        If txtCliente.Text = "" Then Exit Sub

        ' Numeric codes are zero-padded to six digits so they match the stored form, e.g. "42"
        ' becomes "000042".
        If IsNumeric(txtCliente.Text) = True Then txtCliente.Text = Format(CDbl(txtCliente.Text) * 1, "000000")


        ' The municipality is joined on UF plus name concatenated, e.g. "SP" and the city name
        ' together; being a left join, a customer with no match is still returned, with an empty
        ' CodigoMunicipio.
        Dim varCom As String = "Select Clientes.*, nfe_municipios.codigo as CodigoMunicipio from Clientes Left join nfe_municipios on concat(nfe_municipios.siglauf, nfe_municipios.nome) = concat(clientes.uf, clientes.municipio)  Where clientes.Codigo = @Codigo;"
        Dim varAD As New MySqlDataAdapter(varCom, ADOCom)
        varAD.SelectCommand.Parameters.AddWithValue("@Codigo", txtCliente.Text)
        Dim varDT As New DataTable
        varAD.Fill(varDT)

        Dim varTelFone As String, varTelefone2 As String, varTelefone1 As String

        ' An unknown code returns no rows and leaves the form in the cleared state set above.
        If varDT.Rows.Count > 0 Then
            lblCliente.Text = varDT.Rows(0)("Nome").ToString
            txtCPF.Text = varDT.Rows(0)("CPF").ToString
            LblIdCliente.Text = varDT.Rows(0)("Id").ToString
            varTyCliente.Nome = lblCliente.Text
            varTyCliente.CPF = varDT.Rows(0)("CPF").ToString

            ' In checkout mode a customer without CPF digits only triggers a warning; loading
            ' still goes on.
            If varCheckOut Then
                If Trim$(Somente_Numero(varTyCliente.CPF)) = "" Then
                    MsgBox("Cliente sem CPF, não é permitido NFC-e.", vbInformation, "Aviso")
                End If
            End If

            varTyCliente.InscEst = varDT.Rows(0)("InscricaoEstadual").ToString
            If varDT.Rows(0)("InscricaoMunicipal").ToString <> "" Then varTyCliente.IM = varDT.Rows(0)("InscricaoMunicipal").ToString
            varTyCliente.SubstitutoTrib = False
            If varDT.Rows(0)("SubstitutoTributario").ToString <> "" Then varTyCliente.SubstitutoTrib = varDT.Rows(0)("SubstitutoTributario").ToString
            If varDT.Rows(0)("BloquearCredito").ToString = "1" Then LblCredSusp.Visible = True
            If varDT.Rows(0)("PaisOrigem").ToString <> "" Then varTyCliente.PaisOrigem = varDT.Rows(0)("PaisOrigem").ToString
            If varDT.Rows(0)("DocumentoOutros").ToString <> "" Then varTyCliente.DocEstrangeiro = varDT.Rows(0)("DocumentoOutros").ToString

            ' Only a search with address 1 rebuilds the address list; the frame holding it is
            ' shown only when a second or third address exists.
            If varNEndereco = 1 Then
                cboEndereco.Items.Clear()
                cboEndereco.Items.Add(varDT.Rows(0)("Endereco").ToString & ", " & varDT.Rows(0)("Numero").ToString)
                fraEnd.Visible = False
                If varDT.Rows(0)("Endereco2").ToString <> "" Then
                    cboEndereco.Items.Add(varDT.Rows(0)("Endereco2").ToString & ", " & varDT.Rows(0)("Numero2").ToString)
                    fraEnd.Visible = True
                End If
                If varDT.Rows(0)("Endereco3").ToString <> "" Then
                    cboEndereco.Items.Add(varDT.Rows(0)("Endereco3").ToString & ", " & varDT.Rows(0)("Numero3").ToString)
                    fraEnd.Visible = True
                End If
                ' The flag is True only while the first entry is selected from code, so anything
                ' that reads varProcurandoCliente can tell this selection from a user's.
                If cboEndereco.SelectedIndex < 0 And fraEnd.Visible = True Then
                    varProcurandoCliente = True
                    cboEndereco.SelectedIndex = 0
                    varProcurandoCliente = False
                End If
            End If

            ' varNEndereco picks which of the three stored address sets fills the record; any
            ' value other than 1, 2 or 3 leaves the address fields blank.
            If varNEndereco = 1 Then
                varTyCliente.Endereco = varDT.Rows(0)("Endereco").ToString
                varTyCliente.End_Numero = varDT.Rows(0)("Numero").ToString
                varTyCliente.End_Complemento = varDT.Rows(0)("Complemento").ToString
                varTyCliente.End_Bairro = varDT.Rows(0)("Bairro").ToString
                varTyCliente.End_Municipio = varDT.Rows(0)("Municipio").ToString
                varTyCliente.End_UF = varDT.Rows(0)("UF").ToString
                varTyCliente.End_CEP = varDT.Rows(0)("CEP").ToString
            End If


            If varNEndereco = 2 Then
                varTyCliente.Endereco = varDT.Rows(0)("Endereco2").ToString
                varTyCliente.End_Numero = varDT.Rows(0)("Numero2").ToString
                varTyCliente.End_Complemento = varDT.Rows(0)("Complemento2").ToString
                varTyCliente.End_Bairro = varDT.Rows(0)("Bairro2").ToString
                varTyCliente.End_Municipio = varDT.Rows(0)("Municipio2").ToString
                varTyCliente.End_UF = varDT.Rows(0)("UF2").ToString
                varTyCliente.End_CEP = varDT.Rows(0)("CEP2").ToString
            End If

            If varNEndereco = 3 Then
                varTyCliente.Endereco = varDT.Rows(0)("Endereco3").ToString
                varTyCliente.End_Numero = varDT.Rows(0)("Numero3").ToString
                varTyCliente.End_Complemento = varDT.Rows(0)("Complemento3").ToString
                varTyCliente.End_Bairro = varDT.Rows(0)("Bairro3").ToString
                varTyCliente.End_Municipio = varDT.Rows(0)("Municipio3").ToString
                varTyCliente.End_UF = varDT.Rows(0)("UF3").ToString
                varTyCliente.End_CEP = varDT.Rows(0)("CEP3").ToString
            End If

            ' Only the text before the first "·" becomes the phone number. The loop runs at most
            ' once. With no "·" in the field, the whole field is kept as Telefone.
            varTelFone = varDT.Rows(0)("Telefone").ToString
            varTelefone1 = varTelFone
            While InStr(varTelFone, "·") <> 0

                varTelefone1 = LeftPN(varTelFone, InStr(varTelFone, "·") - 1)

                varTelFone = Mid$(varTelFone, InStr(varTelFone, "·") + 1, 500)

                varTelefone2 = LeftPN(varTelFone, InStr(varTelFone, "·") - 1)

                varTelFone = Mid$(varTelFone, InStr(varTelFone, "·") + 1, 500)
                varTelFone = Mid$(varTelFone, InStr(varTelFone, "·") + 1, 500)

                Exit While

            End While
            varTyCliente.Telefone = varTelefone1

            varTyCliente.E_mail = varDT.Rows(0)("E_mail").ToString
            ' A non-numeric or empty credit limit stays at 0.
            varTyCliente.LimiteCredito = 0 : If IsNumeric(varDT.Rows(0)("LimiteCredito").ToString) = True Then varTyCliente.LimiteCredito = CDbl(varDT.Rows(0)("LimiteCredito").ToString) * 1
            ' The municipality code from the join is passed through DesCripto starting at its
            ' fifth character, up to ten characters; an unmatched municipality gives an empty
            ' input.
            varTyCliente.Municipio_Cod = DesCripto(Mid$(varDT.Rows(0)("CodigoMunicipio").ToString, 5, 10))

            If varDT.Rows(0)("ContribuinteICMS").ToString = "1" Then varTyCliente.ContribuinteICMS = "1"

            ' A foreign customer always gets the fixed exterior code, municipality and UF,
            ' overriding whatever address set was chosen above.
            If varTyCliente.PaisOrigem <> "" Then
                varTyCliente.Municipio_Cod = "9999999"
                varTyCliente.End_Municipio = "EXTERIOR"
                varTyCliente.End_UF = "EX"
            End If

            ' The labels are built from the record after the foreign override, so a foreign
            ' customer shows "EXTERIOR / EX".
            lblEndereco.Text = varTyCliente.Endereco & ", " & varTyCliente.End_Numero
            If varTyCliente.End_Complemento <> "" Then lblEndereco.Text &= " - " & varTyCliente.End_Complemento
            lblBairro.Text = varTyCliente.End_Bairro
            lblMunicipio.Text = varTyCliente.End_Municipio & " / " & varTyCliente.End_UF

            ' These follow-up lookups run only when the customer was found.
            Procura_ContasCliente()

            Procura_Relacionamento()

            Foca_grdProdutos()

        End If


    End Sub

    ''' <summary>
    ''' Counts the customer's open receivables that fell due before today and warns once per search.
    ''' </summary>
    Private Sub Procura_ContasCliente()

        ' Procura_Cliente hides the label at its start, so this check runs once per customer
        ' search and is skipped if already shown.
        If LblContasVencidas.Visible = True Then Exit Sub

        Dim varWHERE As String = " where codigoparticipante = @CodigoParticipante and TipoRP = 'R' and Situacao = '00' "

        ' Due date must be yesterday or earlier, so a bill due today does not count; with the
        ' single-participant filter the grouping yields one row or, when nothing is overdue, no
        ' rows at all.
        Dim varCom As String = "select count(id) as QtdContas from contas_rp " & varWHERE & " and vencimento <= '" & Format(Date.Now.AddDays(-1), "yyyy-MM-dd") & "' group by codigoparticipante order by sum(ValorParcela) desc "
        Dim varAD As New MySqlDataAdapter(varCom, ADOCom)
        varAD.SelectCommand.Parameters.AddWithValue("@CodigoParticipante", txtCliente.Text)
        Dim varDT As New DataTable
        varAD.Fill(varDT)

        ' Any row means at least one overdue account, so both the label and the message box report
        ' its count.
        If varDT.Rows.Count > 0 Then
            LblContasVencidas.ForeColor = Color.Yellow
            LblContasVencidas.Visible = True
            LblContasVencidas.Text = "Cliente possui " & CDbl(varDT.Rows(0)("QtdContas").ToString) * 1 & " conta(s) vencida(s)."
            MsgBox("Cliente possui " & CDbl(varDT.Rows(0)("QtdContas").ToString) * 1 & " conta(s) vencida(s).", MsgBoxStyle.Critical, "Aviso")
        End If

    End Sub

    ''' <summary>
    ''' Loads the operation typed in lblCodigoOperacao and adapts the grid and buttons to it; does
    ''' nothing while the form is hidden.
    ''' </summary>
    Public Sub Procura_Operacao()

        If Me.Visible = False Then Exit Sub

        lblOperacao.Text = ""
        cmdPagamento.Visible = True

        If lblCodigoOperacao.Text = "" Then Exit Sub
        ' Numeric codes are padded to three digits, e.g. "1" becomes "001", so the fixed-code
        ' checks below match.
        If IsNumeric(lblCodigoOperacao.Text) = True Then lblCodigoOperacao.Text = Format(CDbl(lblCodigoOperacao.Text) * 1, "000")

        If lblCodigoOperacao.Text <> "001" Then
            ' Any operation other than 001 needs the OperacoesFiscaisNFe permission; without it
            ' the label stays empty and varTyOperacao keeps its previous values.
            If Usuario_Acesso("OperacoesFiscaisNFe", 1, varSNO.N, "") = False Then Exit Sub
        End If

        Dim varCom As String = "Select * from operacoes Where Codigo = @Codigo;"
        Dim varAD As New MySqlDataAdapter(varCom, ADOCom)
        varAD.SelectCommand.Parameters.AddWithValue("@Codigo", lblCodigoOperacao.Text)
        Dim varDT As New DataTable
        varAD.Fill(varDT)

        If varDT.Rows.Count > 0 Then
            lblOperacao.Text = varDT.Rows(0)("Descricao").ToString
            varTyOperacao.TipoES = varDT.Rows(0)("TipoES").ToString
            varTyOperacao.TipoCxES = varDT.Rows(0)("TipoCxES").ToString
            varTyOperacao.TipoCaixa = varDT.Rows(0)("TipoCaixa").ToString
            varTyOperacao.GeraCaixa = varDT.Rows(0)("GeraCaixa").ToString

            ' The default plan applies only to 001, and the operation's own plan overrides it. Other
            ' codes with no plan have none (not the one of the operation chosen before).
            varTyOperacao.CodPlanoContas = If(lblCodigoOperacao.Text = "001", "004.01", "")
            If varDT.Rows(0)("CodigoPlanoContas").ToString <> "" Then varTyOperacao.CodPlanoContas = varDT.Rows(0)("CodigoPlanoContas").ToString

            varTyOperacao.TipoPreco = varDT.Rows(0)("TipoPreco").ToString
            ' For a sale-price operation with restricted product access and no VendaValorItem
            ' permission, unit prices are locked and reset to the registered price.
            If varTyOperacao.TipoPreco = "Venda" And varAcessoProdutos < 3 And Usuario_Acesso("VendaValorItem", 1, varSNO.N, "") = False Then
                grdProd.Columns("ValorUnitario").ReadOnly = True
                ' Rows are rewritten and totals recomputed only when the grid holds more than one
                ' row.
                If grdProd.Rows.Count - 1 > 0 Then
                    For I As Integer = 0 To grdProd.Rows.Count - 1
                        grdProd.Rows(I).Cells("ValorUnitario").Value = grdProd.Rows(I).Cells("ValorCadastro").Value
                    Next
                    Calcula_Total(True, True)
                End If
            Else
                grdProd.Columns("ValorUnitario").ReadOnly = False
            End If
            ' For cost-based pricing each row is made current in turn before Procura_Produto is
            ' called, so it runs once per row with that row selected.
            If varTyOperacao.TipoPreco = "MCusto" Then
                If grdProd.Rows.Count - 1 > 0 Then
                    For I As Integer = 0 To grdProd.Rows.Count - 1
                        grdProd.CurrentCell = grdProd.Rows(I).Cells("Item")
                        Procura_Produto()
                    Next
                    Calcula_Total(True, True)
                End If
            End If

        End If

        ' Codes 049 and 050 expose an editable copy of the operation description.
        If lblCodigoOperacao.Text = "049" Or lblCodigoOperacao.Text = "050" Then
            txtOperacao.Text = lblOperacao.Text
            txtOperacao.Visible = True
        Else
            txtOperacao.Visible = False
        End If

        ' Codes 035 and 036 show the tax checkbox, its state read from the NFe-TributaManifesto
        ' setting with "0" as default, i.e. unchecked.
        If lblCodigoOperacao.Text = "035" Or lblCodigoOperacao.Text = "036" Then
            chkTributar.Visible = True
            chkTributar.CheckState = CInt(Config_VeltaTia("NFe-TributaManifesto", "0", False, False, "*", ""))
        Else
            chkTributar.Visible = False
        End If

        ' A "CR" cash type hides the payment button; this reads varTyOperacao even when no
        ' operation row was found, so it then reflects the previous operation.
        If varTyOperacao.TipoCaixa = "CR" Then
            cmdPagamento.Visible = False
        End If

        Confere_Operacao()

    End Sub

    ''' <summary>
    ''' Looks up the form's cash register for the current store and marks registers of type
    ''' "Outros".
    ''' </summary>
    Public Sub Procura_Caixa()

        Dim varID As String = LblCaixa.Text

        ' The label shows the padded code and the query uses it too, so "5" is queried as "005".
        If IsNumeric(varID) = True Then
            lblID.Text = Format(CDbl(varID) * 1, "000")
        Else
            lblID.Text = varID
        End If

        If lblID.Text = "" Then Exit Sub

        Dim varCom As String = "Select * from caixas Where CodigoLoja = @CodigoLoja and CodigoCaixa = @CodigoCaixa;"
        Dim varAD As New MySqlDataAdapter(varCom, ADOCom)
        varAD.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        varAD.SelectCommand.Parameters.AddWithValue("@CodigoCaixa", lblID.Text)
        Dim varDT As New DataTable
        varAD.Fill(varDT)

        ' Only an "Outros" register changes the colour and varTipoCaixaPDV; other types leave both
        ' as they were.
        If varDT.Rows.Count > 0 Then
            If varDT.Rows(0)("TipoCaixa").ToString = "Outros" Then
                LblCaixa.ForeColor = Color.Bisque
                varTipoCaixaPDV = "Outros"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the departure-time list with one entry per hour, "00:00" through "23:00", 24 entries
    ''' in all.
    ''' </summary>
    Private Sub Carrega_Horarios()

        cboHoraSaida.Items.Clear()

        For I As Integer = 0 To 23
            For n As Integer = 0 To 0 Step 30
                cboHoraSaida.Items.Add(Format(I, "00") & ":" & Format(n, "00"))
            Next
        Next

    End Sub

    ''' <summary>
    ''' Turns the money discount in txtDesconto into one percentage applied to every valued row,
    ''' then corrects the rounding difference on the largest non-"09" row.
    ''' </summary>
    Public Sub Calcula_DescontoRS()

        Dim I As Integer

        If IsNumeric(txtDesconto.Text) = False Then txtDesconto.Text = "0,00"
        If IsNumeric(lblDescontoItens.Text) = False Then lblDescontoItens.Text = "0,00"

        txtDesconto.Text = FormatMoeda(txtDesconto.Text, "")

        ' An unchanged discount skips all recalculation.
        If lblDescontoItens.Text = txtDesconto.Text Then Exit Sub

        Dim varNewDesconto As String = txtDesconto.Text

        lblDescontoItens.Text = "0"
        lblTotalServicos.Text = "0"
        lblTotalFinal.Text = "0"

        ' First every row's discount is cleared so Calcula_Total yields the undiscounted total the
        ' percentage is based on.
        For I = 0 To grdProd.RowCount - 1
            If IsNumeric(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString) = True And IsNumeric(grdProd.Rows(I).Cells("ValorUnitario").FormattedValue.ToString) = True Then grdProd.Rows(I).Cells("Desconto").Value = 0
        Next

        Calcula_Total(True, True)
        ' A zero total would divide by zero below, so the rows are left without discount.
        If lblTotalFinal.Text * 1 = 0 Then Exit Sub

        Dim varTotalItens As Double = CDbl(lblTotalFinal.Text) - CDbl(varNewDesconto)

        System.Windows.Forms.Application.DoEvents()

        ' The percentage is rounded to one decimal, e.g. 10,00 off 300,00 gives 3.333 and so 3,3%,
        ' which leaves row totals summing to 290,10 instead of 290,00.
        Dim varDescontoP As Double = Format(CDbl(varNewDesconto) / CDbl(lblTotalFinal.Text) * 100, "0.0")

        For I = 0 To grdProd.RowCount - 1
            If IsNumeric(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString) = True And IsNumeric(grdProd.Rows(I).Cells("ValorUnitario").FormattedValue.ToString) = True Then grdProd.Rows(I).Cells("Desconto").Value = varDescontoP
        Next

        Calcula_Total(True, True)

        Dim varTotalReal As Double = 0

        Dim varX As Integer = 0
        Dim varXValor As Double = 0

        Me.grdProd.Refresh()

        ' Sums the totals of valued rows whose TipoItem is not "09" and remembers the largest one,
        ' which absorbs the rounding gap.
        For I = 0 To grdProd.RowCount - 1
            If IsNumeric(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString) = True And IsNumeric(grdProd.Rows(I).Cells("ValorUnitario").FormattedValue.ToString) = True Then
                If grdProd.Rows(I).Cells("TipoItem").FormattedValue.ToString <> "09" Then 'Serviços?
                    varTotalReal += CDbl(grdProd.Rows(I).Cells("Total").FormattedValue.ToString) * 1
                    If CDbl(grdProd.Rows(I).Cells("Total").FormattedValue.ToString) * 1 > varXValor Then
                        varX = I
                        varXValor = CDbl(grdProd.Rows(I).Cells("Total").FormattedValue.ToString) * 1
                    End If
                End If
            End If
        Next

        ' Continuing the example, 290,10 exceeds the target 290,00, so 0,10 is taken off the
        ' largest row's total; the branch below adds the gap when the sum falls short.
        If varTotalReal > varTotalItens Then
            Dim varV As String
            varV = grdProd.Rows(varX).Cells("Total").Value
            Dim varV1 As Double = varTotalReal - varTotalItens
            grdProd.Rows(varX).Cells("Total").Value = FormatMoeda(Format((varV * 1), "0.00") * 1 - Format(varV1, "0.00") * 1, "")
            varV = grdProd.Rows(varX).Cells("Total").FormattedValue
        End If

        If varTotalReal < varTotalItens Then
            Dim varV As String
            varV = grdProd.Rows(varX).Cells("Total").Value
            Dim varV1 As Double = varTotalItens - varTotalReal
            grdProd.Rows(varX).Cells("Total").Value = FormatMoeda(Format((varV * 1), "0.00") * 1 + Format(varV1, "0.00") * 1, "")
            varV = grdProd.Rows(varX).Cells("Total").FormattedValue
        End If

        ' Storing the new discount in lblDescontoItens makes a repeat call with the same amount
        ' exit early.
        lblDescontoItens.Text = varNewDesconto
        txtDesconto.Text = varNewDesconto
        txtDescP.Text = varDescontoP

        ' This final Calcula_Total call runs with False, False, unlike the passes above.
        Calcula_Total(False, False)

    End Sub

    ''' <summary>
    ''' Decides whether a grid cell may be edited; each check can only set Cancel, so any failing
    ''' check blocks the edit.
    ''' </summary>
    Private Sub grdProd_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdProd.CellBeginEdit

        If Usuario_Acesso("VendaEdicao", 1, varSNO.N, "") = False Then
            e.Cancel = True
        End If

        ' Once LblGravada is shown, editing stays blocked unless the ValorIPI column is visible.
        If LblGravada.Visible = True And grdProd.Columns("ValorIPI").Visible = False Then e.Cancel = True

        Dim varCodigo As String
        ' If there is no current row the lookup fails and varCodigo stays Nothing, which VB
        ' compares as equal to "", so the checkout check below does not cancel.
        Try
            varCodigo = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue.ToString
        Catch ex As Exception

        End Try
        ' In checkout mode a row that already has a description cannot be edited.
        If varCheckOut = True And varCodigo <> "" Then e.Cancel = True

        Dim varNcoluna As Integer = e.ColumnIndex

        Dim varNColuna2 As Integer = varNcoluna

        Dim varColumnName As String = grdProd.Columns(varNColuna2).Name

        If varColumnName = "ValorUnitario" Then
            If Usuario_Acesso("VendaValorItem", 1, varSNO.S, "") = False Then
                e.Cancel = True
            Else
                ' With restricted product access a unit price can only be typed when the current
                ' value is not a positive number, e.g. a row priced at 0 stays editable.
                If varAcessoProdutos < 3 Then
                    If IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells(varNColuna2).FormattedValue.ToString) = True Then
                        If CDbl(grdProd.Rows(grdProd.CurrentRow.Index).Cells(varNColuna2).FormattedValue.ToString) * 1 > 0 Then
                            e.Cancel = True
                        End If
                    End If
                End If
            End If
        End If

        ' Discount edits need the same VendaValorItem permission as unit price edits.
        If varColumnName = "ValorUnitario" Or varColumnName = "Desconto" Then
            If Usuario_Acesso("VendaValorItem", 1, varSNO.S, "") = False Then e.Cancel = True
        End If


    End Sub

    ''' <summary>
    ''' Double-clicking a product code opens the product form on that code.
    ''' </summary>
    Private Sub grdProd_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProd.CellContentDoubleClick

        Dim varNColuna As Integer = e.ColumnIndex
        Dim varColumnName As String = grdProd.Columns(varNColuna).Name

        If varColumnName = "CodigoProduto" Then
            f_Produtos.txtCodigo.Text = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString
            f_Produtos.Show()
            f_Produtos.Select()
            ' Passes the "VendaTipoCodigoPadrao" key with value "CodigoProduto" and the store code
            ' to Config_VeltaTia after the product form is shown.
            Config_VeltaTia("VendaTipoCodigoPadrao", "CodigoProduto", True, True, varVG_Empresa.CodigoLoja, "")
        End If

    End Sub

End Class
