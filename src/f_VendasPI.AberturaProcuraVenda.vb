' Sets up the sales screen and reloads stored sales into it. On load the form checks the user's
' permission and adjusts grid columns and screen parts from configuration through
' Configura_Sistema. It then fills the seller list through Carrega_Vendedores and preselects the
' logged-in user through Procura_Vendedor, which parses the code out of each list entry.
' Procura_Venda resets the form and reads a sale header and its items by key. It then refills the
' grid and totals, and either locks the form for viewing or clears the keys so the items can be
' edited. Procura_CodigoBarras turns a typed or scanned value into a product code by trying
' barcode, product code and reference in turn.
Imports ZenteVio.AFuncoes
Imports ZenteVio.BancoDados
Imports ZenteVio.Fiscal_NFe_Assinar
Imports ZenteVio.Fiscal_PrintDanfe
Imports ZenteVio.Fiscal_XML
Imports System.Net.Mail
Imports BarcodeLib.Barcode
Imports System.Drawing.Imaging
Imports System.Data.Common
Imports System.Threading.Thread
Imports WebKit
Imports MySql.Data.MySqlClient
Imports System.Deployment.Internal.CodeSigning
Imports System.Security.Principal

Partial Public Class f_VendasPI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps run in a fixed order. The permission check comes before any setup, so a refused user
    ''' only gets a disposed form. The seller list is filled before the logged-in name is searched
    ''' in it. The offline flag is read only after the internet check has run.
    ''' </summary>
    Private Sub f_VendasPI_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        If BancoDados.varVeltaTiaLocal Then cmdFindVendas.Visible = True
        ' Dispose followed by Exit Sub stops the rest of the load from touching controls of a form
        ' that is being torn down.
        If Not AFuncoes.Usuario_Acesso("LancarVendas", 1, AFuncoes.varSNO.S, "") Then Me.Dispose() : Exit Sub

        cmdImprimir.BackColor = barRodape.BackColor
        cboTipoNF.BackColor = barRodape.BackColor
        LblPreVenda.ForeColor = Me.BackColor

        ' A 1x1 item size makes the tab headers practically invisible, so pages of tab1 can be
        ' switched only from code.
        tab1.ItemSize = New Size(1, 1)

        Configura_Sistema()

        LblConector.Text = "Con." & "vPN-" & "4.00"
        LblCaixa.Text = Config_VeltaTia("PDV-Caixa", "001", True, False, "*", "")
        ' The cash-register number from configuration doubles as the NFC-e series, so the default
        ' "001" converts to 1. A non-numeric value makes this conversion throw.
        varGSerieNFCe = LblCaixa.Text * 1

        Procura_Caixa()
        NumeroNFCe()

        fraVendedor.Visible = Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "")
        ' Carrega_Vendedores must run first because Procura_Vendedor searches the combo entries it
        ' creates.
        Carrega_Vendedores()
        Procura_Vendedor(f_Principal.lblUsuarioNome.Text)

        fraCC.Visible = Config_VeltaTia("VendaMostraCentroCusto", "0", False, False, "*", "")

        If Config_VeltaTia("VendaMostraCusto", "0", False, False, "*", "") = "1" Then
            LblTitCusto.Visible = True
            lblTotCusto.Visible = True
            grdProd.Columns("UCusto").Visible = True

            LblTitLucro.Visible = True
            lblLucro.Visible = True
        End If

        ' The picture is assigned only when the lookup returns one, so an empty result keeps
        ' whatever image picLogo already has.
        If Not IsNothing(Mostra_Foto("EmpresaLogo", varVG_Empresa.CodigoLoja, "Vendas")) Then
            picLogo.Image = Mostra_Foto("EmpresaLogo", varVG_Empresa.CodigoLoja, "Vendas")
        End If

        LblCredSusp.ForeColor = Color.Yellow

        'VERIFICA PASTA MIGRATE
        Try
            ' A failure while clearing the migrate folder only shows a notice with the folder
            ' path, and loading continues.
            Fiscal_NFe.Limpa_Migrate(False, False)
        Catch ex As Exception
            MsgBox("Pasta não encontrada : " & Fiscal_NFe.varVGPastaMigrate, MsgBoxStyle.Information, "Aviso")
        End Try

        '---------------------------------------------------------------------
        'TIPO UTILIZADO PARA GERAR MOVIMENTO SEM NOTA - RODAPE DA TELA
        '---------------------------------------------------------------------

        If varVG_Empresa.RegimeApuracao = "MEI" Then
            cboTipoNF.Text = "Cupom Fiscal"
            cboTipoNF.Visible = False
            btnGravar.Visible = True
        End If

        ' This test runs after the MEI block, so for a store in SC the document type ends as "Nota
        ' Fiscal" even when the MEI branch has hidden the combo.
        If varVG_Empresa.UF = "SC" Then cboTipoNF.Text = "Nota Fiscal"

        ' Procura_Venda selects indices 4 and 5 for sales in situations FZ and E3. Setting an
        ' index beyond the list length throws, so those entries must exist before such a sale is
        ' loaded.
        If Config_VeltaTia("EmiteFiscal-3s", "0", False, False, "*", "") = "1" Then cboTipoNF.Items.Add("Site Fazenda") : cboTipoNF.Items.Add("Emissão 3ºs")

        ' The first table is selected before the entries are renamed. Renaming Items(0) and
        ' Items(1) keeps their positions, so index 0 stays the first table; both items must
        ' already exist.
        cboTabela.SelectedIndex = 0
        If Config_VeltaTia("ProdTabela2", "0", False, False, "*", "") <> 0 Then
            LblTabela.Visible = True
            cboTabela.Visible = True
            cboTabela.Items(0) = Config_VeltaTia("NomePrecoVenda", "Atacado", False, False, "*", "")
            cboTabela.Items(1) = Config_VeltaTia("NomeTabela2", "Varejo", False, False, "*", "")
        Else
            LblTabela.Visible = False
            cboTabela.Visible = False
        End If

        Me_Verifica_Internet()

        If Config_VeltaTia("ProdEstoqueDisponivel", "0", False, False, "*", "") = "1" Then
            MySql_Procedure("atualiza_est_disponivel")
        End If

        ' When the connectivity check leaves vg_SemInternet set, the form starts in offline mode,
        ' both on the checkbox and in varInternetOn.
        If vg_SemInternet Then
            chkOffLine.Checked = True
            varInternetOn = False
        End If

    End Sub

    Private Sub Carrega_Vendedores()
        Dim sqlmysql As String
        Dim Importadataset As New DataTable
        Dim ImportaAdaptador As MySqlDataAdapter

        '--------------------------------------------------
        'CARREGA VENDEDORES
        '--------------------------------------------------
        sqlmysql = "Select * from usuarios Where Ativo <> '0' or Ativo is null ;"

        ' Users whose Ativo column is null count as active, so only an explicit '0' keeps someone
        ' out of the list.
        ImportaAdaptador = New MySqlDataAdapter(sqlmysql, ADOCom)
        ImportaAdaptador.Fill(Importadataset)

        ' Each entry is the name, this run of spaces, the ◘ marker and the code. For a user
        ' VENDEDOR A with code 7, the entry ends in "◘7". The spaces push the code out of view in
        ' the drop-down, and the marker lets Procura_Vendedor cut the code back out.
        Dim varChar As String = "                                            ◘"
        cboVendedor.Items.Clear()
        For i As Integer = 0 To Importadataset.Rows.Count - 1
            cboVendedor.Items.Add(Importadataset.Rows(i)("Nome").ToString & varChar & Importadataset.Rows(i)("Codigo").ToString)
        Next
    End Sub

    ''' <summary>
    ''' Selects the first entry whose text contains the given name and copies the code after ◘ into
    ''' lblCodVendedor. Because the match is a substring test, a name contained in an earlier entry
    ''' selects that earlier entry. An empty name matches the first entry, because InStr returns 1
    ''' for an empty search string. If nothing matches, the label and selection are left as they
    ''' were.
    ''' </summary>
    Private Sub Procura_Vendedor(varNome As String)

        '--------------------------------------------------
        'PROCURA VENDEDOR
        '--------------------------------------------------
        For i As Integer = 0 To cboVendedor.Items.Count - 1
            ' InStr returns 0 when the name is absent and a position otherwise; a nonzero position
            ' converts to True.
            If InStr(cboVendedor.Items(i).ToString, varNome) Then
                ' Mid starts one character after the marker and takes up to 100 characters, so an
                ' entry ending in "◘7" yields "7".
                lblCodVendedor.Text = Mid(cboVendedor.Items(i).ToString, InStr(cboVendedor.Items(i).ToString, "◘") + 1, 100)
                If cboVendedor.Text <> varNome Then cboVendedor.SelectedIndex = i
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Columns start hidden or at their designer width and are then adjusted by tier and
    ''' configuration. The description width shrinks for each optional column shown. With the stock
    ''' column hidden (325), the checkout Item column (−50) and the gift column (−55), it ends at
    ''' 220.
    ''' </summary>
    Private Sub Configura_Sistema()
        Dim varPadraoBD As String

        '-------------------------------------------------------------------------------------------------
        'CONFIGURA O SISTEMA DE ACORDO COM AS OPÇÕES DE CADA CLIENTE
        '-------------------------------------------------------------------------------------------------
        grdProd.Columns("Pedido").Visible = False
        grdProd.Columns("Complemento").Visible = False

        ' The database tier is read from a label on f_Sobre. Only "silver" and "gold" let the
        ' stock column, the PDV frame and the order and complement columns appear.
        varPadraoBD = f_Sobre.lblPadraoBD.Text

        If varAcessoProdutos < 1 Or (varPadraoBD <> "silver" And varPadraoBD <> "gold") Then
            grdProd.Columns("Estoque").Visible = False
            grdProd.Columns("Descricao").Width = 325
        End If

        ' Unlike the other keys here, this one is read for the current store code rather than "*",
        ' and its default is False.
        If Config_VeltaTia("VendaTerminalCheckOut", False, True, False, varVG_Empresa.CodigoLoja, "") = True Then
            grdProd.Columns("Item").Visible = True
            grdProd.Columns("Descricao").Width = grdProd.Columns("Descricao").Width - 50
        End If

        If varPadraoBD <> "silver" And varPadraoBD <> "gold" Then
            fraPDV.Visible = False
        End If

        If varPadraoBD = "silver" Or varPadraoBD = "gold" Then
            grdProd.Columns("Pedido").Visible = Config_VeltaTia("VendaMostraComplementoPedido", "0", False, False, "*", "")
            grdProd.Columns("Complemento").Visible = Config_VeltaTia("VendaMostraComplementoProd", "0", False, False, "*", "")
        End If

        If Config_VeltaTia("VendaMostraColunaPresente", False, False, False, "*", "") = True Then
            grdProd.Columns("Presente").Visible = True
            grdProd.Columns("Descricao").Width = grdProd.Columns("Descricao").Width - 55
        End If

    End Sub

    ''' <summary>
    ''' The search window is shown first, then its billing picture is made visible and varTela is
    ''' set to "vendas_add" so it knows this screen opened it.
    ''' </summary>
    Private Sub cmdProdutosFind_Click(sender As Object, e As System.EventArgs) Handles cmdProdutosFind.Click

        '------------------------------------------------
        'MOSTRA A JANELA DE BUSCAR PRODUTOS
        '------------------------------------------------
        f_Produtos_Find.Show()
        f_Produtos_Find.picFaturar.Visible = True
        f_Produtos_Find.varTela = "vendas_add"
        f_Produtos_Find.Select()

    End Sub

    Private Sub cmdClientesFind_Click(sender As Object, e As System.EventArgs) Handles cmdClientesFind.Click

        '------------------------------------------------
        'MOSTRA A JANELA DE BUSCAR CLIENTES
        '------------------------------------------------
        f_Clientes_Find.Show()
        f_Clientes_Find.varTela = "vendas_add"
        f_Clientes_Find.Select()

    End Sub

    ''' <summary>
    ''' Declared without a return type and never assigned, so it returns Nothing; its results go
    ''' only into this form's controls, shared variables and f_Pagamentos. With varEdicao False the
    ''' sale is shown read-only. With True, its items are loaded into an editable form with the keys
    ''' and fiscal state cleared.
    ''' </summary>
    Function Procura_Venda(Optional varEdicao As Boolean = False)
        Dim IDVenda As String
        Dim varCodigoTipoVenda As String
        Dim varPadraoBD As String
        Dim mysql As String
        Dim Importadataset As DataTable
        Dim ImportaAdaptador As MySqlDataAdapter
        Dim Itensdataset As DataTable
        Dim ItensAdaptador As MySqlDataAdapter

        '-------------------------------------------------
        'PROCURA VENDA
        '-------------------------------------------------
        IDVenda = lblID.Text
        ' The ID is captured before Cancelar and written back after it, so the form reset cannot
        ' change which sale is looked up.
        Me.Cancelar()
        lblID.Text = IDVenda

        mysql = "Select * from VendaC where Id_Chave = @id;"
        ImportaAdaptador = New MySqlDataAdapter(mysql, ADOCom)
        ImportaAdaptador.SelectCommand.Parameters.AddWithValue("@id", lblID.Text)
        Importadataset = New DataTable
        ImportaAdaptador.Fill(Importadataset)

        ' With no header row, the form stays in the state Cancelar left it in. Everything below
        ' assumes row 0 exists.
        If Importadataset.Rows.Count = 0 Then Exit Function
        If Importadataset.Rows.Count > 0 Then

            LblSituacaoNF.Text = Importadataset.Rows(0)("SituacaoNF").ToString

            '----------------------------------------------------------------
            'DADOS DO CLIENTE
            '----------------------------------------------------------------
            txtCliente.Text = Importadataset.Rows(0)("codigocliente").ToString
            ' The client lookup runs before the delivery address is copied, because the copy is
            ' skipped when this lookup leaves lblCliente empty.
            Procura_Cliente(1)
            If Importadataset.Rows(0)("CodigoNF").ToString <> "" Then lblcNF.Text = Importadataset.Rows(0)("CodigoNF").ToString

            '--------------------------------------------------------------------------
            'CARREGA CONFIGURACOES
            '--------------------------------------------------------------------------
            varPadraoBD = f_Sobre.lblPadraoBD.Text

            '--------------------------------------------------------------------------
            'DADOS DO PEDIDO
            '------------------------------------------------------------------------
            lblCodigoOperacao.Text = Importadataset.Rows(0)("codigotipovenda").ToString
            Procura_Operacao()

            '-----------------------------------------------------
            'ENDERECO PARA ENTREGA
            '-----------------------------------------------------
            If lblCliente.Text <> "" Then
                ' These fields put the address saved with the sale into varTyCliente.
                varTyCliente.Endereco = Importadataset.Rows(0)("Endereco").ToString
                varTyCliente.End_Numero = Importadataset.Rows(0)("Numero").ToString
                varTyCliente.End_Complemento = Importadataset.Rows(0)("Complemento").ToString
                varTyCliente.End_Bairro = Importadataset.Rows(0)("Bairro").ToString
                varTyCliente.End_UF = Importadataset.Rows(0)("UF").ToString
                varTyCliente.End_CEP = Importadataset.Rows(0)("CEP").ToString
            End If

            '-----------------------------------------------------
            'VENDEDOR
            '-----------------------------------------------------
            Dim sql As String
            Dim Vendadataset As DataTable
            Dim VendaAdaptador As MySqlDataAdapter
            sql = "Select * from usuarios Where Codigo = @codigo"
            VendaAdaptador = New MySqlDataAdapter(sql, ADOCom)
            VendaAdaptador.SelectCommand.Parameters.AddWithValue("@codigo", Importadataset.Rows(0)("CodigoVendedor").ToString)
            Vendadataset = New DataTable

            VendaAdaptador.Fill(Vendadataset)
            If Vendadataset.Rows.Count > 0 Then
                ' The seller is found by code in usuarios and then selected by name, since the
                ' combo entries are searched by name. An unknown code leaves the seller combo
                ' untouched.
                Procura_Vendedor(Vendadataset.Rows(0)("Nome"))
            End If

        End If

        '----------------------------------------------------------------
        'AJUSTES PARA EDICAO DE VENDAS JA FATURADAS
        '----------------------------------------------------------------
        If Importadataset.Rows(0)("N_NFe").ToString <> "" Then
            ' The NF-e block runs before the NFC-e block, so when a sale has both numbers, the
            ' NFC-e text, index 0 and series win.
            LblNFeEmitida.Text = "NF-e já emitida : " & Importadataset.Rows(0)("N_NFe").ToString
            LblNumeroDoc.Visible = True
            LblNumeroDoc.Text = Importadataset.Rows(0)("N_NFe").ToString
            cboTipoNF.SelectedIndex = 1
            cboTipoNF.Enabled = False
            cmdImprimir.Enabled = True

        End If
        If Importadataset.Rows(0)("N_CupomFiscal").ToString <> "" Then
            LblNFeEmitida.Text = "NFC-e já emitida : " & Importadataset.Rows(0)("N_CupomFiscal").ToString
            cmdImprimir.Enabled = False

            ' The contingency marker is compared against the exact stored spelling "Contigencia".
            If Importadataset.Rows(0)("N_ChaveNFCe").ToString = "Contigencia" Then LblNFeEmitida.Text = "NFC-e contigência : " & Importadataset.Rows(0)("N_CupomFiscal").ToString

            LblNumeroDoc.Visible = True
            LblNumeroDoc.Text = Importadataset.Rows(0)("N_CupomFiscal").ToString
            cboTipoNF.SelectedIndex = 0
            cboTipoNF.Enabled = False
            cmdImprimir.Enabled = True

            ' The series stored with the sale replaces the one derived from the cash register at
            ' load, so later steps use the sale's own series.
            varGSerieNFCe = Importadataset.Rows(0)("NumeroSerie").ToString
        End If

        '-----------------------------------------------------
        'EMITIDA EM EXPORTACAO
        '-----------------------------------------------------
        If Importadataset.Rows(0)("SituacaoNF").ToString = "FZ" Then
            ' FZ and E3 lock the document type at indices 4 and 5 of cboTipoNF.
            cboTipoNF.SelectedIndex = 4
            cboTipoNF.Enabled = False
        End If

        If Importadataset.Rows(0)("SituacaoNF").ToString = "E3" Then
            cboTipoNF.SelectedIndex = 5
            cboTipoNF.Enabled = False
        End If

        If Importadataset.Rows(0)("Observacao").ToString <> "" Then
            txtObservacao.Text = Importadataset.Rows(0)("Observacao").ToString
        End If


        '--------------------------------------------------------------------------
        'CARREGA ITENS
        '--------------------------------------------------------------------------
        mysql = "Select * from VendaI where Id_Referencia = @referencia;"
        ItensAdaptador = New MySqlDataAdapter(mysql, ADOCom)
        ' Items are keyed by the header ID with a "VDC-" prefix, so sale 150 is read with
        ' Id_Referencia "VDC-150". The same form of key is passed to f_Pagamentos at the end.
        ItensAdaptador.SelectCommand.Parameters.AddWithValue("@referencia", "VDC-" & lblID.Text)
        Itensdataset = New DataTable
        ItensAdaptador.Fill(Itensdataset)

        '-----------------------------------------------------
        'CARREGA ITENS
        '-----------------------------------------------------
        Dim varNoObs As String
        ' The grid must already hold a row here. Rows(i) below is addressed by loop index, so pass
        ' i needs row i to exist once the product lookup has run.
        grdProd.CurrentCell = grdProd.Rows(0).Cells("Item")
        varNoObs = Config_VeltaTia("NFe-DescricaoComplementarGerente", "0", False, False, "*", "")
        ' varProcurandoVenda stays True while items are written; only the edit branch below sets
        ' it back to False.
        varProcurandoVenda = True
        For i As Integer = 0 To Itensdataset.Rows.Count - 1

            grdProd.Rows(i).Cells("CodigoProduto").Value = Itensdataset.Rows(i)("CodigoProduto").ToString
            ' Procura_Produto runs first, and the stored code, quantity, price, discount and total
            ' are written afterwards, so the row shows the values saved with the sale.
            Procura_Produto()
            grdProd.Refresh()

            grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells("Item")
            grdProd.Refresh()
            ' With "NFe-DescricaoComplementarGerente" set to "1", a non-empty complement is
            ' appended to the description after " - ". Otherwise it goes to the Complemento
            ' column, which gets an empty string when there is none.
            If Itensdataset.Rows(i)("DescricaoComplemento").ToString <> "" And varNoObs = "1" Then
                grdProd.Rows(i).Cells("Descricao").Value += " - " & Itensdataset.Rows(i)("DescricaoComplemento").ToString
            Else
                grdProd.Rows(i).Cells("Complemento").Value = Itensdataset.Rows(i)("DescricaoComplemento").ToString
            End If

            grdProd.Rows(i).Cells("CodigoProduto").Value = Itensdataset.Rows(i)("CodigoProduto").ToString
            grdProd.Rows(i).Cells("Quantidade").Value = Itensdataset.Rows(i)("Quantidade").ToString
            grdProd.Rows(i).Cells("ValorUnitario").Value = FormatMoeda(Itensdataset.Rows(i)("ValorUnitario").ToString, "")
            If Itensdataset.Rows(i)("PDesconto").ToString <> "" Then
                ' The stored percentage is divided by 100 for FormatPercent, so 10 becomes 0.1 and
                ' shows as 10% with two decimals in the current culture. An empty value leaves the
                ' cell blank.
                grdProd.Rows(i).Cells("Desconto").Value = FormatPercent(Itensdataset.Rows(i)("PDesconto").ToString / 100)
            Else
                grdProd.Rows(i).Cells("Desconto").Value = ""
            End If
            grdProd.Rows(i).Cells("total").Value = FormatMoeda(Itensdataset.Rows(i)("Subtotal").ToString, "")

            Dim col = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value
            grdProd.Refresh()

        Next

        '----------------------------------------------------------
        'TOTALIZADORES
        '----------------------------------------------------------
        lblTotalServicos.Text = "0"
        ' Sums the totals of rows whose TipoItem is "09". With a String on the left and a number
        ' on the right, += adds numerically, so "0" plus 100 plus 50 gives "150".
        For r = 0 To grdProd.RowCount - 1
            If grdProd.Rows(r).Cells("TipoItem").FormattedValue.ToString = "09" Then
                lblTotalServicos.Text += grdProd.Rows(r).Cells("Total").FormattedValue.ToString * 1
            End If
        Next

        grdProd.Refresh()
        Application.DoEvents()

        ' The final total and discount come from the header, not from the rows, and the discount
        ' box is filled only when the discount is above zero.
        lblTotalFinal.Text = Format$(Importadataset.Rows(0)("TotalVenda").ToString * 1, "0.00")
        If Importadataset.Rows(0)("Desconto").ToString * 1 > 0 Then
            txtDesconto.Text = Format$(Importadataset.Rows(0)("Desconto").ToString * 1, "0.00")
        End If

        '---------------------------------------------------------------------------
        'CASO NAO ESTEJA EM MODO EDICAO DE PEDIDO
        '---------------------------------------------------------------------------
        If varEdicao = False Then
            ' In view mode, LblGravada stays visible, so DesabilitaControles below receives False
            ' as its first argument.
            LblGravada.Visible = True
            txtObservacao.Enabled = False
            txtDesconto.Enabled = False
            txtDescP.Enabled = False
            btnGravar.Enabled = False
            cboVendedor.Enabled = False

        Else
            ' In edit mode, the sale ID, the fiscal ID and the SEFAZ variables are cleared, which
            ' detaches the loaded items from the stored sale and its issued document. The document
            ' type returns to this store's configured default.
            lblID.Text = ""
            lblIDFiscalC.Text = ""
            LblPreVenda.Visible = False
            varProcurandoVenda = False

            '-----------------------------------------------------------------------------------------------------
            'SE CHECKAR AQUI PODE, O SISTEMA RETORNARA AO PADRAO DE VENDA ABERTA
            '-----------------------------------------------------------------------------------------------------
            varPadraoBD = f_Sobre.lblPadraoBD.Text

            '-----------------------------------------------------
            'NOVO TIPO DE OPERACAO
            '-----------------------------------------------------
            LblGravada.Visible = False
            cmdContigencia.Visible = False
            cboTipoNF.Text = Config_VeltaTia("VendaTipoDocumentoPadrao", cboTipoNF.Text, True, False, varVG_Empresa.CodigoLoja, "")
            cboTipoNF.Enabled = True

            NumeroNFCe()

            LblNumeroDoc.Text = "-"
            LblNFeEmitida.Text = "-"
            LblStatus.Text = ""
            lblChave.Text = ""

            varSEFAZ_TipoDoc = ""
            varSEFAZ_Retorno = ""
            varSEFAZ_Situacao = ""
            varSEFAZ_Mensagem = ""
            varSEFAZ_DataAutorizacao = ""

        End If

        '-----------------------------------------------------
        'CONTROLES
        '-----------------------------------------------------
        DesabilitaControles(Not LblGravada.Visible, True)

        '-----------------------------------------------------
        'ALTERAR DE FORMA
        '-----------------------------------------------------
        f_Pagamentos.lblValorTotal.Text = lblTotalFinal.Text
        f_Pagamentos.Show()
        f_Pagamentos.Select()
        f_Pagamentos.Procura_Pgtos("VDC-" & lblID.Text)
        Me.Select()

    End Function

    ''' <summary>
    ''' Returns the product code for a typed or scanned value, or "" when the input is blank or
    ''' nothing matches. Up to three queries run in turn, and the first that returns rows wins.
    ''' Among several rows, the one with the highest CodigoProduto is taken.
    ''' </summary>
    Function Procura_CodigoBarras(ByVal varCodigoBarras) As String
        Procura_CodigoBarras = ""
        Dim varCodigoBarras2 As String
        varCodigoBarras2 = varCodigoBarras
        Dim varPesoBalanca As Double
        Dim varFiltro
        Dim varCodigo13 As String = ""

        If Trim(varCodigoBarras) = "" Then
            Exit Function
        End If

        '----------------------------------------------------
        'CHECK CAPTURA SOMENTE BALANÇA
        '----------------------------------------------------
        varPesoBalanca = 1
        ' A 13-character code starting with the scale prefix carries a value in characters 8 to 12
        ' and the product in the first 7. For "2000123012509" with prefix "2", the value is
        ' 01250/100 + 0.0001 = 12.5001 and the search uses "2000123". The added 0.0001 keeps an
        ' embedded 1.00 apart from the default 1, which is the scale test below.
        If LeftPN(varCodigoBarras, 1) = varPrefBalanca And Len(varCodigoBarras) = 13 Then
            varPesoBalanca = (Mid(varCodigoBarras, 8, 5) * 1) / 100 + 0.0001
            varCodigoBarras = Mid(varCodigoBarras, 1, 7)
        End If

        If IsNumeric(varCodigoBarras) = True Then
            ' Numeric codes also match their 13-digit zero-padded form, so "789" finds a product
            ' listed as |0000000000789|. Barcodes are kept as a pipe-delimited list, hence the
            ' '%|code|%' pattern.
            varFiltro = " or CodigoBarras like CONCAT('%|', @codigo13, '|%') "
            varCodigo13 = Format((varCodigoBarras * 1), "0000000000000")
        End If

        Dim MySql As String
        MySql = "Select codigoproduto, precovenda, PrecoPromocao, DataEntradaPromocao, DataFimPromocao  from produtos where CodigoBarras like CONCAT('%|', @codigo, '|%') " & varFiltro & " Order by CodigoProduto desc"
        Dim i As Integer = 0
        ' Pass 0 searches the barcode list, pass 1 the product code and pass 2 the reference. i
        ' records the pass, and the loop ends on the first hit or after pass 2.
        Do While True

            Dim sqlAdaptador As MySqlDataAdapter = New MySqlDataAdapter(MySql, ADOCom)
            sqlAdaptador.SelectCommand.Parameters.AddWithValue("@codigo", CStr(varCodigoBarras))
            sqlAdaptador.SelectCommand.Parameters.AddWithValue("@codigo13", varCodigo13)
            sqlAdaptador.SelectCommand.Parameters.AddWithValue("@referencia", varCodigoBarras2)
            Dim sqlDataSet As DataTable = New DataTable
            sqlAdaptador.Fill(sqlDataSet)

            If sqlDataSet.Rows.Count > 0 Then
                Procura_CodigoBarras = sqlDataSet.Rows(0)("codigoproduto").ToString

                '------------------------------------------------------
                'INFORMA A QUANTIDADE CODIGO BALANÇA
                '------------------------------------------------------
                If varPesoBalanca <> 1 Then
                    ' The promotional price applies when PrecoPromocao is numeric and today lies
                    ' within both valid dates. The dates are compared as yyyyMMdd strings, whose
                    ' text order matches date order.
                    Dim varPreco As Double = sqlDataSet.Rows(0)("precovenda").ToString
                    If IsNumeric(sqlDataSet.Rows(0)("PrecoPromocao").ToString) Then
                        If IsDate(sqlDataSet.Rows(0)("DataEntradaPromocao").ToString) Then
                            If IsDate(sqlDataSet.Rows(0)("DataFimPromocao").ToString) Then
                                If Format(CDate(sqlDataSet.Rows(0)("DataEntradaPromocao").ToString), "yyyyMMdd") <= Format(System.DateTime.Now, "yyyyMMdd") Then
                                    If Format(CDate(sqlDataSet.Rows(0)("DataFimPromocao").ToString), "yyyyMMdd") >= Format(System.DateTime.Now, "yyyyMMdd") Then
                                        varPreco = sqlDataSet.Rows(0)("PrecoPromocao").ToString * 1
                                    End If
                                End If
                            ElseIf Format(CDate(sqlDataSet.Rows(0)("DataEntradaPromocao").ToString), "yyyyMMdd") <= Format(System.DateTime.Now, "yyyyMMdd") Then
                                ' With a valid start date but no valid end date, the promotional
                                ' price applies from the start date on. With no valid start date,
                                ' the regular price is kept.
                                varPreco = sqlDataSet.Rows(0)("PrecoPromocao").ToString * 1
                            End If
                        End If
                    End If
                    ' The embedded value is divided by the unit price to give the quantity:
                    ' 12.5001 at a price of 25.00 gives about 0.5, written into the current grid
                    ' row.
                    Dim varQuant As Double = varPesoBalanca / varPreco
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varQuant
                End If

                '-------------------------------
                'CASO TENTE 6 DIGITOS, MOSTRA
                '-------------------------------
                If i > 0 Then
                    ' A hit on pass 1 or 2 shows the searched value in the barcode cell in grey
                    ' italics, marking that it was not found in the barcode list.
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = varCodigoBarras
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Style.Font = New Font("Segoe UI", 10, FontStyle.Italic)
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Style.ForeColor = Color.DimGray
                End If
                Exit Do

            End If

            ' After the third miss, a checkout terminal clears the barcode cell and opens the
            ' not-registered dialog modally with the code. The function returns "" either way.
            If i = 2 Then
                If varCheckOut = True Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = ""
                    VendaProdnCadastrado.lblCodigo.Text = varCodigoBarras
                    VendaProdnCadastrado.ShowDialog()
                End If
                Exit Do
            End If

            '-----------------------------------------------------
            'CASO TENTE 6 DIGITOS, TENTA 13 DIGITOS 0 NA FRENTE
            '-----------------------------------------------------
            If i = 0 Then
                i = 1
                If IsNumeric(varCodigoBarras) Then
                    ' Numeric input is padded to six digits for the product-code search, so "42"
                    ' becomes "000042". This padded value is also what a later hit displays or a
                    ' final miss reports.
                    varCodigoBarras = (Format((varCodigoBarras * 1), "000000"))
                End If
                MySql = "Select codigoproduto, precovenda, PrecoPromocao, DataEntradaPromocao, DataFimPromocao from produtos where CodigoProduto = @codigo " & " Order by CodigoProduto desc"
            Else
                i = 2
                ' The reference search uses varCodigoBarras2, the input as first received, before
                ' scale truncation or padding.
                MySql = "Select codigoproduto, precovenda, PrecoPromocao, DataEntradaPromocao, DataFimPromocao from produtos where UReferencia = @referencia " & " Order by CodigoProduto desc"
            End If

        Loop

    End Function

End Class
