' Handles item entry in the sale's product grid, the discount and customer fields, clearing the
' screen for a new sale, and printing. A finished cell edit normalizes that cell, may look up the
' product or remove a row with no product, and then recalculates totals through Calcula_Total.
' Delete removes lines, and it asks for a login authorization when varCancelaItem is False.
' Cancelar resets every field to its defaults. cmdImprimir_Click checks the data with
' Confere_Dados and saves with Grava_Registro before printing.
Imports ZenteVio.BancoDados
Imports ZenteVio.AFuncoes
Imports System.Text

Partial Public Class f_VendasPI
    Inherits System.Windows.Forms.Form

    Private Sub grdProd_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProd.CellEndEdit
        ' When f_Vendas_Add.Linha_Nova_Depois returns True, this handler stops here and nothing
        ' below runs; it receives this handler's own address.
        If f_Vendas_Add.Linha_Nova_Depois(grdProd, e, AddressOf grdProd_CellEndEdit) Then Exit Sub
        Dim vColuna As Int32
        vColuna = e.ColumnIndex
        Dim myColName As String = grdProd.Columns(vColuna).Name
        ' Only the empty-barcode and empty-product-code branches set this to False, so every other
        ' edited column ends in Calcula_Total, including columns with no case of their own.
        Dim varCalculaTotais As Boolean = True

        Select Case myColName
            Case "CodBarras"
                ' The lookup reads column 3 by position while the rest goes by name, so reordering
                ' grid columns changes which cell it reads. Typing "3*" sets the quantity to 3 and
                ' clears the barcode for the next scan.
                If InStr(grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").FormattedValue.ToString, "*") Then
                    ' InStr returns the position of "*", and any nonzero position counts as True.
                    ' LeftPN then drops the last character: "12*" gives "12" and the quantity
                    ' becomes 12. Exit Sub skips the totals for this edit.
                    Dim varQTD As String
                    varQTD = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").FormattedValue.ToString
                    varQTD = LeftPN(varQTD, Len(varQTD) - 1)
                    ' A prefix that is not numeric falls back to quantity 1. A bare "*" leaves an
                    ' empty string, and "1*2" leaves "1*"; both give 1.
                    If Not IsNumeric(varQTD) Then varQTD = "1"
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varQTD
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = ""
                    Exit Sub
                Else
                    ' A non-empty barcode is turned into a product code by Procura_CodigoBarras,
                    ' and Procura_Produto then fills the row from that code. An empty barcode
                    ' leaves the totals alone.
                    If grdProd.Rows(grdProd.CurrentRow.Index).Cells(3).FormattedValue.ToString <> "" Then
                        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = Procura_CodigoBarras(grdProd.Rows(grdProd.CurrentRow.Index).Cells(3).FormattedValue.ToString)
                        Procura_Produto()
                    Else
                        varCalculaTotais = False
                    End If
                End If
            Case "CodigoProduto"
                ' Procura_Produto runs even when the code is empty. Totals are skipped only if the
                ' code cell is still empty after the lookup.
                Procura_Produto()
                If grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString = "" Then varCalculaTotais = False
            Case "ValorUnitario"
                ' Any price that is not numeric is reset to 0 before FormatMoeda runs, so the
                ' total calculation always reads a numeric price.
                If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").FormattedValue.ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = 0
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatMoeda(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").FormattedValue, "")
            Case "Desconto"
                If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").FormattedValue.ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value = 0
                ' Multiplying the formatted text by 1 forces a numeric conversion, and "0.0" keeps
                ' one decimal place. For example, "5" becomes five with one decimal digit, using
                ' the culture's separator.
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value = Format(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").FormattedValue * 1, "0.0")
                ' Editing a line discount always empties txtDescP.
                txtDescP.Text = ""

        End Select

        ' After a quantity, price or discount edit, a committed row whose Descricao is empty
        ' counts as having no product and is removed. The grid's new row is exempt.
        If myColName = "Quantidade" Or myColName = "ValorUnitario" Or myColName = "Desconto" Then
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue = "" Then
                If Not grdProd.CurrentRow.IsNewRow Then
                    Try
                        ' Sai depois que a grade deixou a célula, e a célula atual vai à linha nova: no Mono, tirar a linha dentro do CellEndEdit encerra o programa.
                        Dim varLinha As DataGridViewRow = grdProd.CurrentRow
                        ' BeginInvoke runs the removal after this handler returns. The lambda then
                        ' checks Index >= 0 because the row may already be gone. It clears the
                        ' current cell before removing the row, puts the current cell on the last
                        ' row's second column, and recalculates.
                        BeginInvoke(New MethodInvoker(Sub() If varLinha.Index >= 0 Then grdProd.CurrentCell = Nothing : grdProd.Rows.Remove(varLinha) : grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(1) : Calcula_Total(True, True)))
                        ' The focus moves to the barcode cell of the row below right away. If
                        ' there is no such row, the exception is caught and ignored.
                        grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index + 1).Cells("CodBarras")
                    Catch ex As Exception
                    End Try
                End If
            End If
        End If

        ' BaseICMSValor, BaseST, ValorICMSST and ValorIPI share one rule: text that is not numeric
        ' becomes blank, and numbers get two decimals, so 12,5 becomes 12,50 under a comma-decimal
        ' culture.
        If myColName = "BaseICMSValor" Then
            If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMSValor").FormattedValue.ToString) Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMSValor").Value = ""
            Else
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMSValor").Value = Format(CDbl(grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMSValor").FormattedValue), "0.00")
            End If
        End If
        If myColName = "BaseST" Then
            If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseST").FormattedValue.ToString) Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseST").Value = ""
            Else
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseST").Value = Format(CDbl(grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseST").FormattedValue), "0.00")
            End If
        End If
        If myColName = "ValorICMSST" Then
            If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorICMSST").FormattedValue.ToString) Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorICMSST").Value = ""
            Else
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorICMSST").Value = Format(CDbl(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorICMSST").FormattedValue), "0.00")
            End If
        End If
        ' ICMS differs from the other tax columns: text that is not numeric becomes 0 rather than
        ' blank, and a valid number is kept as typed.
        If myColName = "ICMS" Then
            If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ICMS").FormattedValue.ToString) Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ICMS").Value = 0
            Else
            End If
        End If
        If myColName = "ValorIPI" Then
            If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorIPI").FormattedValue.ToString) Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorIPI").Value = ""
            Else
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorIPI").Value = Format(CDbl(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorIPI").FormattedValue), "0.00")
            End If
        End If

        If varCalculaTotais Then Calcula_Total(True, True)

    End Sub

    Private Sub txtDesconto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDesconto.KeyPress
        ' On Enter, text that is not numeric becomes "0,00" and is then formatted as money.
        ' Calcula_DescontoRS applies the discount, and the text is selected so the next entry
        ' overwrites it.
        If e.KeyChar = Chr(13) Then
            If Not IsNumeric(txtDesconto.Text) Then txtDesconto.Text = "0,00"
            txtDesconto.Text = FormatMoeda(txtDesconto.Text, "")
            Calcula_DescontoRS()
            txtDesconto.SelectAll()
        End If
    End Sub

    Private Sub txtDesconto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDesconto.LostFocus
        ' Leaving the field also applies the discount, but without the numeric check that Enter
        ' performs.
        Calcula_DescontoRS()
    End Sub

    Private Sub txtDesconto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDesconto.TextChanged
        ' TextBoxMoeda runs on every keystroke, so the field is kept in money form while typing.
        TextBoxMoeda(sender)
    End Sub

    Public Sub Cancelar()
        Dim varVendaCOD As String
        ' The user is asked to confirm only when the total is above zero, the sale has not been
        ' stored (LblGravada hidden) and varSistemaVersao is not "cusco". In every other case the
        ' screen is cleared without asking.
        If lblTotalFinal.Text * 1 > 0 And Not LblGravada.Visible And varSistemaVersao <> "cusco" Then
            Dim resposta = MsgBox("Tem certeza que deseja cancelar esta venda ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Cancelamento")
            If resposta = vbNo Then
                Exit Sub
            End If
        End If

        tab1.SelectedIndex = 0

        LblStatus.Text = "Limpando tela .. 1"
        ' Each status text is followed by DoEvents, so the label repaints and shows which step of
        ' the reset is running.
        Application.DoEvents()

        varVendaCOD = lblCodigoOperacao.Text

        DesabilitaControles(True, True)

        LblStatus.Text = "Limpando tela .. 2"
        Application.DoEvents()

        ' Generic clearing comes first; the explicit resets below then restore the values this
        ' screen needs.
        ' Como em f_Condicional_Add: no Mono, limpar a grade com uma edição aberta deixa nela um índice velho.
        grdProd.CancelEdit()
        LimpaForm(Me, True, True, True, True)

        LblStatus.Text = "Limpando tela .. 3"
        Application.DoEvents()

        fraEnd.Visible = False
        fraDep.Visible = False
        LblContasVencidas.Visible = False
        LblCredSusp.Visible = False
        LblCredSusp.ForeColor = Color.Yellow
        ' The customer lookup runs again after LimpaForm, so the customer labels follow the
        ' cleared field.
        Procura_Cliente(1)

        LblStatus.Text = "Limpando tela .. 4"
        Application.DoEvents()

        Usuario_Acesso("CadastroProdutos", varAcessoProdutos, varSNO.N, "")
        lblID.Text = ""
        lblIDFiscalC.Text = ""
        LblPreVenda.Visible = False
        LblDescAuto.Visible = False

        varProcurandoVenda = False

        Label50.Visible = False
        lblFTotalBruto.Visible = False

        ' The money fields go back to comma-decimal text, the same form txtDesconto_KeyPress uses
        ' for its fallback.
        txtDesconto.Text = "0,00"
        txtDescP.Text = ""

        lblTotalFinal.Text = "0,00"
        lblTotalServicos.Text = "0,00"
        LblStatus.Text = "Limpando tela .. 5"
        Application.DoEvents()
        ' A failure here does not stop the reset. The message is shown in the status label and
        ' held for five seconds by TempoMilisec. The "7-" and "6-" prefixes below show which step
        ' failed.
        Try
            grdProd.Select()
        Catch ex As Exception
            LblStatus.Text = ex.Message
            Application.DoEvents()
            TempoMilisec(5000, True)
        End Try

        Try
            grdProd.CurrentCell = grdProd.Rows(0).Cells("CodBarras")
        Catch ex As Exception
            LblStatus.Text = "7-" & ex.Message
            Application.DoEvents()
            TempoMilisec(5000, True)
        End Try

        ' The operation code is reloaded from the "VendaOperacaoPadrao" setting, with "001" as the
        ' fallback. Procura_Operacao then fills the fields that depend on it.
        lblCodigoOperacao.Text = Config_VeltaTia("VendaOperacaoPadrao", "001", True, False, "*", "")
        Procura_Operacao()
        txtOperacao.Visible = False
        ' The series becomes the number shown in LblCaixa. cmdImprimir_Click writes it into its
        ' error logs next to LblNumeroDoc.
        varGSerieNFCe = LblCaixa.Text * 1

        If Not fraVendedor.Visible Then
            ' When the salesperson picker is hidden, the logged-in user's name is used as the
            ' salesperson.
            lblVendedor.Text = f_Principal.lblUsuarioNome.Text
        End If

        LblStatus.Text = "Limpando tela .. 6"
        Application.DoEvents()

        Dim varPadraoBaseDados As String
        varPadraoBaseDados = f_Sobre.lblPadraoBD.Text

        Try
            f_Pagamentos.Close()
        Catch ex As Exception
            LblStatus.Text = "6-" & ex.Message
            Application.DoEvents()
            TempoMilisec(5000, True)
        End Try

        LblStatus.Text = "Limpando tela .. 7a"
        Application.DoEvents()

        Application.DoEvents()

        LblStatus.Text = "Limpando tela .. 8"
        Application.DoEvents()

        LblGravada.Visible = False
        cmdContigencia.Visible = False
        cmdImprimir.Enabled = True
        txtObservacao.Enabled = True
        txtDesconto.Enabled = True
        txtDescP.Enabled = True
        grdProd.Enabled = True
        btnGravar.Enabled = True
        cboVendedor.Enabled = True

        LblStatus.Text = "Limpando tela .. 8.1"
        Application.DoEvents()

        ' The document type comes from a per-store setting keyed by CodigoLoja, with the current
        ' combo text as the fallback.
        cboTipoNF.Text = Config_VeltaTia("VendaTipoDocumentoPadrao", cboTipoNF.Text, True, False, BancoDados.varVG_Empresa.CodigoLoja, "")
        cboTipoNF.Enabled = True
        LblStatus.Text = "Limpando tela .. 9"
        Application.DoEvents()

        NumeroNFCe()

        LblStatus.Text = "Limpando tela .. 10"
        Application.DoEvents()

        LblNumeroDoc.Text = "-"
        LblNFeEmitida.Text = "-"
        LblStatus.Text = ""
        lblChave.Text = ""
        ' The SEFAZ return fields are emptied so that the next sale does not inherit the previous
        ' sale's authorization data.
        varSEFAZ_TipoDoc = ""
        varSEFAZ_Retorno = ""
        varSEFAZ_Situacao = ""
        varSEFAZ_Mensagem = ""
        varSEFAZ_DataAutorizacao = ""
        varSEFAZ_NProtocolo = ""

        cboTabela.SelectedIndex = 0

        ' The tax columns are hidden again. grdProd_KeyDown uses the visibility of ValorIPI to
        ' decide whether a stored sale may lose lines.
        grdProd.Columns("BaseICMSValor").Visible = False
        grdProd.Columns("ICMS").Visible = False
        grdProd.Columns("BaseST").Visible = False
        grdProd.Columns("ValorICMSST").Visible = False
        grdProd.Columns("ValorIPI").Visible = False

        LblStatus.Text = "OK.."
    End Sub

    Private Sub Foca_grdProdutos()
        Try
            ' Focus goes to the barcode cell of the last row. A grid with no rows raises an
            ' exception, which is ignored.
            grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells("CodBarras")
            grdProd.Select()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub txtCliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCliente.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter and leaving the field both run the same lookup, Procura_Cliente(1).
            Procura_Cliente(1)
            txtCliente.SelectAll()
        End If
    End Sub

    Private Sub txtCliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCliente.LostFocus
        Procura_Cliente(1)
    End Sub

    Private Sub grdProd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdProd.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Once the sale is stored, Delete does nothing unless the ValorIPI column is visible.
            If LblGravada.Visible And Not grdProd.Columns("ValorIPI").Visible Then
                Exit Sub
            End If
            If varCancelaItem Then
                If Not grdProd.CurrentRow.IsNewRow Then
                    grdProd.Rows.Remove(grdProd.CurrentRow)
                    Calcula_Total(True, True)
                End If
            Else

                ' Without varCancelaItem, a login dialog must authorize
                ' "CO-CancelamentoItemVenda". The dialog counts as approved only when LblOK.Text
                ' reads "OK".
                f_Login.Login_Autorizar("CO-CancelamentoItemVenda")
                f_Login.ShowDialog()
                If f_Login.LblOK.Text <> "OK" Then
                    MsgBox("Cancelamento não autorizado.", 64, "Aviso")
                    Exit Sub
                End If
                f_Login.Dispose()
                ' The grid's uncommitted new row cannot be removed, so it is skipped. Every
                ' removal recalculates the totals.
                If Not grdProd.CurrentRow.IsNewRow Then
                    grdProd.Rows.Remove(grdProd.CurrentRow)
                    Calcula_Total(True, True)
                End If
            End If
        End If

        ' This part runs for every key, including after a Delete, and reads the column from
        ' CurrentCell.
        Dim vColuna As Int32
        vColuna = grdProd.CurrentCell.ColumnIndex
        Dim myColName As String = grdProd.Columns(vColuna).Name
        If myColName = "ValorUnitario" Then
            ' In the price column, V restores the catalogue price from ValorCadastro,
            ' recalculates, and moves to Descricao.
            If e.KeyCode = Keys.V Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorCadastro").FormattedValue
                Calcula_Total(True, True)
                grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao")
            End If
            If e.KeyCode = Keys.P Then
                ' P runs the product lookup again only when the price cell has the background
                ' colour (250, 215, 100). In every case it then moves to Descricao.
                If grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Style.BackColor = Color.FromArgb(250, 215, 100) Then
                    Procura_Produto()
                End If
                grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao")
            End If
        End If
        If myColName = "Presente" Then
            ' S, NumPad1 and X mark the line with "[X]". N, NumPad0 and Space clear the mark.
            If e.KeyCode = Keys.S Or e.KeyCode = Keys.NumPad1 Or e.KeyCode = Keys.X Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Presente").Value = "[X]"
            End If
            If e.KeyCode = Keys.N Or e.KeyCode = Keys.NumPad0 Or e.KeyCode = Keys.Space Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Presente").Value = ""
            End If
        End If
        ' F12 opens the cash drawer from any column.
        If e.KeyCode = Keys.F12 Then
            LblStatus.Text = "Abrir gaveta.."
            Application.DoEvents()
            Fiscal_NFe.ECF_Abre_Gaveta()
        End If
    End Sub

    Public Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click
        Me_Verifica_Internet()
        ' "p" in the observation turns varVeltaTiaLocal off, and nothing here turns it back on.
        If txtObservacao.Text = "p" Then
            varVeltaTiaLocal = False
        End If
        ' A2 and B1 show varVGAviso2 and go on printing. B2 and B3 show varVGAvisoB and stop. "N"
        ' skips every warning.
        If varVG_RegistroTAviso <> "N" Then
            If varVG_RegistroTAviso = "A2" Then MsgBox(varVGAviso2, 16, "Aviso")
            If varVG_RegistroTAviso = "B1" Then MsgBox(varVGAviso2, 16, "Aviso")
            If varVG_RegistroTAviso = "B2" Then
                MsgBox(varVGAvisoB, 16, "Aviso")
                Exit Sub
            End If
            If varVG_RegistroTAviso = "B3" Then
                MsgBox(varVGAvisoB, 16, "Aviso")
                Exit Sub
            End If
        End If
        If varVeltaTiaLocal Then
            If f_Sobre.LblModo.Text <> "Testes" And cWinInfo.GetNomeComputador() <> "PC-TESTE" Then

            End If
        End If

        ' MEI companies get the "G" check, a save, a non-fiscal printout and then Cancelar. The
        ' method returns here whether or not any of these steps succeeded.
        If varVG_Empresa.RegimeApuracao = "MEI" Then
            If Confere_Dados("G") Then
                If Grava_Registro("") Then
                    Imprime_Doc_N_Fiscal_MEI()
                    Cancelar()
                End If
            End If
            Exit Sub
        End If
        ' When the company's UF is SC, any document type other than "Nota Fiscal" is refused
        ' before anything is saved.
        If varVG_Empresa.UF = "SC" Then
            If cboTipoNF.Text <> "Nota Fiscal" Then
                MsgBox("Operação " & cboTipoNF.Text & " com rejeição para o estado de SC.", 16, "Aviso de rejeição")
                Exit Sub
            End If
        End If

        ' On this path Cancelar is not called after printing. A failed save is logged locally and
        ' through Grava_Log_Net with the document number, the series and the total.
        If Confere_Dados("NF") Then
            If Grava_Registro("") Then
                ImprimeDocumento()
            Else
                Grava_Log_M("Vendas", "GravarErro", LblNumeroDoc.Text & varGSerieNFCe, lblTotalFinal.Text)
                Grava_Log_Net("Vendas", "Erro ao gravar Venda", lblID.Text, LblNumeroDoc.Text & "." & varGSerieNFCe & " - " & lblTotalFinal.Text)
            End If
        End If
        ' Whatever the outcome, the form is shown again and focus returns to the first row's
        ' barcode cell. Errors here are ignored.
        Try
            Me.Show()
            Application.DoEvents()
            grdProd.CurrentCell = grdProd.Rows(0).Cells("CodBarras")
            grdProd.Select()
        Catch ex As Exception

        End Try


    End Sub

    Public Sub Imprime_ValeCredito()
        ' When the "SPD-Ativo" setting is "1", the voucher is printed only for "Nota Fiscal"
        ' documents.
        If Config_VeltaTia("SPD-Ativo", "1", False, False, "*", "") = "1" Then
            If cboTipoNF.Text <> "Nota Fiscal" Then
                Exit Sub
            End If
        End If
        Dim resposta = MsgBox("Deseja imprimir o Vale Crédito ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmação de impressão")
        If resposta = vbNo Then Exit Sub

        Dim PrinterName As String
        ' The configured printer, if any, becomes the default printer before WebPrint runs. There
        ' is a 500 ms pause after the change.
        PrinterName = Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", "")
        If PrinterName <> "" Then
            DefineImpressoraPadrao(PrinterName)
        End If

        Application.DoEvents()

        TempoMilisec(500, True)

        Dim PathFile As String

        PathFile = App_Path() & "\Relatorios\Caixa\Rel-ValeCredito.html"

        Dim varTexto As String
        Dim varData As String

        ' Form_to_HTML builds Rel-ValeCredito.html from the ValeCredito.html template. The result
        ' is read back so the placeholders can be filled in.
        Form_to_HTML(Me, App_Path() & "\Relatorios\Caixa\ValeCredito.html", PathFile, "", "")

        varTexto = System.IO.File.ReadAllText(PathFile, System.Text.Encoding.Default)
        varData = Format(DateTime.Now, "dd/MM/yy") & " " & Format(DateTime.Now, "HH:mm")
        varTexto = HTMLSetValue(varTexto, "#DataEmissao", varData)

        varTexto = HTMLSetValue(varTexto, "#TotalFinal", lblTotalFinal.Text)
        varTexto = HTMLSetValue(varTexto, "#DataNFe", Format(DateTime.Now, "dd/MM/yyyy"))

        ' The authentication string is a timestamp down to the millisecond, then the user code and
        ' register number, then a random number padded to four digits. For example, 42 is written
        ' as "0042".
        varTexto = HTMLSetValue(varTexto, "#Autenticacao", Format(Date.Now, "yyyyMMddHHmmss") & Format(Date.Now.Millisecond, "000") & "." & f_Principal.lblUsuarioCod.Text & LblCaixa.Text & "." & Format(AFuncoes.Randomize(1, 9999), "0000"))

        Try
            If System.IO.File.Exists(PathFile) = True Then
                ' The file is deleted and rewritten with the same Default encoding it was read
                ' with.
                Kill(PathFile)
            End If

            System.IO.File.WriteAllText(PathFile, varTexto, System.Text.Encoding.Default)
        Catch ex As Exception
            MsgBox("Erro : " & ex.Message)
        End Try


        WebPrint(Me, PathFile)

    End Sub

    Public Sub Imprime_ContraVale()

        ' GeraPDF renders the contra-vale template. The PDF with the matching name in the same
        ' folder is then printed.
        GeraPDF(Me, App_Path() & "\Relatorios\Caixa\PDF-ContraVale.html", False)
        PDF_Print2(App_Path() & "\Relatorios\Caixa\PDF-ContraVale.PDF", "")

    End Sub

End Class
