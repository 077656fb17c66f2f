Imports MySql.Data.MySqlClient
Imports ZenteVio.BancoDados
Imports ZenteVio.AFuncoes


Partial Public Class f_PVenda
    Inherits System.Windows.Forms.Form

#Region " Variáveis e Listas "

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

    Public Sub Vender()

        Dim StrChavePV As String = ""

        ' A status of "9" marks a quote that is already invoiced, so it cannot be turned into a
        ' sale twice.
        If lblSituacao.Text = "9" Then
            MsgBox("Esta pré-venda já foi faturada.", MsgBoxStyle.Critical, "Aviso")
            Exit Sub
        End If


        f_Vendas_Add.Show()
        f_Vendas_Add.LblGravada.Visible = True
        ' The sale form is reset before it is filled, so fields left from an earlier sale do not
        ' carry over.
        f_Vendas_Add.Cancelar()
        f_Vendas_Add.LblPreVenda.Visible = True

        f_Vendas_Add.LblPreVenda.Text = Me.lblID.Text
        f_Vendas_Add.txtCliente.Text = Me.txtCliente.Text
        ' The client lookup runs after the client text is set, because it reads that text.
        f_Vendas_Add.Procura_Cliente(1)
        If Me.cboVendedor.Text <> "" Then
            f_Vendas_Add.cboVendedor.Text = Me.cboVendedor.Text
        End If
        f_Vendas_Add.txtObservacao.Text = Me.txtObservacao.Text



        'Pesquisa itens
        Dim x As Integer
        ' Rows keep the same index on both grids, and rows with an empty description are skipped.
        For x = 0 To Me.grdProd.Rows.Count - 1
            If Me.grdProd.Rows(x).Cells("Descricao").FormattedValue.ToString <> "" Then
                f_Vendas_Add.grdProd.Rows(x).Cells("CodigoProduto").Value = Me.grdProd.Rows(x).Cells("CodigoProduto").FormattedValue.ToString
                ' The product lookup works on the current cell, so it is pointed at this row
                ' before the lookup and again after it.
                f_Vendas_Add.grdProd.CurrentCell = f_Vendas_Add.grdProd.Rows(x).Cells("Descricao")
                f_Vendas_Add.Procura_Produto()
                f_Vendas_Add.grdProd.CurrentCell = f_Vendas_Add.grdProd.Rows(x).Cells("Descricao")
                ' These values are copied after the product lookup, so the quote's quantity, price
                ' and discount take precedence over any values the lookup fills.
                f_Vendas_Add.grdProd.Rows(x).Cells("Complemento").Value = Me.grdProd.Rows(x).Cells("Complemento").FormattedValue.ToString
                f_Vendas_Add.grdProd.Rows(x).Cells("Quantidade").Value = Me.grdProd.Rows(x).Cells("Quantidade").FormattedValue.ToString
                f_Vendas_Add.grdProd.Rows(x).Cells("ValorUnitario").Value = Me.grdProd.Rows(x).Cells("ValorUnitario").FormattedValue.ToString
                f_Vendas_Add.grdProd.Rows(x).Cells("Desconto").Value = Me.grdProd.Rows(x).Cells("Desconto").FormattedValue.ToString
                f_Vendas_Add.grdProd.Rows(x).Cells("Total").Value = Me.grdProd.Rows(x).Cells("Total").FormattedValue.ToString
                f_Vendas_Add.grdProd.Refresh()
            End If
        Next


        ' Totals are worked out before the discount is copied and applied, so the discount is
        ' taken from the full item total.
        f_Vendas_Add.Calcula_Total(True, True)
        f_Vendas_Add.txtDesconto.Text = Me.txtDesconto.Text
        f_Vendas_Add.Calcula_DescontoRS()

        ' The key is kept in a local variable before the cancel click, so the payment lookup below
        ' does not depend on lblID after that click.
        StrChavePV = Me.lblID.Text

        Me.cmdCancelar.PerformClick()

        f_Pagamentos.varTela = "vendas_add"
        ' From here to the end of this Sub, any runtime error is skipped and the next line still
        ' runs.
        On Error Resume Next
        f_Pagamentos.lblValorTotal.Text = f_Vendas_Add.lblTotalFinal.Text
        f_Pagamentos.Show()
        f_Pagamentos.Select()
        ' Payments for a quote are stored under "ORC-" plus its key.
        f_Pagamentos.Procura_Pgtos("ORC-" & StrChavePV)

        f_Vendas_Add.Select()

    End Sub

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

    Private Sub cmdImprimirA4_Click(sender As Object, e As EventArgs) Handles cmdImprimirA4.Click
        Dim strImpressora As String

        ' The button stays disabled until the routine ends, which blocks a second click while it
        ' runs, and it is enabled again whether or not the save succeeds.
        Me.cmdImprimirA4.Enabled = False

        If Grava_Registro() Then
            strImpressora = Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", "")
            ' The default printer changes only when a printer is set up in the configuration.
            If strImpressora <> "" Then
                DefineImpressoraPadrao(strImpressora)
            End If
            Application.DoEvents()

            Me.cmdCancelar.PerformClick()
        End If
        Me.cmdImprimirA4.Enabled = True
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click

        Dim T As MsgBoxResult

        Dim StrNomeTab As String, StrChaveExc As String, StrAux As String, StrSQL As String

        ' Deleting needs access level 4 on "PreVenda".
        If Usuario_Acesso("PreVenda", 4, AFuncoes.varSNO.S, "") = False Then Exit Sub

        If Me.grdDet.CurrentRow Is Nothing Then Exit Sub

        If Me.grdDet.Rows(Me.grdDet.CurrentRow.Index).Cells.Item("Id").FormattedValue = "" Then
            Exit Sub
        End If

        T = MsgBox("Confirma a exclusão desta pré-venda ?" & vbCrLf, MsgBoxStyle.Question + vbYesNo + vbDefaultButton2, "Confirmação")
        If T = MsgBoxResult.No Then Exit Sub

        ' The key and the log text are read from the selected row before the list is refreshed.
        StrChaveExc = Me.grdDet.Rows(Me.grdDet.CurrentRow.Index).Cells.Item("Id").FormattedValue
        StrNomeTab = "PreVenda"

        StrAux = Me.grdDet.Rows(Me.grdDet.CurrentRow.Index).Cells.Item("Cliente").FormattedValue & " Valor : " & _
                 Me.grdDet.Rows(Me.grdDet.CurrentRow.Index).Cells.Item("TotalVenda").FormattedValue

        ' The log entry is written before the delete and holds the client and total, for example
        ' "name Valor : 150,00".
        Grava_Log_M(StrNomeTab, "Exclusão", StrChaveExc, StrAux)

        StrSQL = "Delete from pvendaC Where Id_Chave = '" & MySqlHelper.EscapeString(StrChaveExc) & "'"
        Comando_SQL(StrSQL, False)
        ' Items are matched through Id_Referencia with a "VDC-" prefix, not through Id_Chave.
        StrSQL = "Delete from pvendaI Where Id_Referencia = 'VDC-" & MySqlHelper.EscapeString(StrChaveExc) & "'"
        Comando_SQL(StrSQL, False)
        Me.Processa_Orcamentos()

        Me.LblStatus.Text = ""

    End Sub

    Private Sub cmdPagamento_Click(sender As Object, e As EventArgs) Handles cmdPagamento.Click

        f_Pagamentos.Show()
        f_Pagamentos.Select()

        ' The target screen is set before the total is copied and the payment form's cancel is
        ' clicked.
        f_Pagamentos.varTela = "orcamento_add"
        On Error Resume Next
        f_Pagamentos.lblValorTotal.Text = Me.lblTotalFinal.Text
        f_Pagamentos.cmdCancelar.PerformClick()
        f_Pagamentos.txtDinheiro.Select()

    End Sub

    Private Sub cboVendedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendedor.SelectedIndexChanged
        Procura_Vendedor(Me.cboVendedor.Text)
        Processa_Orcamentos()
    End Sub

    Private Sub picIcone_Click(sender As Object, e As EventArgs) Handles picIcone.Click

        If varVeltaTiaLocal Then
            Dim StrArqModelo As String
            Dim f As Veltatia_PDF_Form

            Call ExpForm_to_HTML(Me)

            StrArqModelo = App_Path() & "\Relatorios\PDF2-Modelo.html"

            f = New Veltatia_PDF_Form
            f.GeraPDF(Me, StrArqModelo)

            ' The PDF is opened from the template path with ".html" swapped for ".pdf".
            Process.Start(StrArqModelo.Replace(".html", ".pdf"))
        End If
    End Sub

    Private Sub txtNumeroPV_TextChanged(sender As Object, e As EventArgs) Handles txtNumeroPV.TextChanged

    End Sub

    Private Sub txtNumeroPV_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumeroPV.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' On Enter, the typed number becomes the current key, and then the quote is looked up.
            Me.lblID.Text = Me.txtNumeroPV.Text
            Procura_Orcamento()
        End If
    End Sub

    Private Sub chkFechados_CheckedChanged(sender As Object, e As EventArgs) Handles chkFechados.CheckedChanged

        Processa_Orcamentos()
    End Sub


#End Region

End Class
