' Event handlers and helpers for a sales screen, which query MySQL through the shared ADOCom
' connection using parameterized adapters. Lookups fill shared state. Confere_Operacao loads the
' current operation into varTyOperacao and picks in-state or interstate CFOP columns by comparing
' varTyCliente.End_UF with the company UF, so the client must be loaded before it runs.
' Procura_ClientePCPF resets varTyCliente before searching by document. Other handlers read or
' store settings through Config_VeltaTia, print NFC-e documents through HTML or PDF routes, and
' pass quote, pre-sale or receivables work to other forms.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO
Partial Public Class f_VendasPI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the tax-value columns of the product grid for manual editing, returns to the first tab
    ''' and tells the user which fields are meant to be typed by hand.
    ''' </summary>
    Private Sub cmdTXT_Click(sender As Object, e As EventArgs)

        grdProd.Columns("BaseICMSValor").Visible = True
        grdProd.Columns("ICMS").Visible = True
        grdProd.Columns("BaseST").Visible = True
        grdProd.Columns("ValorICMSST").Visible = True
        grdProd.Columns("ValorIPI").Visible = True
        tab1.SelectedIndex = 0
        MsgBox("Edição manual dos campos : " & vbNewLine & _
               " - % do ICMS Normal diferenciado " & vbNewLine & _
               " - valor de ICMS Substituição " & vbNewLine & _
               " - valor de IPI.", MsgBoxStyle.Information, "Aviso")
    End Sub

    ''' <summary>
    ''' Returns True only when the operation code in lblCodigoOperacao is found and yields non-empty
    ''' CFOP_N, CFOP_ST, Descricao and TipoES; otherwise it warns and returns False. Load the client
    ''' first, because the CFOP columns chosen depend on varTyCliente.End_UF and PaisOrigem.
    ''' </summary>
    Private Function Confere_Operacao() As Boolean
        Confere_Operacao = False
        ' These four fields are cleared so that a missing row, or a value left by an earlier
        ' operation, makes the final check fail instead of passing.
        varTyOperacao.CFOP_N = ""
        varTyOperacao.CFOP_ST = ""
        varTyOperacao.Descricao = ""
        varTyOperacao.TipoES = ""

        Dim tSQL As String = "Select * from operacoes Where Codigo = @Codigo;"
        Dim cmd1 As New MySqlDataAdapter(tSQL, ADOCom)
        cmd1.SelectCommand.Parameters.AddWithValue("@Codigo", lblCodigoOperacao.Text)
        Dim tbl1 As New DataTable
        cmd1.Fill(tbl1)

        If tbl1.Rows.Count > 0 Then
            varTyOperacao.Descricao = tbl1.Rows(0).Item("NaturezaOperacao").ToString
            varTyOperacao.TipoES = tbl1.Rows(0).Item("TipoES").ToString
            varTyOperacao.TipoNF = tbl1.Rows(0).Item("TipoNF").ToString
            varTyOperacao.GeraCaixa = tbl1.Rows(0).Item("GeraCaixa").ToString
            varTyOperacao.MovEstoque = tbl1.Rows(0).Item("MovEstoque").ToString
            varTyOperacao.TributaNF = tbl1.Rows(0).Item("TributarNFe").ToString
            ' A same-state client, or one with no UF, gets the in-state CFOP columns; any other UF
            ' gets the interstate "I" columns. Example: company UF "SP" with client UF "SP" or ""
            ' takes CodigoCFOP, while client UF "RJ" takes CodigoICFOP.
            If varTyCliente.End_UF = varVG_Empresa.UF Or varTyCliente.End_UF = "" Then
                varTyOperacao.CFOP_N = tbl1.Rows(0).Item("CodigoCFOP").ToString
                varTyOperacao.CFOP_ST = tbl1.Rows(0).Item("CodigoCFOPST").ToString
                varTyOperacao.CFOP_PA_N = tbl1.Rows(0).Item("CodigoCFOPPP").ToString
                varTyOperacao.CFOP_PA_ST = tbl1.Rows(0).Item("CodigoCFOPSTPP").ToString

            Else
                varTyOperacao.CFOP_N = tbl1.Rows(0).Item("CodigoICFOP").ToString
                varTyOperacao.CFOP_ST = tbl1.Rows(0).Item("CodigoICFOPST").ToString
                varTyOperacao.CFOP_PA_N = tbl1.Rows(0).Item("CodigoICFOPPP").ToString
                varTyOperacao.CFOP_PA_ST = tbl1.Rows(0).Item("CodigoICFOPSTPP").ToString
                ' Only reached on the interstate branch, so the override applies only when End_UF
                ' differs from the company UF. All four CFOPs become 7102 and NF-e taxation is set
                ' to "0".
                If varTyCliente.PaisOrigem = "Uruguai" Then
                    varTyOperacao.CFOP_N = "7102"
                    varTyOperacao.CFOP_ST = "7102"
                    varTyOperacao.CFOP_PA_N = "7102"
                    varTyOperacao.CFOP_PA_ST = "7102"
                    varTyOperacao.TributaNF = "0"
                End If
            End If
            ' Operations 035 and 036 take their taxation flag from the NFe-TributaManifesto
            ' setting, default "0". chkTributar_CheckedChanged writes that setting. It overrides
            ' both the table value and the Uruguai override above.
            If lblCodigoOperacao.Text = "035" Or lblCodigoOperacao.Text = "036" Then varTyOperacao.TributaNF = Config_VeltaTia("NFe-TributaManifesto", "0", False, False, "*", "")
            varTyOperacao.NFReferenciada = tbl1.Rows(0).Item("ExigeNFReferenciada").ToString
        End If
        ' Fails when no row matched, since the fields were cleared above, or when the row has any
        ' of these columns empty.
        If varTyOperacao.CFOP_N = "" Or varTyOperacao.CFOP_ST = "" Or
           varTyOperacao.Descricao = "" Or varTyOperacao.TipoES = "" Then
            MsgBox("Problemas com o cadastro da operação.", MsgBoxStyle.Information, "Aviso")
            Exit Function
        End If

        ' For codes 049 and 050, and whenever txtOperacao has been made visible, the description
        ' the user typed replaces the label text.
        If lblCodigoOperacao.Text = "049" Or lblCodigoOperacao.Text = "050" Then
            lblOperacao.Text = Trim(txtOperacao.Text)
        End If
        If txtOperacao.Visible = True Then
            lblOperacao.Text = Trim(txtOperacao.Text)
        End If

        Confere_Operacao = True
    End Function

    ''' <summary>
    ''' The free-text description box is unlocked only while the operation is "Devolução a
    ''' Fornecedor"; Confere_Operacao later copies the typed text back to the label.
    ''' </summary>
    Private Sub lblOperacao_DoubleClick(sender As Object, e As EventArgs) Handles lblOperacao.DoubleClick
        If lblOperacao.Text = "Devolução a Fornecedor" Then
            txtOperacao.Visible = True

        End If
    End Sub

    Private Sub cboImpNFCe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboImpNFCe.SelectedIndexChanged
        ' The printer is saved as the NFCe default only while the first document type and the
        ' third tab are selected; changes made in any other state are not stored.
        If cboTipoNF.SelectedIndex = 0 And tab1.SelectedIndex = 2 Then Config_VeltaTia("NFCe-ImpressoraPadrao", cboImpNFCe.Text, True, True, "*", "")

    End Sub

    Private Sub chkTributar_CheckedChanged(sender As Object, e As EventArgs) Handles chkTributar.CheckedChanged
        ' CheckState becomes its integer value (0 unchecked, 1 checked, 2 indeterminate) and is
        ' saved as text under NFe-TributaManifesto, which Confere_Operacao reads for operations
        ' 035 and 036.
        Config_VeltaTia("NFe-TributaManifesto", CStr(CInt(chkTributar.CheckState)), False, True, "*", "")
    End Sub

    Private Sub cmdChaveAcesso_Click(sender As Object, e As EventArgs)
        ' Success is judged only by whether the NFe-ChaveAcesso setting for the store code is
        ' non-empty after Empresa_Chave_Acesso has run.
        Empresa_Chave_Acesso()
        Dim tChave As String = Config_VeltaTia("NFe-ChaveAcesso", "", False, False, varVG_Empresa.CodigoLoja, "")
        If Not tChave = "" Then
            MsgBox("Chave de acesso atualizada com sucesso.", MsgBoxStyle.Information, "Aviso")
        Else
            MsgBox("Não foi possível encontrar sua chave de acesso.", MsgBoxStyle.Critical, "Aviso")

        End If

        Dim tst As String = Config_VeltaTia("NFe-CST-NaoTributavel", "090", False, False, "*", "")
    End Sub

    Private Sub cboVendedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendedor.SelectedIndexChanged
        ' Combo items hold the seller name before a "◘" separator, and the label gets the trimmed
        ' text before it, e.g. "ANA ◘ 12" gives "ANA". Without a separator, InStr returns 0 and
        ' Mid gets a length of -1 and throws. The empty Catch then leaves the label unchanged.
        Procura_Vendedor(cboVendedor.Text)
        Try
            lblVendedor.Text = Trim(Mid(cboVendedor.Text, 1, InStr(cboVendedor.Text, "◘") - 1))
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Prints the current document as a contingency NFC-e and sets the SEFAZ globals with situation
    ''' "CT". Grava_Atualizacao_SEFAZ is called only after those globals are set, and Cancelar then
    ''' clears the sale.
    ''' </summary>
    Private Sub Imprime_NFCe_Cont()
        Dim tSerie As String = "1"
        If IsNumeric(varGSerieNFCe) Then
            If varGSerieNFCe * 1 > 1 Then tSerie = varGSerieNFCe * 1
        End If

        Call Imprime_XML_NFCeContigencia(LblNumeroDoc.Text)
        lblChave.Text = "Contigencia"
        varSEFAZ_TipoDoc = "NFCe"
        ' An empty return text becomes "-", so the recorded return is not blank.
        If varSEFAZ_Retorno = "" Then varSEFAZ_Retorno = "-"
        varSEFAZ_Situacao = "CT"
        Call Grava_Atualizacao_SEFAZ()
        Call Cancelar()
    End Sub


    Private Sub LblCaixa_Click(sender As Object, e As EventArgs) Handles LblCaixa.Click
        ' The "Outros" cash type opens the summary form. Any other type loads the register form
        ' with this caixa code, then searches and processes it before bringing it forward.
        If varTipoCaixaPDV = "Outros" Then
            My.Forms.f_CaixaDemonstrativo_Add.Show()
            My.Forms.f_CaixaDemonstrativo_Add.Select()

        Else
            My.Forms.f_Caixa_FD_Cad.Show()
            My.Forms.f_Caixa_FD_Cad.lblCaixaCod.Text = LblCaixa.Text
            My.Forms.f_Caixa_FD_Cad.Procura_Caixa()
            My.Forms.f_Caixa_FD_Cad.Processa_Caixa()
            My.Forms.f_Caixa_FD_Cad.Select()
        End If
    End Sub

    Private Sub LblCaixa_MouseHover(sender As Object, e As EventArgs) Handles LblCaixa.MouseHover
        LblCaixa.ForeColor = Color.Yellow
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub LblCaixa_MouseLeave(sender As Object, e As EventArgs) Handles LblCaixa.MouseLeave
        ' Undoes the yellow hover highlight with the colour that matches the cash type.
        If varTipoCaixaPDV = "PDV" Then
            LblCaixa.ForeColor = LblTitulo.ForeColor
        Else
            LblCaixa.ForeColor = Color.Bisque
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Looks up a client by CPF/CNPJ. The typed value is kept in a local first, because the text
    ''' boxes and every client field are cleared before the search. An empty or unmatched document
    ''' therefore leaves the sale with a blank client and no data from the previous one.
    ''' </summary>
    Private Sub Procura_ClientePCPF()
        Dim tCPFCNPJ As String = txtCPF.Text
        varTyCliente = Nothing
        lblCliente.Text = ""
        txtCPF.Text = ""
        txtCliente.Text = ""
        varTyCliente.Nome = ""
        varTyCliente.CPF = ""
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
        If Trim(tCPFCNPJ) = "" Then Exit Sub

        ' The query matches the document as formatted by FormataCPFCNPJ with every "." turned into
        ' ","; the same text is shown back in txtCPF.
        txtCPF.Text = FormataCPFCNPJ(tCPFCNPJ, True).Replace(".", ",")
        Dim cSQL As String = "Select codigo from clientes where CPF = @CPF "
        Dim Cmd1 As New MySqlDataAdapter(cSQL, ADOCom)
        Cmd1.SelectCommand.Parameters.AddWithValue("@CPF", txtCPF.Text)
        Dim tbl1 As New DataTable
        Cmd1.Fill(tbl1)
        If tbl1.Rows.Count > 0 Then
            ' Only the first matching row is used. Its code goes into txtCliente and
            ' Procura_Cliente(1) loads the record, with 1 being the first address in the one-based
            ' numbering used by cboEndereco_SelectedIndexChanged.
            txtCliente.Text = tbl1.Rows(0).Item("codigo").ToString
            Call Procura_Cliente(1)
        End If

    End Sub

    Private Sub txtCPF_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCPF.KeyPress
        ' Enter runs the lookup, and leaving the box runs it again through LostFocus, this time on
        ' the already formatted text.
        If e.KeyChar = Chr(13) Then Procura_ClientePCPF()

    End Sub

    Private Sub txtCPF_LostFocus(sender As Object, e As EventArgs) Handles txtCPF.LostFocus
        Procura_ClientePCPF()
    End Sub

    Private Sub cboEndereco_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEndereco.SelectedIndexChanged
        ' The list index is zero-based and Procura_Cliente takes one-based address numbers, so
        ' index 0 loads address 1. Nothing is reloaded while varProcurandoCliente is True.
        If cboEndereco.SelectedIndex >= 0 And Not varProcurandoCliente = True Then
            Procura_Cliente(cboEndereco.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cmdAberto_Click(sender As Object, e As EventArgs) Handles cmdAberto.Click

        ' The receivables screen needs a loaded client; the label is blank when no client was
        ' found.
        If lblCliente.Text = "" Then
            MsgBox("Selecione um cliente.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        ' The client code is passed and loaded, and both date pickers are unchecked before
        ' Processa_ContasAberto runs on the shown form.
        My.Forms.f_ContasR_Add.txtCliente.Text = txtCliente.Text
        Call My.Forms.f_ContasR_Add.Procura_Cliente()
        My.Forms.f_ContasR_Add.cmdDate.Checked = False
        My.Forms.f_ContasR_Add.cmdDataFim.Checked = False
        My.Forms.f_ContasR_Add.Show()
        My.Forms.f_ContasR_Add.Select()
        Call My.Forms.f_ContasR_Add.Processa_ContasAberto()
        My.Forms.f_ContasR_Add.Show()
        My.Forms.f_ContasR_Add.Select()

    End Sub

    ''' <summary>
    ''' Renders the NFC-e XML into Rel-NFCe.html, loads it in a 2x2 WebKit browser with zero
    ''' margins, prints it and disposes the browser. The pauses give the page time to load before
    ''' Print and give the print job time to start before the control is destroyed.
    ''' </summary>
    Private Sub ImprimeHTMLBema()
        Imprime_NFCe_HTML("C:\ccprocNFCe.xml", False)

        Dim tWeb As New WebKit.WebKitBrowser
        tWeb.PageSettings.Margins.Top = 0
        tWeb.PageSettings.Margins.Left = 0
        tWeb.PageSettings.Margins.Right = 0
        tWeb.PageSettings.Margins.Bottom = 0

        tWeb.Name = "tes"
        tWeb.Height = 2
        tWeb.Width = 2
        tWeb.Visible = True
        Me.Controls.Add(tWeb)


        Dim CaminhoCompleto As String = App_Path() & "\Relatorios\Fiscal\" & "Rel-NFCe" & ".html"
        tWeb.Navigate("file:///" & CaminhoCompleto.Replace("\", "/").Replace(" ", "%20"))
        tWeb.Refresh()
        System.Windows.Forms.Application.DoEvents()

        TempoMilisec(150, True)
        tWeb.Print()
        TempoMilisec(500, True)

        tWeb.Dispose()

    End Sub

    ''' <summary>
    ''' Prints through the f_WebKit form in a fixed order: show it, let events run, wait one second,
    ''' set the file, print, and close.
    ''' </summary>
    Private Sub Imprime_NFCe_HtmlWkObject()
        Dim CaminhoCompleto As String = App_Path() & "\Relatorios\Fiscal\Rel-NFCe.html"
        My.Forms.f_WebKit.Show()
        System.Windows.Forms.Application.DoEvents()

        TempoMilisec(1000, True)
        My.Forms.f_WebKit.varArquivo = CaminhoCompleto
        My.Forms.f_WebKit.Imprimir(False)
        My.Forms.f_WebKit.Close()
    End Sub

    Private Sub picIcone_Click(sender As Object, e As EventArgs)
        varVeltaTiaLocal = False
        If varVeltaTiaLocal = True Then
            If IsNumeric(My.Forms.f_Pagamentos.lblDisponivel.Text) Then
                lblCredDisponivel.Text = FormatMoeda(My.Forms.f_Pagamentos.lblDisponivel.Text * 1 - lblTotalFinal.Text, "")
                lblCredUtilizado.Text = FormatMoeda(My.Forms.f_Pagamentos.lblCredUtilizado.Text * 1 + lblTotalFinal.Text, "")
            Else
                lblCredDisponivel.Text = ""
                lblCredUtilizado.Text = ""


            End If

            Af_html.ExpForm_to_HTML(Me)

            Dim pTemplateHTML As String = App_Path() & "\Relatorios\PDF2-Modelo.html"

            Dim TelaPDF As New Veltatia_PDF_Form
            TelaPDF.GeraPDF(Me, pTemplateHTML)
            Abre_Documento(pTemplateHTML.Replace(".html", ".pdf"))

        End If

        ' Reads the XML at a fixed path, builds the NFC-e PDF and prints it.
        Dim tNFe As New NFe_VeltaTia
        tNFe.Conector.Path_DocumentoXML = "C:\Intel\NFe2.xml"
        tNFe.LeiaXML("")
        tNFe.MargemEsquerda = CInt(Config_VeltaTia("NFCe-MargemEsquerda", "0", True, False, "*", ""))

        Dim _TipoCabechalhoNFCe As NFe_VeltaTia.TipoCabechalhoNFCe

        If File.Exists(Path_Local(App_Path() & "\Relatorios\imagens\Rel-NFCe.jpg")) Then
            tNFe.PathLogoCliente = App_Path() & "\Relatorios\imagens\Rel-NFCe.jpg"
            _TipoCabechalhoNFCe = NFe_VeltaTia.TipoCabechalhoNFCe.LogoEsquerdo
        End If

        If File.Exists(Path_Local(App_Path() & "\Relatorios\imagens\Rel-NFCeC.jpg")) Then
            tNFe.PathLogoCliente = App_Path() & "\Relatorios\imagens\Rel-NFCeC.jpg"
            _TipoCabechalhoNFCe = NFe_VeltaTia.TipoCabechalhoNFCe.LogoCenter

        End If
        tNFe.PathLogoCliente = App_Path() & "\Relatorios\imagens\Logo-NFe.jpg"
        tNFe.MargemEsquerda = 20
        tNFe.GeraNFCePDF(NFe_VeltaTia.TipoCabechalhoNFCe.LogoEsquerdo, False)
        ' The printer name comes from the NFCe-ImpressoraPadrao setting that
        ' cboImpNFCe_SelectedIndexChanged stores.
        Dim tPrinter As String = Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", "")
        PDF_Print2(tNFe.Conector.Path_DocumentoPDF, tPrinter)

    End Sub

    Private Sub cmdCCFind_Click(sender As Object, e As EventArgs) Handles cmdCCFind.Click
        My.Forms.f_Caixa_CC_Find.Show()
        ' The search form is told that the sales screen opened it.
        My.Forms.f_Caixa_CC_Find.varTela = "Vendas"
        My.Forms.f_Caixa_CC_Find.Select()
    End Sub

    Private Sub txtCCusto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCCusto.KeyDown
        If e.KeyCode = Keys.Enter Then Call Procura_CCusto()
    End Sub

    Private Sub txtCCusto_LostFocus(sender As Object, e As EventArgs) Handles txtCCusto.LostFocus
        Call Procura_CCusto()
    End Sub

    ''' <summary>
    ''' Clears the description first, so an empty box or an unknown code leaves it blank. Numeric
    ''' input is reformatted by PNFormataSubGrupo before the lookup, so a bare number is matched in
    ''' that format; non-numeric text is searched as typed.
    ''' </summary>
    Public Sub Procura_CCusto()

        lblCentroCusto.Text = ""
        If txtCCusto.Text = "" Then Exit Sub

        If IsNumeric(txtCCusto.Text) Then
            txtCCusto.Text = PNFormataSubGrupo(txtCCusto.Text)
        End If

        Dim tSQL As String = "Select * from centrocusto Where Codigo = @Codigo;"
        Dim Cmd1 As New MySqlDataAdapter(tSQL, ADOCom)
        Cmd1.SelectCommand.Parameters.AddWithValue("@Codigo", txtCCusto.Text)
        Dim tbl1 As New DataTable
        Cmd1.Fill(tbl1)
        If tbl1.Rows.Count > 0 Then
            lblCentroCusto.Text = tbl1.Rows(0).Item("Descricao").ToString
        End If

    End Sub
    ''' <summary>
    ''' Lists the current client's dependents, the rows with TipoDR 'D' whose CodigoMestre is
    ''' txtCliente, under a blank first item. The frame becomes visible only when at least one row
    ''' exists.
    ''' </summary>
    Private Sub Procura_Relacionamento()

        Dim tFilhos As New DataTable
        Dim tSQL As String = " "
        Dim tCondicoes As String = " "
        Dim tColunas As String = " "
        Dim tJoins As String = " "
        Dim tUltimasCondicoes As String = " "
        fraDep.Visible = False

        tColunas = "  "

        tCondicoes = tCondicoes & " TipoDR = 'D' and CodigoMestre = @CodigoMestre "
        tSQL = "Select * " & tColunas & " from clientes_rel "
        tSQL = tSQL & tJoins & " Where " & tCondicoes & tUltimasCondicoes
        Dim cmd1 As New MySqlDataAdapter(tSQL, ADOCom)
        cmd1.SelectCommand.Parameters.AddWithValue("@CodigoMestre", txtCliente.Text)
        cmd1.Fill(tFilhos)
        cboDependente.Items.Clear()
        cboDependente.Items.Add("")
        For x As Integer = 0 To tFilhos.Rows.Count - 1
            fraDep.Visible = True
            ' Each entry is the name, 50 spaces, "·" and the child code, so the code can be taken
            ' from the text after the "·".
            cboDependente.Items.Add(tFilhos.Rows(x).Item("Nome").ToString & Space(50) & "·" & tFilhos.Rows(x).Item("CodigoFilho").ToString)
        Next

    End Sub

    Private Sub txtPlaca_TextChanged(sender As Object, e As EventArgs)
        ' Any change to the plate, departure date or departure time marks the transport data as
        ' edited.
        varTranspEditado = True
    End Sub

    Private Sub cmdDataSaida_ValueChanged(sender As Object, e As EventArgs)
        varTranspEditado = True
    End Sub

    Private Sub cboHoraSaida_SelectedIndexChanged(sender As Object, e As EventArgs)
        varTranspEditado = True
    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click
        Dim tValor As String = Trim(Mid(txtObservacao.Text, 1, 500))
        Dim possvel = tValor.Replace(Chr(13), "<br>")
    End Sub


    ''' <summary>
    ''' Toggles the search tab at index 3. From that tab it returns to the first tab; otherwise it
    ''' refuses to switch while a numeric total above zero is pending.
    ''' </summary>
    Private Sub cmdFindVendas_Click(sender As Object, e As EventArgs) Handles cmdFindVendas.Click
        If tab1.SelectedIndex = 3 Then
            tab1.SelectedIndex = 0
        Else
            If IsNumeric(lblTotalFinal.Text) Then
                If lblTotalFinal.Text * 1 > 0 Then
                    MsgBox("Você precisa primeiramente cancelar a operação atual.", MsgBoxStyle.Information, "Aviso")
                    Exit Sub
                End If
            End If
            tab1.SelectedIndex = 3
            txtNumeroOrc.Select()

        End If
    End Sub

    ''' <summary>
    ''' Records "O" as the last lookup type, then calls the quote form's Procura_Orcamento and
    ''' Vender for the typed number in that order. The form is disposed afterwards and the screen
    ''' returns to the first tab.
    ''' </summary>
    Private Sub cmdFindOrc_Click(sender As Object, e As EventArgs) Handles cmdFindOrc.Click
        Config_VeltaTia("VendaUltPesquisaOP", "O", True, True, "*", "")
        My.Forms.f_Orcamento_Add.lblID.Text = txtNumeroOrc.Text
        Call My.Forms.f_Orcamento_Add.Procura_Orcamento()
        My.Forms.f_Orcamento_Add.Vender()
        My.Forms.f_Orcamento_Add.Dispose()
        tab1.SelectedIndex = 0
    End Sub

    Private Sub txtNumeroOrc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumeroOrc.KeyDown
        ' Escape leaves the search tab, and Enter runs the quote search.
        If e.KeyCode = Keys.Escape Then tab1.SelectedIndex = 0

        If e.KeyCode = Keys.Enter Then
            cmdFindOrc.PerformClick()
        End If
    End Sub
    Private Sub cmdPVenda_Click(sender As Object, e As EventArgs) Handles cmdPVenda.Click
        ' Same sequence as the quote search, but "P" is recorded and the pre-sale form is used.
        Config_VeltaTia("VendaUltPesquisaOP", "P", True, True, "*", "")
        My.Forms.f_PVenda.lblID.Text = txtNumeroPV.Text
        Call My.Forms.f_PVenda.Procura_Orcamento()
        My.Forms.f_PVenda.Vender()
        My.Forms.f_PVenda.Dispose()
        tab1.SelectedIndex = 0
    End Sub

    Private Sub txtNumeroPV_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumeroPV.KeyDown
        If e.KeyCode = Keys.Escape Then tab1.SelectedIndex = 0

        If e.KeyCode = Keys.Enter Then
            cmdPVenda.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Lets the user drag the form by this label. With no button pressed it records the grab point;
    ''' with a button held it shifts the form by the offset from that point. Example: grab at X=10
    ''' and move to X=25, and the form moves 15 px right. The label moves with the form, so later
    ''' events measure from the same grab point.
    ''' </summary>
    Private Sub LblVersaoCO_MouseMove(sender As Object, e As MouseEventArgs) Handles LblVersaoCO.MouseMove
        If e.Button = Windows.Forms.MouseButtons.None Then
            varMouseX = e.X
            varMouseY = e.Y
            Exit Sub
        End If
        Me.Left = Me.Left + (e.X - varMouseX)
        Me.Top = Me.Top + (e.Y - varMouseY)

    End Sub

    ''' <summary>
    ''' Next NFC-e number is the series maximum plus one, padded to six digits, so a maximum of 123
    ''' gives "000124". When the series has no documents, MAX returns NULL and nothing is stored.
    ''' </summary>
    Private Sub cmdNFCePN_Click(sender As Object, e As EventArgs) Handles cmdNFCePN.Click
        Dim tSQL As String = "Select max(NumeroNFCe) as NDoc from FiscalC Where SerieNFCe = @Serie;"
        Dim Cmd1 As New MySqlDataAdapter(tSQL, ADOCom)
        Cmd1.SelectCommand.Parameters.AddWithValue("@Serie", varGSerieNFCe)
        Dim tbl1 As New DataTable
        Cmd1.Fill(tbl1)
        If tbl1.Rows.Count > 0 AndAlso Not IsDBNull(tbl1.Rows(0).Item("NDoc")) Then
            LblProximaNFCe.Text = Format(((tbl1.Rows(0).Item("NDoc").ToString) * 1) + 1, "000000")
            ' Series "1" is stored under the plain store code, and any other series under store
            ' code + "." + series.
            If varGSerieNFCe = "1" Then
                Config_VeltaTia("NFCe-ProximoNumero", LblProximaNFCe.Text, False, True, varVG_Empresa.CodigoLoja, "")
            Else
                Config_VeltaTia("NFCe-ProximoNumero", LblProximaNFCe.Text, False, True, varVG_Empresa.CodigoLoja & "." & varGSerieNFCe, "")
            End If
            MsgBox("Numeração atualizada.", MsgBoxStyle.Information, "Aviso")
        Else
            MsgBox("Não foi possível verificar a numeração.", MsgBoxStyle.Critical, "Aviso")
        End If
    End Sub

    ''' <summary>
    ''' Keeps the label in step with typed text using the same "◘" split, without calling
    ''' Procura_Vendedor.
    ''' </summary>
    Private Sub cboVendedor_TextChanged(sender As Object, e As EventArgs) Handles cboVendedor.TextChanged
        Try
            lblVendedor.Text = Trim(Mid(cboVendedor.Text, 1, InStr(cboVendedor.Text, "◘") - 1))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick


    End Sub
    Private Sub Me_Verifica_Internet()
        ' In offline mode the icon shows "off" and varInternetOn is not changed. Otherwise both
        ' follow Verifica_Internet.
        If chkOffLine.Checked = False Then
            If Verifica_Internet() Then
                picInternet.Image = My.Resources._on
                varInternetOn = True
            Else
                picInternet.Image = My.Resources.off
                varInternetOn = False
            End If
        Else
            picInternet.Image = My.Resources.off
        End If

    End Sub

    Private Sub chkOffLine_CheckedChanged(sender As Object, e As EventArgs) Handles chkOffLine.CheckedChanged
        picOffLine.Visible = chkOffLine.Checked
    End Sub

    Private Sub cboTabela_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTabela.SelectedIndexChanged
        tab1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' On Enter with a numeric value, the discount is copied to each grid row that has a numeric
    ''' quantity and unit price. Rows with Promocao "1" get an empty discount instead. Totals are
    ''' then recalculated once after the loop.
    ''' </summary>
    Private Sub txtDescP_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescP.KeyDown
        If e.KeyCode = Keys.Enter Then
            If IsNumeric(txtDescP.Text) Then
                For w As Integer = 0 To grdProd.RowCount - 1
                    If IsNumeric(grdProd.Rows(w).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(w).Cells("ValorUnitario").FormattedValue.ToString) Then
                        If grdProd.Rows(w).Cells("Promocao").Value <> "1" Then
                            grdProd.Rows(w).Cells("Desconto").Value = txtDescP.Text
                        Else
                            grdProd.Rows(w).Cells("Desconto").Value = ""
                        End If

                    End If
                Next
                Call Calcula_Total(True, True)
            End If
        End If
    End Sub
End Class
