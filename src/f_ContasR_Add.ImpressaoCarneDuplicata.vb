' Handles printing and lookups for a receivables form, and the selected tab of tab1 decides what
' each action does. Tab 0 is a new entry, tab 1 lists open installments in grdAbertas, tab 2 lists
' paid ones, and tab 3 shows the products of a sale. Printing fills form labels such as
' lblTotalPagar, LblValorExtenso and lblValorTotal, then renders an HTML or PDF template from the
' form and prints it. lblTotalPagar is shared state: the print path rewrites it and cmdFPgto reads
' it. Code lookups for the chart of accounts, cost center and cash register query MySQL through
' ADOCom and write a description label next to the code.
Imports MySql.Data.MySqlClient
Imports System.Text
Imports System.Drawing.Printing
Imports System.Windows.Forms

Partial Public Class f_ContasR_Add
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Attaches the txtEdit_Keypress filter only while a Desconto or Acrescimo cell is being
    ''' edited. The handler is removed before it is added so repeated edits never stack it. It is
    ''' also removed for other columns, so the filter doesn't stay attached when a column without
    ''' the filter gets edited.
    ''' </summary>
    Private Sub grdAbertas_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles grdAbertas.EditingControlShowing
        'define column number linked to its header text
        Dim intCol As Integer = grdAbertas.CurrentCell.ColumnIndex 'Column number
        Dim strCol As String = (grdAbertas.Columns(intCol).Name) 'Column text

        'For entire set of cols with textboxes
        If strCol = "Desconto" Or strCol = "Acrescimo" Then    'selected columns (more than 1)
            ' The cast expects the editing control to be a TextBox; any other editor type raises
            ' InvalidCastException here and at the matching cast below.
            Dim tb As TextBox = CType(e.Control, TextBox)
            RemoveHandler tb.KeyPress, AddressOf txtEdit_Keypress
            AddHandler tb.KeyPress, AddressOf txtEdit_Keypress
        Else
            Dim tb As TextBox = CType(e.Control, TextBox)
            RemoveHandler tb.KeyPress, AddressOf txtEdit_Keypress
        End If
    End Sub


    ''' <summary>
    ''' Tab 0 saves the record first and stops if Grava_Registro returns False. Tab 2 only prints
    ''' the receipt and returns. Tabs 0 and 1 go on to rebuild the total, print the debt-confession
    ''' document and then print the payment booklet.
    ''' </summary>
    Private Sub cmdImprimir_Click(sender As System.Object, e As System.EventArgs) Handles cmdImprimir.Click
        LblStatus.Text = "Imprimindo .. 1"
        ' Each status text marks which branch the print has reached and is followed by a
        ' TempoMilisec(500, True) call before work continues.
        TempoMilisec(500, True)

        If tab1.SelectedIndex = 0 Then
            LblStatus.Text = "Imprimindo .. T0"
            TempoMilisec(500, True)

            Grava_Log_US("CR", Me.Name, "Impressao carne/conf. dívida. gravando.", "")
            If Not Grava_Registro() Then
                Exit Sub
            End If
        Else

            If tab1.SelectedIndex = 2 Then
                LblStatus.Text = "Imprimindo .. T2"
                TempoMilisec(500, True)

                Grava_Log_US("CR", Me.Name, "Impressao recibo pagamento.", "")
                Imprime_Recibo()
                LblStatus.Text = ""

                Exit Sub
            End If
        End If


        Dim x As Integer
        Dim p As Label


        'CARNE GERA DADOS
        If tab1.SelectedIndex = 0 Then 'aba concluido
            ' The total is added up inside the label text, starting from "0". Non-numeric Valor
            ' cells, such as a blank row, are skipped. For example, 100 and 50 give "150", which
            ' is then shown as currency and spelled out in words.
            lblTotalPagar.Text = "0"
            For x = 0 To grdVencimentos.RowCount - 1
                If IsNumeric(grdVencimentos.Rows(x).Cells("Valor").FormattedValue.ToString) Then
                    p = lblTotalPagar
                    p.Text = CStr(CDbl(p.Text) + CDbl(grdVencimentos.Rows(x).Cells("Valor").FormattedValue.ToString))
                End If
            Next
            lblTotalPagar.Text = FormatCurrency(CDbl(lblTotalPagar.Text) * CDbl(1))
            LblValorExtenso.Text = Numero_Extenso_Moeda(CDbl(lblTotalPagar.Text) * CDbl(1))
        End If
        ' Only rows with the Baixar checkbox ticked are counted. CBool reads the checkbox's
        ' formatted text, "True" or "False".
        If tab1.SelectedIndex = 1 Then 'CARNE PARA ABERTOS 
            LblStatus.Text = "Imprimindo .. T1 a"
            TempoMilisec(500, True)

            Grava_Log_US("CR", Me.Name, "Re-impressao carne/conf. dívida.", "")
            lblTotalPagar.Text = "0"
            For x = 0 To grdAbertas.RowCount - 1
                If CBool(grdAbertas.Rows(x).Cells("Baixar").FormattedValue.ToString) = True Then
                    If IsNumeric(grdAbertas.Rows(x).Cells("ValorParcela").FormattedValue.ToString) Then
                        p = lblTotalPagar
                        p.Text = CStr(CDbl(p.Text) + CDbl(grdAbertas.Rows(x).Cells("ValorParcela").FormattedValue.ToString))
                    End If
                End If
            Next
            lblTotalPagar.Text = FormatCurrency(CDbl(lblTotalPagar.Text) * CDbl(1))
            LblValorExtenso.Text = Numero_Extenso_Moeda(CDbl(lblTotalPagar.Text) * CDbl(1))
            LblStatus.Text = "Imprimindo .. T1 b"
            TempoMilisec(500, True)

        End If
        ' Runs for tabs 0 and 1, so the confession document always prints before the booklet.
        Imprime_ConfDivida()


        ' When the NFCe-ImpressoraPadrao value is non-empty, it is passed to
        ' DefineImpressoraPadrao before the booklet prints.
        Dim varPrinter As String = CStr(Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", ""))
        If varPrinter <> "" Then
            DefineImpressoraPadrao(varPrinter)
        End If
        Application.DoEvents()

        ' A PDF-Carne.html template takes priority. GeraPDF works from it, and PDF_Print2 then
        ' prints PDF-Carne.PDF, so the code relies on the output sharing the template's name with
        ' a .PDF extension. Without that template, the HTML templates are used: CarneInc for tab 0
        ' and CarneAb for tab 1.
        Dim varArquivoSH = App_Path() & "\Relatorios\ContasReceber\PDF-Carne.html"
        If System.IO.File.Exists(Path_Local(varArquivoSH)) = True Then
            LblStatus.Text = "Gerando PDF .. 1"
            TempoMilisec(500, True)
            Af_PDF.GeraPDF(Me, App_Path() & "\Relatorios\ContasReceber\PDF-Carne.html", False)
            LblStatus.Text = "Gerando PDF .. 2"
            TempoMilisec(500, True)

            PDF_Print2(App_Path() & "\Relatorios\ContasReceber\PDF-Carne.PDF", "")
            LblStatus.Text = "PDF - OK"
            TempoMilisec(500, True)
        Else
            If System.IO.File.Exists(Path_Local(App_Path() & "\Relatorios\ContasReceber\CarneInc.html")) Then
                Dim varRel = App_Path() & "\Relatorios\ContasReceber\CarneInc.html"
                If tab1.SelectedIndex = 1 Then
                    varRel = App_Path() & "\Relatorios\ContasReceber\CarneAb.html"
                End If

                ' Form_to_HTML writes Rel-Carne.html, but the file printed is Rel-Carne-P001.html,
                ' so printing depends on that page file existing after rendering.
                Dim varArquivo = App_Path() & "\Relatorios\ContasReceber\Rel-Carne.html"
                Af_html.Form_to_HTML(Me, varRel, varArquivo, "", "")

                varArquivo = App_Path() & "\Relatorios\ContasReceber\Rel-Carne-P001.html"
                WKImprimir(varArquivo, False)
            End If
            ' The form is cancelled only on the HTML branch, and even when neither booklet
            ' template exists; the PDF branch leaves the form as it is.
            cmdCancelar.PerformClick()
        End If

    End Sub


    ''' <summary>
    ''' Picks the TVA4 template, or its "Re" variant on tab 1. If it exists, it prints to the
    ''' printer named under NFe-ImpressoraPadrao, then sets the NFCe printer as default. Otherwise
    ''' it falls back to PDF-ConfDivida.html and the NFCe printer. If neither file exists, nothing
    ''' prints.
    ''' </summary>
    Private Sub Imprime_ConfDivida()
        LblStatus.Text = "imrprimindo confissão de dívida ... 1"
        Application.DoEvents()
        'aqui chama impressao
        Dim varAqArquivo As String = App_Path() & "\Relatorios\ContasReceber\PDF-ConfDividaTVA4.html"
        If tab1.SelectedIndex = 1 Then
            varAqArquivo = App_Path() & "\Relatorios\ContasReceber\PDF-ReConfDividaTVA4.html"
        End If

        If System.IO.File.Exists(Path_Local(varAqArquivo)) Then
            Dim varPrinter As String = CStr(Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", ""))
            Af_PDF.GeraPDF(Me, varAqArquivo, False)
            ' ChangeExtension turns ...TVA4.html into ...TVA4.PDF, which must match the file
            ' GeraPDF writes.
            PDF_Print2(System.IO.Path.ChangeExtension(varAqArquivo, ".PDF"), varPrinter)
            varPrinter = CStr(Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", ""))
            If varPrinter <> "" Then
                DefineImpressoraPadrao(varPrinter)
            End If
        Else
            varAqArquivo = App_Path() & "\Relatorios\ContasReceber\PDF-ConfDivida.html"
            If System.IO.File.Exists(Path_Local(varAqArquivo)) Then
                Dim varPrinter As String = CStr(Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", ""))
                If varPrinter <> "" Then
                    DefineImpressoraPadrao(varPrinter)
                End If
                Application.DoEvents()
                Af_PDF.GeraPDF(Me, App_Path() & "\Relatorios\ContasReceber\PDF-ConfDivida.html", False)
                PDF_Print2(App_Path() & "\Relatorios\ContasReceber\PDF-ConfDivida.PDF", "")
            End If

        End If
    End Sub

    Private Sub cmdClientesFind_Click(sender As System.Object, e As System.EventArgs) Handles cmdClientesFind.Click
        f_Clientes_Find.Show()
        f_Clientes_Find.varTela = "contasR_add"
        f_Clientes_Find.Select()
    End Sub

    ''' <summary>
    ''' Sets every row's Baixar cell to the checkbox state; lblTotalPagar is hidden while the loop
    ''' runs and shown again after it.
    ''' </summary>
    Private Sub chkTodas_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTodas.CheckedChanged
        lblTotalPagar.Visible = False
        For x = 0 To grdAbertas.RowCount - 1
            grdAbertas.Rows(x).Cells("Baixar").Value = chkTodas.Checked
        Next
        lblTotalPagar.Visible = True
    End Sub

    ''' <summary>
    ''' Reloads the list for the current tab: open accounts on tab 1 and paid ones on tab 2. Other
    ''' tabs ignore client changes.
    ''' </summary>
    Private Sub lblCliente_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblCliente.TextChanged
        If tab1.SelectedIndex = 1 Then
            Processa_ContasAberto()
        End If
        If tab1.SelectedIndex = 2 Then 'contas pagas
            Processa_ContasPagas()
        End If
    End Sub

    ''' <summary>
    ''' Resume Next keeps errors here from being raised, such as CurrentRow being Nothing when the
    ''' grid is empty.
    ''' </summary>
    Private Sub grdAbertas_SelectionChanged(sender As Object, e As System.EventArgs) Handles grdAbertas.SelectionChanged
        On Error Resume Next

        cmdProdutos.Visible = False
        ' The CR-DuplicataMx value goes through CBool, so "1" shows the duplicate button for every
        ' row. Otherwise the row needs a DocumentoAB and a client.
        cmdImprimeDup.Visible = CBool(Config_VeltaTia("CR-DuplicataMx", "0", False, False, "*", ""))
        If grdAbertas.Rows(grdAbertas.CurrentRow.Index).Cells("id_referencia").FormattedValue.ToString <> "" Then
            cmdProdutos.Visible = True
        End If
        If grdAbertas.Rows(grdAbertas.CurrentRow.Index).Cells("DocumentoAB").FormattedValue.ToString <> "" And lblCliente.Text <> "" Then
            cmdImprimeDup.Visible = True
        End If

    End Sub

    '14/08/2016 - add produtos
    Private Sub cmdProdutos_Click(sender As System.Object, e As System.EventArgs) Handles cmdProdutos.Click
        ' Switches to tab 3 and loads the VendaI items of the current row's id_referencia in Item
        ' order, with the product description joined from produtos. AutoGenerateColumns is off, so
        ' only the columns set up in the designer are shown.
        tab1.SelectedIndex = 3
        Dim dt As New DataTable
        Dim da As MySqlDataAdapter
        Dim varSQL As String

        varSQL = " Where vendai.Id_referencia = @Id_referencia "
        varSQL = varSQL & " Order by Item"
        da = New MySqlDataAdapter("Select *, produtos.descricao from VendaI left join produtos on vendai.codigoproduto = produtos.codigoproduto " & varSQL, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Id_referencia", grdAbertas.Rows(grdAbertas.CurrentRow.Index).Cells("id_referencia").FormattedValue.ToString)
        grdProd.AutoGenerateColumns = False
        da.Fill(dt)
        grdProd.DataSource = dt
        grdProd.Refresh()


    End Sub

    Private Sub cmdVoltaProdutos_Click(sender As System.Object, e As System.EventArgs) Handles cmdVoltaProdutos.Click
        cmdAberto.PerformClick()
    End Sub


    ''' <summary>
    ''' Clears the description, normalizes the code with PNFormataSubGrupo, and rejects codes
    ''' starting with "003". A LIKE prefix query follows. More than one match means the code has
    ''' subdivisions, so the label stays blank. If a code has one child code starting with it, two
    ''' rows come back and the message is shown. Exactly one row fills the description.
    ''' </summary>
    Public Sub Procura_PConta()
        Dim da As MySqlDataAdapter
        Dim dt As New DataTable
        Dim varSQL As String

        lblPlanoContas.Text = ""

        If txtPContas.Text = "" Then
            Exit Sub
        End If

        'formata código
        txtPContas.Text = PNFormataSubGrupo(txtPContas.Text)

        If LeftPN(txtPContas.Text, 3) = "003" Then
            MsgBox("Este plano de contas não é compatível com contas a receber.", vbInformation, "Aviso")
            Exit Sub
        End If

        varSQL = "Select * from caixa_planocontas Where Codigo like @Codigo;"
        da = New MySqlDataAdapter(varSQL, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Codigo", txtPContas.Text & "%")
        da.Fill(dt)
        If dt.Rows.Count > 1 Then
            MsgBox("Esta conta possui subdivisões e não permite lançamento.", vbInformation, "Aviso")
        Else
            If dt.Rows.Count > 0 Then
                lblPlanoContas.Text = dt.Rows(0).Item("Descricao").ToString
            End If
        End If

    End Sub

    ''' <summary>
    ''' Uses an exact match, unlike Procura_PConta. Only numeric input is reformatted, and a missing
    ''' code leaves the label blank.
    ''' </summary>
    Public Sub Procura_CCusto()
        Dim da As MySqlDataAdapter
        Dim dt As New DataTable
        Dim varSQL As String

        lblCentroCusto.Text = ""

        If txtCCusto.Text = "" Then
            Exit Sub
        End If

        'formata
        If IsNumeric(txtCCusto.Text) Then
            txtCCusto.Text = PNFormataSubGrupo(txtCCusto.Text)
        End If

        varSQL = "Select * from centrocusto Where Codigo = @Codigo;"
        da = New MySqlDataAdapter(varSQL, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@Codigo", txtCCusto.Text)
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            lblCentroCusto.Text = dt.Rows(0).Item("Descricao").ToString
        End If

    End Sub

    Private Sub cmdPCFind_Click(sender As System.Object, e As System.EventArgs) Handles cmdPCFind.Click
        f_Caixa_PC_Find.varTela = "ContaReceber"
        ' The picker is preset with group "004" before it is shown.
        f_Caixa_PC_Find.lblGrupoContas.Text = "004"
        f_Caixa_PC_Find.Show()
        f_Caixa_PC_Find.Select()
    End Sub

    ''' <summary>
    ''' Enter and LostFocus both run the lookup, so pressing Enter and then leaving the field
    ''' queries twice.
    ''' </summary>
    Private Sub txtCCusto_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCCusto.KeyDown
        If e.KeyCode = Keys.Enter Then
            Procura_CCusto()
        End If
    End Sub

    Private Sub txtCCusto_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtCCusto.LostFocus
        Procura_CCusto()
    End Sub

    Private Sub txtPContas_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPContas.KeyDown
        If e.KeyCode = Keys.Enter Then
            Procura_PConta()
        End If
    End Sub

    Private Sub txtPContas_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPContas.LostFocus
        Procura_PConta()
    End Sub

    Private Sub cmdCCFind_Click(sender As System.Object, e As System.EventArgs) Handles cmdCCFind.Click
        f_Caixa_CC_Find.Show()
        f_Caixa_CC_Find.varTela = "ContaReceber"
        f_Caixa_CC_Find.Select()
    End Sub

    ''' <summary>
    ''' Each time the grid passes validation, the open installments are saved through
    ''' Grava_ContaAberta.
    ''' </summary>
    Private Sub grdAbertas_Validated(sender As Object, e As System.EventArgs) Handles grdAbertas.Validated
        Grava_ContaAberta()
    End Sub

    ''' <summary>
    ''' Opens the payment form only when lblTotalPagar is numeric and greater than zero.
    ''' </summary>
    Private Sub cmdFPgto_Click(sender As System.Object, e As System.EventArgs) Handles cmdFPgto.Click
        If IsNumeric(lblTotalPagar.Text) Then
            If CDbl(lblTotalPagar.Text) * CDbl(1) > 0 Then
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        f_Pagamentos.Show()
        f_Pagamentos.Select()
        f_Pagamentos.varTela = "contasrec_add"
        ' Any error in the assignments that follow is ignored. The total is set before
        ' f_Pagamentos.cmdCancelar is clicked, and focus then goes to the cash field.
        On Error Resume Next
        f_Pagamentos.lblValorTotal.Text = lblTotalPagar.Text
        f_Pagamentos.cmdCancelar.PerformClick()
        f_Pagamentos.txtDinheiro.Select()
    End Sub

    Private Sub Grava_Pgtos(varIDReferencia As String)
        Dim rnd As New Random()
        Dim varCodigo As String = Format(Date.Now(), "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & rnd.Next(0, 999)

        Dim varTP As String, varCD As String, varValor As String, varParcelas As String

        ' Only rows with a non-empty Descricao count as payments. Each one becomes an "E" entry in
        ' Caixa_Diario, referenced "CRc-" plus the id, in the register given by PDV-Caixa (default
        ' "001"). The name always comes from the first row of grdAbertas.
        For x = 0 To f_Pagamentos.grdPgtos.Rows.Count - 1
            If f_Pagamentos.grdPgtos.Rows(x).Cells("Descricao").FormattedValue.ToString <> "" Then
                varTP = f_Pagamentos.grdPgtos.Rows(x).Cells("Codigo").FormattedValue.ToString
                varCD = f_Pagamentos.grdPgtos.Rows(x).Cells("CD").FormattedValue.ToString
                varValor = f_Pagamentos.grdPgtos.Rows(x).Cells("Valor").FormattedValue.ToString
                varParcelas = f_Pagamentos.grdPgtos.Rows(x).Cells("Descricao").FormattedValue.ToString 'Config:=Parcelamento
                ' Cash ("Din") payments carry no CD value.
                If varTP = "Din" Then
                    varCD = ""
                End If
                Caixa_Diario("CRc-" & varIDReferencia, CStr(Config_VeltaTia("PDV-Caixa", "001", True, False, "*", "")), "E", varTP, varCD, CStr(grdAbertas.Rows(0).Cells("Fornecedor").FormattedValue), varValor, "", varParcelas, "", Date.MinValue, "")

                ' An "a Prazo" payment is still posted to the register and also creates a
                ' receivable referenced "CR-" plus the id.
                If f_Pagamentos.grdPgtos.Rows(x).Cells("Descricao").FormattedValue.ToString = "a Prazo" Then
                    'atento : se conta a prazo, tira do caixa, mas gera conta a receber
                    BD_CReceber.Grava_ContaReceber("CR-" & varIDReferencia, txtCliente.Text, txtCPF.Text)
                End If
            End If
        Next
    End Sub

    Private Sub cmdCaixaFind_Click(sender As System.Object, e As System.EventArgs) Handles cmdCaixaFind.Click
        f_Caixas_Find.Show()
        f_Caixas_Find.varTela = "ContasReceber"
        f_Caixas_Find.Select()
    End Sub

    ''' <summary>
    ''' Pads the code to three digits, so "1" becomes "001"; a non-numeric code makes CDbl throw.
    ''' The register is looked up by store and code. A "PDV - Atendimento" register shows cmdFPgto
    ''' according to CR-MFP, while any other type hides it and closes f_Pagamentos. An unknown code
    ''' leaves the label blank and the button unchanged.
    ''' </summary>
    Public Sub Procura_Caixa()
        Dim da As MySqlDataAdapter
        Dim dt As New DataTable
        Dim varSQL As String
        lblCaixaDescricao.Text = ""
        If lblCaixaCod.Text = "" Then
            Exit Sub
        End If
        lblCaixaCod.Text = Format(CDbl(lblCaixaCod.Text) * CDbl(1), "000")
        varSQL = "Select * from Caixas Where CodigoLoja = @CodigoLoja and CodigoCaixa = @CodigoCaixa;"
        da = New MySqlDataAdapter(varSQL, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        da.SelectCommand.Parameters.AddWithValue("@CodigoCaixa", lblCaixaCod.Text)
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            lblCaixaDescricao.Text = dt.Rows(0).Item("Descricao").ToString & "  (" & dt.Rows(0).Item("TipoCaixa").ToString & ")"
            If dt.Rows(0).Item("TipoCaixa").ToString = "PDV - Atendimento" Then
                cmdFPgto.Visible = CBool(Config_VeltaTia("CR-MFP", "0", False, False, "*", ""))
            Else
                'atento: apenas para contas a receber
                cmdFPgto.Visible = False
                f_Pagamentos.Close()
            End If
        End If
    End Sub

    Private Sub picIcone_Click(sender As Object, e As EventArgs) Handles picIcone.Click
        ' Export runs only when varVeltaTiaLocal is True.
        If varVeltaTiaLocal = True Then
            ' Exports the form to HTML, then runs GeraPDF on Modelo.html. The third argument is
            ' the Gestor/BaixarDocs entry of Veltatia.ini, default "0".
            Af_html.ExpForm_to_HTML(Me)

            GeraPDF(Me, App_Path() & "\Relatorios\Modelo.html", CBool(cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Gestor", "BaixarDocs", "0")))

        End If
    End Sub

    ''' <summary>
    ''' Prints one duplicate for the current row's document. Every grdAbertas row with the same
    ''' DocumentoAB is copied into grdVencimentos and summed. For example, rows of 200 and 300 give
    ''' two lines and a total of 500. Setting lblValorTotal fires lblValorTotal_TextChanged, which
    ''' fills the amount in words before the template renders.
    ''' </summary>
    Public Sub Imprime_DuplicataAb()

        Dim varPrinter As String = CStr(Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", ""))
        If varPrinter <> "" Then
            DefineImpressoraPadrao(varPrinter)
        End If
        Application.DoEvents()

        'imprimir duplicata
        grdVencimentos.Rows.Clear()
        Dim varConta As String = grdAbertas.Rows(grdAbertas.CurrentRow.Index).Cells("DocumentoAB").FormattedValue.ToString
        txtDocumento.Text = varConta
        'ajusta grid
        Dim varValorTotal As Double

        For x = 0 To grdAbertas.Rows.Count - 1
            If varConta = grdAbertas.Rows(x).Cells("DocumentoAB").FormattedValue.ToString Then
                ' The first four columns stay blank; the due date and installment value go in the
                ' fifth and sixth.
                grdVencimentos.Rows.Add({"", "", "", "", grdAbertas.Rows(x).Cells("VencimentoAb").FormattedValue.ToString, grdAbertas.Rows(x).Cells("ValorParcela").FormattedValue.ToString})
                varValorTotal = varValorTotal + (CDbl(grdAbertas.Rows(x).Cells("ValorParcela").FormattedValue.ToString) * CDbl(1))
            End If
        Next
        lblValorTotal.Text = FormatCurrency(varValorTotal)
        Dim varArquivoHTML As String = App_Path() & "\Relatorios\ContasReceber\Rel-Duplicata.html"
        'gera html
        Form_to_HTML(Me, App_Path() & "\Relatorios\ContasReceber\Duplicata.html", varArquivoHTML, "", "")

        ' ReadAllText honours a byte-order mark if one is present, so the delete-and-rewrite
        ' stores the text in the system's default code page.
        Dim txt As String = System.IO.File.ReadAllText(varArquivoHTML, System.Text.Encoding.Default)
        Try
            If System.IO.File.Exists(Path_Local(varArquivoHTML)) = True Then
                Kill(Path_Local(varArquivoHTML))
            End If
            System.IO.File.WriteAllText(varArquivoHTML, txt, System.Text.Encoding.Default)
        Catch Ex As Exception
            MsgBox("Erro : " & Ex.Message)
        End Try

        ' The file sent to WebPrint and f_WebKit is the -P001 page, not the file just rewritten.
        varArquivoHTML = App_Path() & "\Relatorios\ContasReceber\Rel-Duplicata-P001.html"

        WebPrint(Me, varArquivoHTML)
        f_WebKit.Show()
        Application.DoEvents()
        ' f_WebKit is shown, pending events are processed and a one-second pause runs before the
        ' file is assigned and printed.
        TempoMilisec(1000, True)
        f_WebKit.varArquivo = varArquivoHTML
        f_WebKit.Imprimir(True)

        ' grdVencimentos is cleared again so the duplicate rows don't remain in the form.
        grdVencimentos.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Prints one confession document per ticked row, each followed by a 4-second pause. Moving
    ''' CurrentCell to the row also raises SelectionChanged. If the template is missing, the rows
    ''' are still walked but nothing prints.
    ''' </summary>
    Public Sub Imprime_DuplicataMulti()
        Dim varPrinter As String = CStr(Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", ""))
        If varPrinter <> "" Then
            DefineImpressoraPadrao(varPrinter)
        End If
        Application.DoEvents()

        For x = 0 To grdAbertas.Rows.Count - 1
            If CBool(grdAbertas.Rows(x).Cells("Baixar").FormattedValue.ToString) = True Then
                grdAbertas.CurrentCell = grdAbertas.Rows(x).Cells("VencimentoAb")

                ' CDbl throws if a ticked row's ValorParcela isn't numeric, which stops the rest
                ' of the loop.
                LblValorExtenso.Text = Numero_Extenso_Moeda(CDbl(grdAbertas.Rows(x).Cells("ValorParcela").FormattedValue))

                LblStatus.Text = "imrprimindo duplicata ... " & x
                Application.DoEvents()
                'aqui chama impressao
                Dim varAqArquivo As String = App_Path() & "\Relatorios\ContasReceber\PDF-ConfDivida.html"

                If System.IO.File.Exists(Path_Local(varAqArquivo)) Then

                    Af_PDF.GeraPDF(Me, App_Path() & "\Relatorios\ContasReceber\PDF-ConfDivida.html", False)
                    PDF_Print2(App_Path() & "\Relatorios\ContasReceber\PDF-ConfDivida.PDF", "")

                    TempoMilisec(4000, True)
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Keeps the amount in words in step with lblValorTotal. A CDbl failure on empty or non-numeric
    ''' text is swallowed, so the previous words remain.
    ''' </summary>
    Private Sub lblValorTotal_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblValorTotal.TextChanged
        Try
            LblValorExtenso.Text = Numero_Extenso_Moeda(CDbl(lblValorTotal.Text))
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdImprimeDup_Click(sender As System.Object, e As System.EventArgs) Handles cmdImprimeDup.Click
        ' Only the exact string "1" selects the multi-row print; any other value, including the
        ' default "0", prints the single-document duplicate.
        If Config_VeltaTia("CR-DuplicataMx", "0", False, False, "*", "") = "1" Then
            Imprime_DuplicataMulti()
        Else
            Imprime_DuplicataAb()
        End If

    End Sub
End Class
