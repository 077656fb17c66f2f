' Opens and sets up the sales entry screen, and routes its shortcut keys and the payment, search
' and exit buttons. Load runs once: it checks access, sets grid columns, the cashier, the invoice
' type and the price tables from settings. Activated, also reached through VisibleChanged, runs a
' one-time opening that cancels any pending sale, applies the checkout layout and can refuse to
' open without today's currency quotes or once the register has closed. Later activations only set
' the default printer. varShow, varMaximizar, varCheckOut and the quote variables carry state
' between these handlers.
Imports MySql.Data.MySqlClient

Partial Public Class f_Vendas_Add
    Inherits System.Windows.Forms.Form

    ' A abertura do primeiro Activated roda quando a tela aparece (Show): no Mono o Activated vem só
    ' depois que quem a abriu já carregou a venda (pré-venda, orçamento, troca), e o Cancelar dele a apagaria.
    Private Sub f_Vendas_Add_VisibleChanged(sender As Object, e As System.EventArgs) Handles Me.VisibleChanged
        ' The call only happens while varShow is still True, and the opening branch of Activated
        ' sets it False, so later visibility changes do not repeat the opening.
        If Me.Visible And varShow Then f_Vendas_Add_Activated(sender, e)
    End Sub

    Private Sub f_Vendas_Add_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Dim varNomeTela As String = "LancarVendas"
        Dim varAcesso As Integer = 1
        ' Access is checked on every activation, and a denied user only gets the form hidden,
        ' whereas Load disposes it.
        If Usuario_Acesso(varNomeTela, varAcesso, varSNO.S, "") = False Then
            Me.Visible = False
            Exit Sub
        End If

        ' Once Maximize has set varMaximizar this branch never runs again, even though Maximize
        ' changes the height away from 505; otherwise every activation would run Cancelar and wipe
        ' the sale in progress.
        If (varShow = True Or Me.Height <> 505) And varMaximizar = False Then
            If varSistemaVersao <> "cusco" Then Call Efect_Form(Me, "OpacyON", "D")
            ' varShow is cleared before Cancelar and the checks below, so a close caused by a
            ' failed check does not bring the opening back.
            varShow = False
            Grava_Log_US("Estoque", Me.Name, "Abrir", "")

            If varSistemaVersao <> "cusco" Then Call Cancelar()

            ' The checkout setting is read for this store's code; when it is True, Maximize fixes
            ' the layout and later activations take the printer-only branch.
            varCheckOut = Config_VeltaTia("VendaTerminalCheckOut", False, True, False, varVG_Empresa.CodigoLoja, "")
            If varCheckOut = True Then
                Maximize()
                fraPDV.Visible = True
                lblTitulo.Text = "Check.Out"
            End If

            If Config_VeltaTia("Caixa-CotacaoMoedas", "0", False, False, "*", "") = "1" Then
                'Verifica se foi cadastrado preço do peso e do dólar no dia de hoje
                Dim objDBG As New cBancoDados(CType(Nothing, MySqlConnection))
                Dim drBanco As DataRow
                ' This matches any Peso quote dated today or later, newest first; a missing or
                ' non-numeric Valor closes the form before any sale starts.
                drBanco = objDBG.FindRow("cotacoes", "DataCotacao >= '" & Format(Date.Now, "yyyy-MM-dd") & "' and Moeda = 'Peso' Order by DataCotacao Desc")
                If IsNumeric(drBanco.Item("Valor").ToString) = False Then
                    MsgBox("Cotações de moedas para hoje não foi realizado.", vbCritical, "Aviso")
                    Me.Close()
                    Exit Sub
                End If

                If objDBG.GetRowID > 0 Then varCotacaoPeso = CDbl(drBanco.Item("Valor").ToString) * 1

                drBanco = objDBG.FindRow("cotacoes", "DataCotacao >= '" & Format(Date.Now, "yyyy-MM-dd") & "' and Moeda = 'Dolar' Order by DataCotacao Desc")
                ' If no Dolar row is found, varCotacaoDolar keeps its earlier value, and
                ' cmdPagamento only shows currency conversions when it is above zero.
                If objDBG.GetRowID > 0 Then varCotacaoDolar = FormatMoeda(drBanco.Item("Valor"), "")

                'Verifica se o caixa foi fechado hoje
                Dim varQuery As String = "Select Valor from pagamentos Where pagamentos.DataIND = '" & Format(Date.Now, "yyyyMMdd") & "' and Codigoloja = '" & varVG_Empresa.CodigoLoja & "' and Caixa = '" & LblCaixa.Text & "' and (OrigemPagamento = 'Quebra' or OrigemPagamento = 'Sobra') Order by id Desc "
                Dim DTE As DataTable = objDBG.FillTable(varQuery)
                If DTE.Rows.Count > 0 Then
                    MsgBox("Este caixa já foi encerrado no dia de hoje.", vbCritical, "Aviso")
                    Me.Close()
                    Exit Sub
                End If

            End If
        Else
            ' For any other invoice type varImpressora stays Nothing, which VB compares equal to
            ' "", so the default printer is left unchanged.
            Dim varImpressora As String
            If cboTipoNF.Text = "Nota Fiscal" Then varImpressora = Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", "")
            If cboTipoNF.Text = "Cupom Fiscal" Then varImpressora = Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", "")
            If varImpressora <> "" Then DefineImpressoraPadrao(varImpressora)
        End If

        ' vsNFe is shown only to the user whose code is "000".
        If f_Principal.lblUsuarioCod.Text <> "000" Then
            vsNFe.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' F1 and F2 open the product and client searches; F3 jumps to hidden tab 3 and focuses the
    ''' order or pre-sale number field, depending on the stored last search type.
    ''' </summary>
    Private Sub f_Vendas_Add_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then cmdProdutosFind.PerformClick()
        If e.KeyCode = Keys.F2 Then cmdClientesFind.PerformClick()
        If e.KeyCode = Keys.F3 Then
            tab1.SelectedIndex = 3
            If Config_VeltaTia("VendaUltPesquisaOP", "O", True, False, "*", "") = "O" Then
                txtNumeroOrc.Select()
            Else
                txtNumeroPV.Select()
            End If
        End If

        ' The total label text is converted implicitly, and F5, F6 and F8 are ignored while the
        ' sale total is zero.
        If lblTotalFinal.Text * 1 > 0 Then

            If e.KeyCode = Keys.F5 Then
                If cmdGravar.Visible = True Then
                    cmdPagamento.PerformClick()
                    ' LblComando is set after the click has already shown f_Pagamentos, so the
                    ' command overrides whatever the payment form was opened with.
                    f_Pagamentos.LblComando.Text = "Gravar"
                End If
            End If
            ' F6 is only accepted while the first invoice type in the list is selected.
            If e.KeyCode = Keys.F6 And cboTipoNF.SelectedIndex = 0 Then
                cmdPagamento.PerformClick()
                f_Pagamentos.LblComando.Text = "Imprimir"
            End If

            If e.KeyCode = Keys.F8 Then cmdImprimir.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Sizes are fixed offsets from the main form; for example, a main form 800 high gives a form
    ''' 840 high, tab1 590, grid 340, and total label and payment button at top 490.
    ''' </summary>
    Public Sub Maximize()
        ' Setting varMaximizar first is what stops Activated from running the opening branch
        ' again.
        varMaximizar = True
        Me.Top = 0
        Me.Left = 0
        Me.Height = f_Principal.Height + 40
        Me.Width = f_Principal.Width

        tab1.Height = Me.Height - 250

        grdProd.Height = Me.Height - 500

        lblTotalFinal.Top = Me.Height - 350
        lblTotalFinal.Left = 560
        lblTotalFinal.Height = 80
        lblTotalFinal.Width = 300
        lblTotalFinal.Font = New Font("Segoe UI", 26, FontStyle.Bold)

        cmdPagamento.Top = Me.Height - 350
        cmdPagamento.Left = 400

        fraBtX.Left = Me.Width - fraBtX.Width

        picLogo.Top = 80
        ' The logo and fraPDV share the same left edge, 422 pixels from the main form's right
        ' edge.
        picLogo.Left = f_Principal.Width - 420 - 2
        picLogo.Height = 400

        fraPDV.Left = f_Principal.Width - 420 - 2

        cmdOperacaoFind.Visible = False
    End Sub

    ''' <summary>
    ''' varPgtos False leaves f_Pagamentos alone, which cmdPagamento relies on before it shows that
    ''' form.
    ''' </summary>
    Public Sub DesabilitaControles(varBool As Boolean, Optional varPgtos As Boolean = True)
        txtCliente.Enabled = varBool
        txtCPF.Enabled = varBool
        cboVendedor.Enabled = varBool
        grdProd.Enabled = varBool
        cmdProdutosFind.Enabled = varBool
        txtDesconto.Enabled = varBool
        txtDescP.Enabled = varBool
        cmdPagamento.Enabled = varBool
        If varPgtos = True Then f_Pagamentos.Enabled = varBool
    End Sub

    Private Sub f_Vendas_Add_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If varVeltaTiaLocal = True Then cmdFindVendas.Visible = True
        Dim varNomeTela As String = "LancarVendas"
        Dim varAcesso As Integer = 1
        If Usuario_Acesso(varNomeTela, varAcesso, varSNO.S, "") = False Then
            ' Here a denied user gets the form disposed, not hidden as in Activated.
            Me.Dispose()
            Exit Sub
        End If

        Call Skin_Form(Me, 4)

        cmdImprimir.BackColor = barRodape.BackColor
        cboTipoNF.BackColor = barRodape.BackColor
        LblPreVenda.ForeColor = Me.BackColor

        ' Shrinking tab headers to 1x1 hides them, so tabs are switched only in code, as F3 does.
        tab1.ItemSize = New Size(1, 1)
        tabNFe.ItemSize = New Size(1, 1)

        Call Carrega_Horarios()

        Call Configura_Sistema()

        LblConector.Text = "Con.vPN-4.00"
        LblCaminhoNFe.Text = Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        ' With no XML path and a local database server, a default folder is created (errors such
        ' as an existing folder are ignored) and saved. The label stays empty for this session.
        If LblCaminhoNFe.Text = "" Then
            If varServidorPNMySql = "localhost" Then
                Try
                    MkDir("C:\VeltaTia\XMLs")
                Catch ex As Exception
                End Try
                Config_VeltaTia("NFe-PatchSave", "C:\VeltaTia\XMLs", False, True, "*", "")
            End If
        End If
        LblCaixa.Text = Config_VeltaTia("PDV-Caixa", "001", True, False, "*", "")
        ' The cashier code doubles as the NFC-e series, so "001" becomes 1, and it is set before
        ' Procura_Caixa and NumeroNFCe run.
        varGSerieNFCe = LblCaixa.Text * 1

        Call Procura_Caixa()
        Call NumeroNFCe()

        ' The "0"/"1" setting is converted implicitly to the Boolean Visible.
        fraVendedor.Visible = Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "")
        Call Carrega_Vendedores()
        ' The seller list must be loaded first, so the logged-in user can be preselected by name.
        Call Procura_Vendedor(f_Principal.lblUsuarioNome.Text)

        fraCC.Visible = Config_VeltaTia("VendaMostraCentroCusto", "0", False, False, "*", "")
        If Config_VeltaTia("VendaMostraCusto", "0", False, False, "*", "") = "1" Then
            LblTitCusto.Visible = True
            lblTotCusto.Visible = True
            grdProd.Columns.Item("UCusto").Visible = True
            LblTitLucro.Visible = True
            lblLucro.Visible = True
        End If

        If IsNothing(Mostra_Foto("EmpresaLogo", varVG_Empresa.CodigoLoja, "Vendas")) = False Then picLogo.Image = Mostra_Foto("EmpresaLogo", varVG_Empresa.CodigoLoja, "Vendas")

        LblCredSusp.ForeColor = Color.Yellow

        Try
            ' If Limpa_Migrate fails, the folder name is reported and loading continues.
            Limpa_Migrate(False, False)
        Catch ex As Exception
            MsgBox("Pasta não encontrada : " & varVGPastaMigrate, MsgBoxStyle.Information, "Aviso")
        End Try


        ' The MEI rule runs before the SC rule, so an MEI company in SC ends up with Nota Fiscal
        ' selected while the selector stays hidden.
        If varVG_Empresa.RegimeApuracao = "MEI" Then
            cboTipoNF.Text = "Cupom Fiscal"
            cboTipoNF.Visible = False
            cmdGravar.Visible = True
        End If

        If varVG_Empresa.UF = "SC" Then
            cboTipoNF.Text = "Nota Fiscal"
        End If

        If Config_VeltaTia("EmiteFiscal-3s", "0", False, False, "*", "") = "1" Then
            cboTipoNF.Items.Add("Site Fazenda")
            cboTipoNF.Items.Add("Emissão 3ºs")
        End If

        cboTabela.SelectedIndex = 0
        ' With the second table enabled, the two combo entries are relabelled from settings, and
        ' index 0 stays selected.
        If Config_VeltaTia("ProdTabela2", "0", False, False, "*", "") <> 0 Then
            LblTabela.Visible = True
            cboTabela.Visible = True
            cboTabela.Items(0) = Config_VeltaTia("NomePrecoVenda", "Atacado", False, False, "*", "")
            cboTabela.Items(1) = Config_VeltaTia("NomeTabela2", "Varejo", False, False, "*", "")
        Else
            LblTabela.Visible = False
            cboTabela.Visible = False
        End If

        Call Me_Verifica_Internet()
        If Config_VeltaTia("ProdEstoqueDisponivel", "0", False, False, "*", "") = "1" Then Call MySql_Procedure("atualiza_est_disponivel")

        If vg_SemInternet = True Then
            chkOffLine.Checked = True
            varInternetOn = False
        End If
    End Sub

    ''' <summary>
    ''' Each item is the name, a run of spaces, "◘" and the user code; Procura_Vendedor recovers the
    ''' code from the text after "◘". Users with a null Ativo are included.
    ''' </summary>
    Private Sub Carrega_Vendedores()
        Dim varQuery As String = "Select * from usuarios Where Ativo <> '0' or Ativo is null ;"
        Dim varAdap As New MySqlDataAdapter(varQuery, ADOCom)
        Dim varDataTable As New DataTable
        varAdap.Fill(varDataTable)
        Dim varSeparador As String
        varSeparador = "                                            ◘"
        cboVendedor.Items.Clear()
        For i As Integer = 0 To varDataTable.Rows.Count - 1
            cboVendedor.Items.Add(varDataTable.Rows(i).Item("Nome").ToString & varSeparador & varDataTable.Rows(i).Item("Codigo").ToString)
        Next
    End Sub

    Private Sub Procura_Vendedor(ByVal varNome As String)
        For i As Integer = 0 To cboVendedor.Items.Count - 1
            If InStr(cboVendedor.Items(i).ToString, varNome) <> 0 Then
                ' The first item containing the name wins, and up to 100 characters after "◘" are
                ' taken, so "X  ◘012" gives code "012".
                lblCodVendedor.Text = Mid(cboVendedor.Items(i).ToString, InStr(cboVendedor.Items(i).ToString, "◘") + 1, 100)
                If cboVendedor.Text <> varNome Then cboVendedor.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Column visibility depends on the f_Sobre tier label ("silver"/"gold") and on settings, and
    ''' each extra column narrows Descricao: hidden Estoque sets 325, then Item takes 50 and
    ''' Presente 55, leaving 220.
    ''' </summary>
    Private Sub Configura_Sistema()
        grdProd.Columns.Item("Pedido").Visible = False
        grdProd.Columns.Item("Complemento").Visible = False

        Dim varPadrao As String = f_Sobre.lblPadraoBD.Text
        If varAcessoProdutos < 1 Or (varPadrao <> "silver" And varPadrao <> "gold") Then
            grdProd.Columns.Item("Estoque").Visible = False
            grdProd.Columns.Item("Descricao").Width = 325
        End If

        If Config_VeltaTia("VendaTerminalCheckOut", False, True, False, varVG_Empresa.CodigoLoja, "") = True Then
            grdProd.Columns.Item("Item").Visible = True
            grdProd.Columns.Item("Descricao").Width = grdProd.Columns.Item("Descricao").Width - 50
        End If

        If varPadrao <> "silver" And varPadrao <> "gold" Then
            fraPDV.Visible = False
        End If
        If varPadrao = "silver" Or varPadrao = "gold" Then
            grdProd.Columns.Item("Pedido").Visible = Config_VeltaTia("VendaMostraComplementoPedido", "0", False, False, "*", "")
            grdProd.Columns.Item("Complemento").Visible = Config_VeltaTia("VendaMostraComplementoProd", "0", False, False, "*", "")
        End If

        If Config_VeltaTia("VendaMostraColunaPresente", False, False, False, "*", "") = True Then
            grdProd.Columns.Item("Presente").Visible = True
            grdProd.Columns.Item("Descricao").Width = grdProd.Columns.Item("Descricao").Width - 55
        End If
    End Sub

    Private Sub cmdSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSair.Click
        ' A non-numeric total is treated as zero, so the form can still close; any positive total
        ' blocks the fade-out.
        If IsNumeric(lblTotalFinal.Text) = False Then lblTotalFinal.Text = "0,00"
        If lblTotalFinal.Text * 1 > 0 Then
            MsgBox("Você deve primeiramente cancelar a operação", vbInformation, "Aviso")
            Exit Sub
        End If
        Call Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdPagamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPagamento.Click

        ' A seller is required only when the seller frame is shown and the operation is 001 or
        ' 003.
        If fraVendedor.Visible = True And (lblCodigoOperacao.Text = "001" Or lblCodigoOperacao.Text = "003") Then
            If cboVendedor.Text = "" Then
                MsgBox("É necessário selecionar um vendedor.", vbInformation, "Aviso")
                Exit Sub
            End If
        End If

        If LblCredSusp.Visible = True Then
            ' Yellow marks a suspended client not yet authorized. After a supervisor login the
            ' colour turns DimGray and the release is logged, but this click ends there, so a
            ' second click is needed to reach payment.
            If LblCredSusp.ForeColor = Color.Yellow Then
                Dim varRes As MsgBoxResult = MsgBoxResult.No
                varRes = MsgBox("Cliente C.S. verifique o cadastro." & vbNewLine & "Deseja autorizar esta operação ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmação")
                If varRes = MsgBoxResult.No Then
                    Exit Sub
                End If
                f_Login.Login_Autorizar("CreditoClientes")
                f_Login.ShowDialog()
                If f_Login.LblOK.Text <> "OK" Then
                    MsgBox("Não autorizado.", vbInformation, "Aviso")
                    Exit Sub
                End If
                Dim varObs As String = f_Login.LblUsuarioNome.Text & " -> Cliente liberado : " & txtCliente.Text & " - " & lblCliente.Text
                f_Login.Dispose()
                LblCredSusp.ForeColor = Color.DimGray
                Grava_Log_M("Venda", "CreditoLiberado", "", varObs)
                Exit Sub
            End If
        End If

        If lblTotalFinal.Text * 1 > 0 Then
            cmdPagamento.Enabled = False
            Try
                grdProd.Select()
            Catch ex As Exception
            End Try
            Try
                ' Any open payment form is closed, and DoEvents lets that close finish before the
                ' form is shown again for this sale.
                f_Pagamentos.Close()
                Application.DoEvents()
            Catch ex As Exception
            End Try

            Call DesabilitaControles(False, False)
            f_Pagamentos.Show()
            f_Pagamentos.Select()
            f_Pagamentos.varTela = "vendas_add"
            If varCheckOut = True Then f_Pagamentos.LblComando.Text = "Imprimir"

            If varCotacaoDolar > 0 Then
                f_Pagamentos.cboMoedas.Visible = True
                f_Pagamentos.LblReais.Text = lblTotalFinal.Text
                ' Totals are divided by each quote; for example, 100,00 with a dollar quote of 5
                ' shows 20,00.
                f_Pagamentos.LblPeso.Text = FormatMoeda(lblTotalFinal.Text / varCotacaoPeso, "")
                f_Pagamentos.LblDolar.Text = FormatMoeda(lblTotalFinal.Text / varCotacaoDolar, "")
            End If
            Try
                f_Pagamentos.lblValorTotal.Text = lblTotalFinal.Text
                ' The cancel click runs after the new total is in place, then the cash field takes
                ' focus.
                f_Pagamentos.cmdCancelar.PerformClick()
                f_Pagamentos.txtDinheiro.Select()
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub cmdProdutosFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProdutosFind.Click
        f_Produtos_Find.Show()
        f_Produtos_Find.picFaturar.Visible = True
        ' The search form receives the same "vendas_add" marker that cmdPagamento gives
        ' f_Pagamentos.
        f_Produtos_Find.varTela = "vendas_add"
        f_Produtos_Find.Select()
    End Sub

    Private Sub cmdClientesFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClientesFind.Click
        f_Clientes_Find.Show()
        f_Clientes_Find.varTela = "vendas_add"
        f_Clientes_Find.Select()
    End Sub

End Class
