Imports System.Globalization
Imports System.Threading

' Pagamento da venda (f_Pagamentos): parcelas a prazo e cartão, fechando o valor a pagar pelo
' Calcula_Troco da tela.
Public Class SalesTests

    ''' <summary>
    ''' Sets the pt-BR culture before building the form so that comma decimals such as "100,00"
    ''' convert to 100 with CDbl. Interest starts at zero, and the total and the amount to pay both
    ''' begin equal to the given total.
    ''' </summary>
    Private Function Tela(ByVal varTotal As String) As f_Pagamentos
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Dim varTela As New f_Pagamentos
        varTela.lblJuros.Text = "0"
        varTela.lblValorTotal.Text = varTotal
        varTela.lblValorPagar.Text = varTotal
        Return varTela
    End Function

    <Fact>
    Public Sub Parcela_alterada_reparte_o_resto_e_o_prazo_quita_a_venda()
        Using varTela As f_Pagamentos = Tela("100,00")
            ' The three installments of 33,33, 33,33 and 33,34 add up to exactly the 100,00 total.
            varTela.grdVencimentos.Rows.Add(1, 30, "10/01/2030", "33,33")
            varTela.grdVencimentos.Rows.Add(2, 60, "10/02/2030", "33,33")
            varTela.grdVencimentos.Rows.Add(3, 90, "10/03/2030", "33,34")
            varTela.Calcula_Total_Prazo()

            ' Raising the first installment to 50,00 leaves 50,00 for the other two rows, which
            ' ReCalcula_Parcelas(0) splits into 25,00 each.
            varTela.grdVencimentos.Rows(0).Cells("ValorPrazo").Value = "50,00"
            varTela.ReCalcula_Parcelas(0)
            varTela.Calcula_Total_Prazo()

            Assert.Equal(25.0, CDbl(varTela.grdVencimentos.Rows(1).Cells("ValorPrazo").Value))
            Assert.Equal(25.0, CDbl(varTela.grdVencimentos.Rows(2).Cells("ValorPrazo").Value))
            ' After the total is recalculated, the whole term amount becomes a single "Prz"
            ' payment of 100, so nothing is left to pay.
            Assert.Equal(1, varTela.grdPgtos.Rows.Count)
            Assert.Equal("Prz", varTela.grdPgtos.Rows(0).Cells("Codigo").Value)
            Assert.Equal(100.0, CDbl(varTela.grdPgtos.Rows(0).Cells("Valor").Value))
            Assert.Equal("", varTela.lblValorPagar.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Vencimentos_refeitos_pelo_dia_31_voltam_ao_31_depois_de_fevereiro()
        Using varTela As f_Pagamentos = Tela("800,00"), r As New Respostas(Windows.Forms.DialogResult.Yes)
            varTela.txtParcelas.Text = "8"
            For i As Integer = 1 To 8
                ' All eight rows start with the same date, so any later date comes from the edited
                ' first row.
                varTela.grdVencimentos.Rows.Add(i, 30 * i, "10/01/2030", "100,00")
            Next
            varTela.grdVencimentos.CurrentCell = varTela.grdVencimentos.Rows(0).Cells("Vencimento")
            varTela.grdVencimentos.Rows(0).Cells("Vencimento").Value = "31/01/2030"
            ' The CellEndEdit handler is private, so it is called through reflection with the
            ' Vencimento column index and row 0, as ending the edit would.
            varTela.GetType.GetMethod("grdVencimentos_CellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(varTela, {varTela.grdVencimentos, New Windows.Forms.DataGridViewCellEventArgs(varTela.grdVencimentos.Columns("Vencimento").Index, 0)})

            ' Starting from 31/01/2030, February has no 31st and gives 28/02. The next row goes
            ' back to 31/03, so the day is taken from the edited date and not from the row before
            ' it.
            Assert.Equal("28/02/2030", varTela.grdVencimentos.Rows(1).Cells("Vencimento").Value)
            Assert.Equal("31/03/2030", varTela.grdVencimentos.Rows(2).Cells("Vencimento").Value)
        End Using
    End Sub

    <Fact>
    Public Sub Cartao_de_debito_gera_o_recebivel_da_bandeira_e_deixa_o_resto_a_pagar()
        Using varTela As f_Pagamentos = Tela("100,00")
            ' The test expects the brand text ending in "·001" to produce the payment code
            ' "Crt.001".
            varTela.cboBandeira.Text = "Visa                ·001"
            varTela.txtCartaoValor.Text = "40,00"
            varTela.Efetua_Pagamento_Cartao()

            Assert.Equal("Crt.001", varTela.grdPgtos.Rows(0).Cells("Codigo").Value)
            Assert.Equal(1, varTela.grdVencCartoes.Rows.Count)
            ' The debit receivable is expected to fall due one day after today.
            Assert.Equal(Format(Date.Now.AddDays(1), "dd/MM/yyyy"), varTela.grdVencCartoes.Rows(0).Cells("CrtVencimento").Value)
            Assert.Equal(60.0, CDbl(varTela.lblValorPagar.Text))
        End Using
    End Sub

    <Fact>
    Public Sub Acrescimo_do_cartao_entra_uma_vez_no_valor_a_pagar()
        Inicia_Programa()
        ' Deleting and re-inserting 'Crt.ACR' with DebitoAcrescimo 3 gives each run the same
        ' starting row.
        Consulta("Delete from pagamentos_formas Where CodigoPagamento = 'Crt.ACR'; Insert into pagamentos_formas (CodigoPagamento, Descricao, DebitoAcrescimo) values ('Crt.ACR', 'CARTAO ACRESCIMO', 3)")
        Using varTela As f_Pagamentos = Tela("100,00")
            varTela.cboBandeira.Text = "ACR"
            varTela.txtCartaoValor.Text = "100,00"
            ' Only selecting the card type is done here. The expected 103 is 100,00 plus the
            ' surcharge of 3, applied once to both the amount to pay and the card value.
            varTela.cboTipoCD.SelectedIndex = 0

            Assert.Equal(103.0, CDbl(varTela.lblValorPagar.Text))
            Assert.Equal(103.0, CDbl(varTela.txtCartaoValor.Text))
        End Using
    End Sub

End Class
