''' <summary>
''' Works out a product's sale price from its purchase cost and a set of percentage charges, and
''' recalculates as the user types. Purchase fields feed CalculaCustoNF, which writes the invoice
''' cost into lblCustoNF and then calls CalculaCustoOp. Sale-side fields call CalculaCustoOp
''' directly; it reads that label back and derives the markup, the price and each charge in
''' currency. The labels and text boxes are the only shared state, so lblCustoNF must be filled
''' before the sale figures mean anything. Typing a profit amount or a price shows a button that
''' works back to a margin percentage, and writing that percentage re-runs the whole chain.
''' </summary>
Public Class f_Produtos_CalcPV

    ''' <summary>
    ''' True only between a mouse-down and the matching mouse-up on barTitulo, so mouse moves drag
    ''' the window only while the button is held.
    ''' </summary>
    Dim drag As Boolean
    ''' <summary>
    ''' Offset of the cursor from the form's top-left corner, captured on mouse-down so the grabbed
    ''' point stays under the cursor.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Starts True so the first activation always runs the opacity effect, then is cleared.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_Produtos_CalcPV_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' After the first run, later activations repeat the effect only while the height differs
        ' from 505.
        If varShow = True Or Me.Height <> 505 Then

            Efect_Form(Me, "OpacyON", "D")

            varShow = False

        End If

    End Sub

    Private Sub f_Produtos_CalcPV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        If e.KeyChar = ChrW(Keys.Escape) Then

        End If

    End Sub

    Private Sub f_Produtos_CalcPV_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Skin_Form(Me, 7)

    End Sub

    Private Sub barTitulo_MouseDown(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseDown

        drag = True
        ' Example: with the cursor at X 500 and Left at 420 the offset is 80, so moving the cursor
        ' to 600 puts Left at 520.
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

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click

        Efect_Form(Me, "OpacyOff", "D")

    End Sub

    Private Sub Limpa_Tela()

        LimpaForm(Me, True, True, True, True)

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Limpa_Tela()

    End Sub

    Private Sub CalculaCustoNF()

        ' Every recalculation hides both reverse-calculation buttons, so they reappear only after
        ' new typing in txtMargemRS or txtPrecoVenda.
        cmdCalcPMargem.Visible = False
        cmdCalcPVenda.Visible = False

        lblCustoNF.Text = "0,00"
        lblICMSCompra.Text = "0,00"
        lblIPI.Text = "0,00"

        ' A non-numeric unit value leaves the cost at "0,00" but still refreshes the sale side,
        ' which then returns early or works from that zero.
        If Not IsNumeric(txtValorUnitario.Text) Then
            CalculaCustoOp()
            Return
        End If

        Dim varICMSC As Double = 0

        If IsNumeric(txtICMSCompra.Text) Then

            varICMSC = CDbl(txtICMSCompra.Text) * 1

            ' Shown as a negative amount because the purchase ICMS is deducted from the cost
            ' below.
            lblICMSCompra.Text = FormatCurrency((CDbl(txtValorUnitario.Text) * varICMSC / 100) * -1)

        End If

        Dim varSTC As Double = 0

        If IsNumeric(txtSTCompra.Text) Then

            varSTC = CDbl(txtSTCompra.Text) * 1

        End If

        Dim varIPIC As Double = 0

        If IsNumeric(txtIPIP.Text) Then

            varIPIC = CDbl(txtIPIP.Text) * 1

            lblIPI.Text = FormatCurrency(CDbl(txtValorUnitario.Text) * varIPIC / 100)

        End If

        Dim varCustoNF As Double = CDbl(txtValorUnitario.Text) * 1 'Qtde

        ' Example: unit 100, ICMS 12%, ST 5 and IPI 10% give 100 - 12 = 88, then 88 + 5 = 93, then
        ' 93 + 10 = 103.
        varCustoNF = varCustoNF - ((varCustoNF * varICMSC) / 100) 'ICMS COMPRA

        varCustoNF = varCustoNF + varSTC 'Subst. Tributária

        ' IPI is taken on the original unit value, not on the value after the ICMS deduction.
        varCustoNF = varCustoNF + ((CDbl(txtValorUnitario.Text) * varIPIC) / 100) 'IPI

        lblCustoNF.Text = FormatCurrency(varCustoNF)

        CalculaCustoOp()

    End Sub

    Private Sub CalculaCustoOp()

        cmdCalcPMargem.Visible = False
        cmdCalcPVenda.Visible = False

        LblMensagem.Text = "---"

        lblCustoOp.Text = "0,00"
        lblComissao.Text = "0,00"
        lblICMSVenda.Text = "0,00"
        lblCartoes.Text = "0,00"
        lblDescontos.Text = "0,00"
        lblDespesasFixas.Text = "0,00"

        ' Reads the cost back from its label, so the sale side depends on CalculaCustoNF having
        ' written it first.
        If Not IsNumeric(lblCustoNF.Text) Then Return

        Dim varComis As Double = 0

        If IsNumeric(txtComissao.Text) Then
            varComis = CDbl(txtComissao.Text) * 1
        End If

        Dim varICMSV As Double = 0

        If IsNumeric(txtICMSVenda.Text) Then
            varICMSV = CDbl(txtICMSVenda.Text) * 1
        End If

        Dim varCartao As Double = 0

        If IsNumeric(txtCartao.Text) Then
            varCartao = CDbl(txtCartao.Text) * 1
        End If

        Dim varDesconto As Double = 0

        If IsNumeric(txtDesconto.Text) Then
            varDesconto = CDbl(txtDesconto.Text) * 1
        End If

        Dim varDespesa As Double = 0

        If IsNumeric(txtDespesa.Text) Then
            varDespesa = CDbl(txtDespesa.Text) * 1
        End If

        Dim varPIScofins As Double = 0

        lblPPIS.Text = "0,00"

        ' The 3.65 is added only when both conditions hold; Percentuais_Venda applies the same
        ' rule so the reverse calculations match this one.
        If varVG_Empresa.RegimeApuracao = "LP" And chkPIS.Checked Then
            varPIScofins = 3.65
            lblPPIS.Text = "3,65"
        End If

        Dim varMargem As Double = 0

        If IsNumeric(txtMargemPerc.Text) Then
            varMargem = CDbl(txtMargemPerc.Text) * 1
        End If

        Dim varCustoPV As Double = CDbl(lblCustoNF.Text) * 1

        'Calcula Margem%

        Dim varPMargem As Double = varComis + varICMSV + varCartao + varDesconto + varDespesa + varPIScofins + varMargem

        ' At 100% or more the divisor above becomes zero or negative. In that case the
        ' message is set, and the result fields are zeroed.
        If varPMargem >= 100 Then

            LblMensagem.Text = "Seu percentual de despesas e custos não podem superar 100% do seu preço de venda."

            lblMarkupMin.Text = "0,00"
            txtMarkup.Text = "0,00"
            LblPVendaMin.Text = "0,00"
            txtPrecoVenda.Text = "0,00"
            lblPISCofins.Text = "0,00"
            txtMargemRS.Text = "0,00"
            lblLucroSDesc.Visible = False

        Else

            varPMargem = varPMargem - varMargem

            varPMargem = ((1 / (1 - (varPMargem / 100))) * 100) - 100

            varPMargem = varComis + varICMSV + varCartao + varDesconto + varDespesa + varPIScofins + varMargem

            varCustoPV = CDbl(lblCustoNF.Text) * 1

            ' Turns the share of the price taken by all percentages into a markup on cost; for a
            ' total of 20%, 1 / 0.8 * 100 - 100 gives 25.
            varPMargem = ((1 / (1 - (varPMargem / 100))) * 100) - 100

            lblMarkupMin.Text = Format(varPMargem, "0.000")

            txtMarkup.Text = lblMarkupMin.Text

            ' Uses the markup as rounded to three decimals by the text above; a cost of 103 at
            ' 25.000 gives a price of 128.75.
            varCustoPV = varCustoPV + (varCustoPV * CDbl(lblMarkupMin.Text) / 100)

            LblPVendaMin.Text = FormatCurrency(varCustoPV)

            txtPrecoVenda.Text = LblPVendaMin.Text

            ' Each charge is the price times its own percentage, taken from the currency-formatted
            ' text, so it is based on the rounded price.
            lblComissao.Text = FormatCurrency((CDbl(txtPrecoVenda.Text) * varComis) / 100)

            lblICMSVenda.Text = FormatCurrency((CDbl(txtPrecoVenda.Text) * varICMSV) / 100)

            lblCartoes.Text = FormatCurrency((CDbl(txtPrecoVenda.Text) * varCartao) / 100)

            lblDescontos.Text = FormatCurrency((CDbl(txtPrecoVenda.Text) * varDesconto) / 100)

            lblDespesasFixas.Text = FormatCurrency((CDbl(txtPrecoVenda.Text) * varDespesa) / 100)

            lblPISCofins.Text = FormatCurrency((CDbl(txtPrecoVenda.Text) * varPIScofins) / 100)

            txtMargemRS.Text = FormatCurrency((CDbl(txtPrecoVenda.Text) * varMargem) / 100)

            ' Operating cost is whatever the price leaves once the profit amount is taken out,
            ' which covers the cost plus every other charge.
            lblCustoOp.Text = FormatCurrency(CDbl(txtPrecoVenda.Text) - (CDbl(txtMargemRS.Text) * 1))

            lblLucroSDesc.Visible = False

            If IsNumeric(lblDescontos.Text) Then

                If CDbl(lblDescontos.Text) * 1 > 0 Then
                    lblLucroSDesc.Visible = True
                End If

                ' Profit plus discount as one figure: a price of 128.75 with 10% margin (12.88)
                ' and 5% discount (6.44) gives 19.32, which is 15.0% of the price.
                Dim varSDesc As String = Format(CDbl(txtMargemRS.Text) * 1 + CDbl(lblDescontos.Text), "0.00")
                Dim varSDescPV As String = Format(CDbl(varSDesc) / CDbl(txtPrecoVenda.Text) * 100, "0.0")

                varSDesc = FormatCurrency(varSDesc)
                lblLucroSDesc.Text = "Lucro sem desconto : " & varSDescPV & "%,  " & varSDesc

            End If

        End If

    End Sub

    ''' <summary>
    ''' A purchase-side input changes the cost itself, so it restarts at CalculaCustoNF.
    ''' </summary>
    Private Sub txtValorUnitario_TextChanged(sender As Object, e As EventArgs) Handles txtValorUnitario.TextChanged
        CalculaCustoNF()
    End Sub

    Private Sub txtICMSCompra_TextChanged(sender As Object, e As EventArgs) Handles txtICMSCompra.TextChanged
        CalculaCustoNF()
    End Sub

    Private Sub txtSTCompra_TextChanged(sender As Object, e As EventArgs) Handles txtSTCompra.TextChanged
        CalculaCustoNF()
    End Sub

    Private Sub txtIPIP_TextChanged(sender As Object, e As EventArgs) Handles txtIPIP.TextChanged
        CalculaCustoNF()
    End Sub

    ''' <summary>
    ''' A sale-side percentage leaves the cost unchanged, so only CalculaCustoOp needs to run.
    ''' </summary>
    Private Sub txtComissao_TextChanged(sender As Object, e As EventArgs) Handles txtComissao.TextChanged
        CalculaCustoOp()
    End Sub

    Private Sub txtICMSVenda_TextChanged(sender As Object, e As EventArgs) Handles txtICMSVenda.TextChanged
        CalculaCustoOp()
    End Sub

    Private Sub txtCartao_TextChanged(sender As Object, e As EventArgs) Handles txtCartao.TextChanged
        CalculaCustoOp()
    End Sub

    Private Sub txtDesconto_TextChanged(sender As Object, e As EventArgs) Handles txtDesconto.TextChanged
        CalculaCustoOp()
    End Sub

    Private Sub txtDespesa_TextChanged(sender As Object, e As EventArgs) Handles txtDespesa.TextChanged
        CalculaCustoOp()
    End Sub

    ''' <summary>
    ''' Runs the full chain. This also fires when the reverse calculations write a new margin, which
    ''' rebuilds the price and the profit amount from it.
    ''' </summary>
    Private Sub txtMargemPerc_TextChanged(sender As Object, e As EventArgs) Handles txtMargemPerc.TextChanged
        CalculaCustoNF()
    End Sub

    Private Sub chkPIS_CheckedChanged(sender As Object, e As EventArgs) Handles chkPIS.CheckedChanged
        CalculaCustoOp()
    End Sub

    Private Sub txtMargemRS_KeyUp(sender As Object, e As KeyEventArgs) Handles txtMargemRS.KeyUp

        ' KeyUp fires only on keyboard input, so the text the recalculation writes into this box
        ' never shows the button.
        cmdCalcPMargem.Visible = True

    End Sub

    Private Sub cmdCalcPMargem_Click(sender As Object, e As EventArgs) Handles cmdCalcPMargem.Click

        Calcula_Margem_PeloLucro()

    End Sub

    Private Sub txtPrecoVenda_KeyUp(sender As Object, e As KeyEventArgs) Handles txtPrecoVenda.KeyUp

        cmdCalcPVenda.Visible = True

    End Sub

    Private Sub cmdCalcPVenda_Click(sender As Object, e As EventArgs) Handles cmdCalcPVenda.Click

        Calcula_Margem_PeloPVenda()

    End Sub

    ' Soma dos percentuais sobre o preço de venda, fora a margem (os mesmos de CalculaCustoOp).
    Private Function Percentuais_Venda() As Double
        ' Non-numeric fields count as zero, so an empty box adds nothing to the total.
        Percentuais_Venda = 0
        For Each varTexto As String In {txtComissao.Text, txtICMSVenda.Text, txtCartao.Text, txtDesconto.Text, txtDespesa.Text}
            If IsNumeric(varTexto) Then Percentuais_Venda += CDbl(varTexto)
        Next
        If varVG_Empresa.RegimeApuracao = "LP" And chkPIS.Checked Then Percentuais_Venda += 3.65
    End Function

    ''' <summary>
    ''' Margem % a partir do lucro em R$ (txtMargemRS): o preço é (custo + lucro) / (1 - p/100),
    ''' com p a soma dos demais percentuais, e a margem é o lucro sobre esse preço.
    ''' </summary>
    Private Sub Calcula_Margem_PeloLucro()
        If Not IsNumeric(txtMargemRS.Text) Or Not IsNumeric(lblCustoNF.Text) Then Exit Sub
        Dim varP As Double = Percentuais_Venda()
        ' At 100% or more the divisor below would be zero or negative, so the margin is left
        ' unchanged.
        If varP >= 100 Then Exit Sub
        ' Example: cost 103, profit 20 and other charges 10% give 123 / 0.9 = 136.67, so the
        ' margin becomes 20 / 136.67 = 14.634%.
        Dim varPreco As Double = (CDbl(lblCustoNF.Text) + CDbl(txtMargemRS.Text)) / (1 - varP / 100)
        If varPreco <= 0 Then Exit Sub
        ' Writing the margin triggers txtMargemPerc_TextChanged, which recalculates a price of
        ' 136.67 from the 14.634% plus the other 10%.
        txtMargemPerc.Text = Format(CDbl(txtMargemRS.Text) / varPreco * 100, "0.000")
    End Sub

    ''' <summary>
    ''' Margem % a partir do preço de venda digitado: o que sobra do preço depois do custo e dos
    ''' demais percentuais.
    ''' </summary>
    Private Sub Calcula_Margem_PeloPVenda()
        If Not IsNumeric(txtPrecoVenda.Text) Or Not IsNumeric(lblCustoNF.Text) Then Exit Sub
        Dim varPreco As Double = CDbl(txtPrecoVenda.Text)
        ' A zero or negative price would make the cost share undefined or meaningless, so it is
        ' rejected.
        If varPreco <= 0 Then Exit Sub
        ' Example: price 150, cost 103 and other charges 10% give 100 - 10 - 68.667 = 21.333. A
        ' price below the cost plus the charges gives a negative margin, and that negative value
        ' is what the recalculation then uses.
        txtMargemPerc.Text = Format(100 - Percentuais_Venda() - CDbl(lblCustoNF.Text) / varPreco * 100, "0.000")
    End Sub
End Class
