' Event handlers and helpers for the sales-entry form. They cover the item grid, the NFe/NFCe
' tabs, the installment (duplicata) grid, customer and cost-centre lookups, and printing of NFCe
' receipts. Most handlers read or write form controls and then pass work to other members of the
' partial class, such as Procura_Cliente, Procura_Transportadora and Calcula_AcrescimoRS. Customer
' and operation data move through the shared varTyCliente and varTyOperacao structures:
' Procura_ClientePCPF fills the customer, and Confere_Operacao then depends on its End_UF and
' PaisOrigem. Settings are read and written through Config_VeltaTia, keyed by name and by store
' code or "*". Lookups query MySQL through ADOCom with parameterised adapters.
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms
Imports System.IO

Partial Public Class f_Vendas_Add
    Inherits System.Windows.Forms.Form

#Region "Tabela ITENS"

    ''' <summary>
    ''' Pulls the user back to an unfinished item: if the row above the current one has an empty
    ''' Descricao, focus moves to column 3 of that row and editing starts. For example, with row 4
    ''' selected and row 3's Descricao blank, the cursor lands in row 3. Setting CurrentCell raises
    ''' this event again, so the check then repeats one row higher. Any exception, such as
    ''' CurrentRow being Nothing on an empty grid, is swallowed.
    ''' </summary>
    Private Sub grdProd_SelectionChanged(sender As Object, e As EventArgs) Handles grdProd.SelectionChanged
        Try
            If grdProd.CurrentRow.Index > 0 Then
                If grdProd.Rows(grdProd.CurrentRow.Index - 1).Cells("Descricao").FormattedValue.ToString = "" Then
                    grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index - 1).Cells(3)
                    grdProd.BeginEdit(True)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "NFe"


    Private Sub cmdTransportadora_Click(sender As Object, e As EventArgs) Handles cmdTransportadora.Click
        tabNFe.SelectedIndex = 0
    End Sub

    Private Sub cmdFaturas_Click(sender As Object, e As EventArgs) Handles cmdFaturas.Click
        tabNFe.SelectedIndex = 1
    End Sub

#End Region

#Region "DUPLICATAS"

    ''' <summary>
    ''' Normalises the edited cell by column name. The Valor cell is reset to 0 when its text is not
    ''' numeric and then reformatted through FormatMoeda. The Vencimento cell is rewritten through
    ''' Converte_Data. CodBarras is accepted as typed.
    ''' </summary>
    Private Sub grdVencimentos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdVencimentos.CellEndEdit

        Dim indcoluna As Integer
        indcoluna = e.ColumnIndex
        Dim varColuna As String
        varColuna = grdVencimentos.Columns(indcoluna).Name

        Select Case varColuna
            Case "CodBarras"
            Case "Valor"
                If Not IsNumeric(grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Valor").FormattedValue.ToString) Then
                    grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Valor").Value = 0
                End If
                grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Valor").Value = FormatMoeda(grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Valor").FormattedValue, "")
            Case "Vencimento"
                grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Vencimento").Value = Converte_Data(grdVencimentos.Rows(grdVencimentos.CurrentRow.Index).Cells("Vencimento").FormattedValue, 9999, False)
        End Select

        Calcula_Total_Duplicatas()
    End Sub

    Private Sub Calcula_Total_Duplicatas()

    End Sub

    Private Sub grdVencimentos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdVencimentos.KeyDown
        ' Deleting a row from the DataGridView control
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            ' The uncommitted new-row placeholder cannot be removed from a DataGridView, so Delete
            ' is ignored on it.
            If grdVencimentos.CurrentRow.IsNewRow Then
            Else
                grdVencimentos.Rows.Remove(grdVencimentos.CurrentRow)

                Calcula_Total_Duplicatas()
            End If
        End If
    End Sub

#End Region


#Region "Direcionar Para Tela"


    ''' <summary>
    ''' Double-clicking CodigoProduto or CodBarras passes that choice to Config_VeltaTia under
    ''' VendaTipoCodigoPadrao for the current store, with the fourth argument True, the same form
    ''' this file uses for its other saves. Double-clicking Estoque opens the inventory form.
    ''' </summary>
    Private Sub grdProd_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdProd.CellDoubleClick
        Dim indcoluna As Integer
        indcoluna = grdProd.CurrentCell.ColumnIndex
        Dim varColuna As String
        varColuna = grdProd.Columns(indcoluna).Name

        Select Case varColuna
            Case "CodigoProduto"
                Config_VeltaTia("VendaTipoCodigoPadrao", "CodigoProduto", True, True, varVG_Empresa.CodigoLoja, "")
            Case "CodBarras"
                Config_VeltaTia("VendaTipoCodigoPadrao", "CodigoBarras", True, True, varVG_Empresa.CodigoLoja, "")
            Case "Estoque"
                f_ProdutosInventarios.Show()
                f_ProdutosInventarios.Select()

        End Select
    End Sub

    ''' <summary>
    ''' The shared f_Clientes_Find instance is reused. varTela is assigned only after Show, so any
    ''' code in that form that runs during Show still sees the previous value.
    ''' </summary>
    Private Sub cmdFindTransp_Click(sender As Object, e As EventArgs) Handles cmdFindTransp.Click
        f_Clientes_Find.Show()
        f_Clientes_Find.varTela = "vendas_add_transp"
        f_Clientes_Find.Select()
    End Sub
#End Region

    ''' <summary>
    ''' Reveals the per-item tax columns and returns to the first tab, so the fields named in the
    ''' message can be edited by hand.
    ''' </summary>
    Private Sub cmdTXT_Click(sender As Object, e As EventArgs) Handles cmdTXT.Click
        grdProd.Columns("BaseICMSValor").Visible = True
        grdProd.Columns("ICMS").Visible = True
        grdProd.Columns("BaseST").Visible = True
        grdProd.Columns("ValorICMSST").Visible = True
        grdProd.Columns("ValorIPI").Visible = True
        tab1.SelectedIndex = 0

        MsgBox("Edição manual dos campos : " + vbNewLine + " - % do ICMS Normal diferenciado " + vbNewLine + " - valor de ICMS Substituição " + vbNewLine + " - valor de IPI.", vbInformation, "Aviso")
    End Sub

    ''' <summary>
    ''' Loads the operation named by lblCodigoOperacao into varTyOperacao. It returns False through
    ''' the function-name assignment unless the row supplies CFOP_N, CFOP_ST, Descricao and TipoES.
    ''' Those four fields are cleared first, so a missing operation row leaves them blank and the
    ''' check at the end reports the problem.
    ''' </summary>
    Private Function Confere_Operacao() As Boolean
        Confere_Operacao = False

        varTyOperacao.CFOP_N = ""
        varTyOperacao.CFOP_ST = ""
        varTyOperacao.Descricao = ""
        varTyOperacao.TipoES = ""

        Dim strSQL As String
        strSQL = "Select * from operacoes Where Codigo = @Codigo;"
        Dim Adaptador As New MySqlDataAdapter(strSQL, ADOCom)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Codigo", lblCodigoOperacao.Text)
        Dim TabelaP As New DataTable
        Adaptador.Fill(TabelaP)

        If TabelaP.Rows.Count > 0 Then
            varTyOperacao.Descricao = TabelaP.Rows(0)("NaturezaOperacao").ToString
            varTyOperacao.TipoES = TabelaP.Rows(0)("TipoES").ToString
            varTyOperacao.TipoNF = TabelaP.Rows(0)("TipoNF").ToString
            varTyOperacao.GeraCaixa = TabelaP.Rows(0)("GeraCaixa").ToString
            varTyOperacao.MovEstoque = TabelaP.Rows(0)("MovEstoque").ToString
            varTyOperacao.TributaNF = TabelaP.Rows(0)("TributarNFe").ToString

            ' Uses the in-state CFOP columns for operation "001", for a customer in the company's
            ' UF, or when the customer has no UF. Otherwise it uses the interstate "I" columns.
            ' For example, company UF "SP", customer UF "RJ" and operation "002" read CodigoICFOP
            ' and its siblings.
            If lblCodigoOperacao.Text = "001" Or varTyCliente.End_UF = varVG_Empresa.UF Or varTyCliente.End_UF = "" Then
                varTyOperacao.CFOP_N = TabelaP.Rows(0)("CodigoCFOP").ToString
                varTyOperacao.CFOP_ST = TabelaP.Rows(0)("CodigoCFOPST").ToString
                varTyOperacao.CFOP_PA_N = TabelaP.Rows(0)("CodigoCFOPPP").ToString
                varTyOperacao.CFOP_PA_ST = TabelaP.Rows(0)("CodigoCFOPSTPP").ToString
            Else
                varTyOperacao.CFOP_N = TabelaP.Rows(0)("CodigoICFOP").ToString
                varTyOperacao.CFOP_ST = TabelaP.Rows(0)("CodigoICFOPST").ToString
                varTyOperacao.CFOP_PA_N = TabelaP.Rows(0)("CodigoICFOPPP").ToString
                varTyOperacao.CFOP_PA_ST = TabelaP.Rows(0)("CodigoICFOPSTPP").ToString

                ' A customer whose PaisOrigem is "Uruguai" overrides all four CFOP fields with
                ' "7102" and TributaNF with "0", whatever the operation row holds.
                If varTyCliente.PaisOrigem = "Uruguai" Then
                    varTyOperacao.CFOP_N = "7102"
                    varTyOperacao.CFOP_ST = "7102"

                    varTyOperacao.CFOP_PA_N = "7102"
                    varTyOperacao.CFOP_PA_ST = "7102"

                    varTyOperacao.TributaNF = "0"
                End If

            End If
            ' For operations "035" and "036" TributaNF is then replaced by the store-wide
            ' NFe-TributaManifesto setting, which defaults to "0".

            If lblCodigoOperacao.Text = "035" Or lblCodigoOperacao.Text = "036" Then
                varTyOperacao.TributaNF = Config_VeltaTia("NFe-TributaManifesto", "0", False, False, "*", "")
            End If

            varTyOperacao.NFReferenciada = TabelaP.Rows(0)("ExigeNFReferenciada").ToString
        End If

        If varTyOperacao.CFOP_N = "" Or varTyOperacao.CFOP_ST = "" Or varTyOperacao.Descricao = "" Or varTyOperacao.TipoES = "" Then
            MsgBox("Problemas com o cadastro da operação.", MsgBoxStyle.Information, "Aviso")
        Else
            ' Operations "049" and "050", and any operation where txtOperacao has been revealed by
            ' double-clicking lblOperacao, replace the label with the user's trimmed free text
            ' before returning True.
            If lblCodigoOperacao.Text = "049" Or lblCodigoOperacao.Text = "050" Then
                lblOperacao.Text = Trim(txtOperacao.Text)
            End If
            If txtOperacao.Visible = True Then
                lblOperacao.Text = Trim(txtOperacao.Text)
            End If
            Return True
        End If

    End Function

    Private Sub txtTransportadora_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTransportadora.KeyPress
        ' Enter moves focus to txtPlaca. Leaving this box fires LostFocus, so
        ' Procura_Transportadora also runs on Enter.
        If e.KeyChar = vbCr Then
            txtPlaca.Select()
        End If
    End Sub

    Private Sub txtTransportadora_LostFocus(sender As Object, e As EventArgs) Handles txtTransportadora.LostFocus
        Procura_Transportadora()
    End Sub

    ''' <summary>
    ''' Refills the NFe printer list with the installed printers and then shows the saved
    ''' NFe-ImpressoraPadrao name, which appears as text even when that printer is no longer
    ''' installed. tabNFe switches to index 2 only at the end. cboImpNFe_SelectedIndexChanged saves
    ''' only while that tab is selected, so loading the saved name here does not write it back.
    ''' </summary>
    Private Sub cmdConfig_Click(sender As Object, e As EventArgs) Handles cmdConfig.Click
        Dim iImpressoras As Integer
        Dim ImpressorasInstaladas As Printing.PrinterSettings.StringCollection
        ImpressorasInstaladas = Printing.PrinterSettings.InstalledPrinters

        cboImpNFe.Items.Clear()

        For iImpressoras = 0 To ImpressorasInstaladas.Count - 1
            cboImpNFe.Items.Add(ImpressorasInstaladas(iImpressoras))
        Next

        cboImpNFe.Text = Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", "")

        txtObsNFe.Text = Config_VeltaTia("NFe-ObservacaoFixa", "", False, False, "*", "")

        cboConector.Text = "Versão PN"
        cboXML.Text = "4.00"

        tabNFe.SelectedIndex = 2
    End Sub

    ''' <summary>
    ''' Rejects, case-insensitively, any chosen path that contains "migrate" or any space, and
    ''' clears the label. For example, "C:\Notas Fiscais" is refused. Only an accepted path is saved
    ''' as NFe-PatchSave.
    ''' </summary>
    Private Sub cmdFindFolder_Click(sender As Object, e As EventArgs) Handles cmdFindFolder.Click
        If fbd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            LblCaminhoNFe.Text = fbd.SelectedPath

            If InStr(LCase(LblCaminhoNFe.Text), "migrate") <> 0 Then
                MsgBox("O caminho : '" & LblCaminhoNFe.Text & "' não pode ser utilizado." & vbCrLf & "Selecione uma pasta com nome diferente de migrate.", vbInformation, "Aviso")
                LblCaminhoNFe.Text = ""
                Exit Sub
            End If

            If InStr(LCase(LblCaminhoNFe.Text), " ") <> 0 Then
                MsgBox("O nome da pasta para salvar documentos não pode conter espaços." & vbCrLf & "Selecione uma pasta com nome diferente.", vbInformation, "Aviso")
                LblCaminhoNFe.Text = ""
                Exit Sub
            End If

            Config_VeltaTia("NFe-PatchSave", LblCaminhoNFe.Text, False, True, "*", "")
        End If
    End Sub

    ''' <summary>
    ''' This is the only place in this file that reveals txtOperacao, and it does so only for the
    ''' "Devolução a Fornecedor" operation. Confere_Operacao then copies its text into this label.
    ''' </summary>
    Private Sub lblOperacao_DoubleClick(sender As Object, e As EventArgs) Handles lblOperacao.DoubleClick
        If lblOperacao.Text = "Devolução a Fornecedor" Then
            txtOperacao.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Saves the NFCe printer only when cboTipoNF index 0 is selected and tab1 is on index 2, so
    ''' list changes made elsewhere are not stored.
    ''' </summary>
    Private Sub cboImpNFCe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboImpNFCe.SelectedIndexChanged
        If cboTipoNF.SelectedIndex = 0 And tab1.SelectedIndex = 2 Then
            Config_VeltaTia("NFCe-ImpressoraPadrao", cboImpNFCe.Text, True, True, "*", "")
        End If
    End Sub

    Private Sub chkTributar_CheckedChanged(sender As Object, e As EventArgs) Handles chkTributar.CheckedChanged
        ' CheckState converts to 0 (Unchecked), 1 (Checked) or 2 (Indeterminate). That digit is
        ' stored as NFe-TributaManifesto, the value Confere_Operacao reads for operations "035"
        ' and "036".
        Config_VeltaTia("NFe-TributaManifesto", CStr(CInt(chkTributar.CheckState)), False, True, "*", "")
    End Sub

    ''' <summary>
    ''' Runs Empresa_Chave_Acesso and then reads NFe-ChaveAcesso for the current store. An empty
    ''' result is reported as failure.
    ''' </summary>
    Private Sub cmdChaveAcesso_Click(sender As Object, e As EventArgs) Handles cmdChaveAcesso.Click
        Empresa_Chave_Acesso()
        Dim ChaveAcesso As String
        ChaveAcesso = Config_VeltaTia("NFe-ChaveAcesso", "", False, False, varVG_Empresa.CodigoLoja, "")

        If ChaveAcesso <> "" Then
            MsgBox("Chave de acesso atualizada com sucesso." & vbNewLine & ChaveAcesso, vbInformation, "Aviso")
        Else
            MsgBox("Não foi possível encontrar sua chave de acesso.", vbCritical, "Aviso")
        End If

        Dim TesteCST As String
        TesteCST = Config_VeltaTia("NFe-CST-NaoTributavel", "090", False, False, "*", "")
    End Sub

    Private Sub cboImpNFe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboImpNFe.SelectedIndexChanged
        ' All three conditions must hold: NFe type selected, the configuration tab open and a
        ' non-empty name.
        If cboTipoNF.SelectedIndex = 1 And tabNFe.SelectedIndex = 2 And cboImpNFe.Text <> "" Then
            Config_VeltaTia("NFe-ImpressoraPadrao", cboImpNFe.Text, True, True, "*", "")
        End If
    End Sub

    ''' <summary>
    ''' The salesperson name is the combo text before the "◘" marker, trimmed, so "JOAO   ◘12" gives
    ''' "JOAO". Without the marker, InStr returns 0 and Mid gets length -1, which throws. The
    ''' exception is caught, and lblVendedor keeps its previous text.
    ''' </summary>
    Private Sub cboVendedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendedor.SelectedIndexChanged
        Procura_Vendedor(cboVendedor.Text)

        Try
            lblVendedor.Text = Trim(Mid(cboVendedor.Text, 1, InStr(cboVendedor.Text, "◘") - 1))
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Imprime_NFCe_Cont()
        Dim varSerie As String = "1"

        If IsNumeric(varGSerieNFCe) Then
            If varGSerieNFCe * 1 > 1 Then
                varSerie = varGSerieNFCe * 1
            End If
        End If

        ' Prints the contingency NFCe and then sets the varSEFAZ_* globals that
        ' Grava_Atualizacao_SEFAZ records, with situation "CT" and "-" in place of an empty return
        ' message. Cancelar runs last, after the record is written.
        Imprime_XML_NFCeContigencia(LblNumeroDoc.Text)

        lblChave.Text = "Contigencia"

        varSEFAZ_TipoDoc = "NFCe"
        If varSEFAZ_Retorno = "" Then varSEFAZ_Retorno = "-"
        varSEFAZ_Situacao = "CT"

        Grava_Atualizacao_SEFAZ()

        Cancelar()
    End Sub

#Region "Link"
    ''' <summary>
    ''' With varTipoCaixaPDV "Outros" it opens the demonstrative cash form. Otherwise the cash code
    ''' is copied into f_Caixa_FD_Cad.lblCaixaCod before Procura_Caixa and Processa_Caixa run on
    ''' that form.
    ''' </summary>
    Private Sub LblCaixa_Click(sender As Object, e As EventArgs) Handles LblCaixa.Click
        If varTipoCaixaPDV = "Outros" Then
            f_CaixaDemonstrativo_Add.Show()
            f_CaixaDemonstrativo_Add.Select()
        Else
            f_Caixa_FD_Cad.Show()
            f_Caixa_FD_Cad.lblCaixaCod.Text = LblCaixa.Text
            f_Caixa_FD_Cad.Procura_Caixa()
            f_Caixa_FD_Cad.Processa_Caixa()
            f_Caixa_FD_Cad.Select()
        End If
    End Sub

    Private Sub LblCaixa_MouseHover(sender As Object, e As EventArgs) Handles LblCaixa.MouseHover
        LblCaixa.ForeColor = Color.Yellow
        Me.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub

    ''' <summary>
    ''' Restores the colour that matches the cash type: the title colour for "PDV", Bisque for
    ''' anything else.
    ''' </summary>
    Private Sub LblCaixa_MouseLeave(sender As Object, e As EventArgs) Handles LblCaixa.MouseLeave
        If varTipoCaixaPDV = "PDV" Then
            LblCaixa.ForeColor = lblTitulo.ForeColor
        Else
            LblCaixa.ForeColor = Color.Bisque
        End If


        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region

#Region "Valor Final -Despesas"
    ''' <summary>
    ''' Only numeric text is copied to lblAcrescimo and recalculated. Anything else leaves the
    ''' previous surcharge in place.
    ''' </summary>
    Private Sub txtOutrasDespesas_LostFocus(sender As Object, e As EventArgs) Handles txtOutrasDespesas.LostFocus
        If IsNumeric(txtOutrasDespesas.Text) Then
            lblAcrescimo.Text = txtOutrasDespesas.Text
            Calcula_AcrescimoRS()
        End If
    End Sub
#End Region

#Region "Documentos - CPF"
    ''' <summary>
    ''' The typed CPF is captured before the form is reset, because the reset clears txtCPF.
    ''' varTyCliente is replaced by a new tyClientes and its fields are blanked. A blank CPF
    ''' therefore leaves no customer selected.
    ''' </summary>
    Private Sub Procura_ClientePCPF()
        Dim varCPF As String = txtCPF.Text

        Dim ey As New tyClientes
        varTyCliente = ey

        lblCliente.Text = ""
        txtCPF.Text = ""
        txtCliente.Text = ""
        LblIdCliente.Text = ""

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

        If Trim(varCPF) = "" Then Exit Sub

        ' The CPF is formatted by FormataCPFCNPJ with "." replaced by ",", and that exact text is
        ' matched against clientes.CPF. Only the first matching code is used, and it is loaded
        ' with address 1.
        txtCPF.Text = FormataCPFCNPJ(varCPF, True).Replace(".", ",")
        Dim strSQL As String

        strSQL = "Select codigo from clientes where CPF = @CPF "
        Dim Adaptador As New MySqlDataAdapter(strSQL, ADOCom)
        Adaptador.SelectCommand.Parameters.AddWithValue("@CPF", txtCPF.Text)
        Dim TabelaP As New DataTable
        Adaptador.Fill(TabelaP)

        If TabelaP.Rows.Count > 0 Then
            txtCliente.Text = TabelaP.Rows(0)("codigo").ToString
            Procura_Cliente(1)
        End If
    End Sub

    ''' <summary>
    ''' Enter and LostFocus both call the lookup, so pressing Enter and then leaving the box runs it
    ''' twice. Each run starts from a cleared customer.
    ''' </summary>
    Private Sub txtCPF_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCPF.KeyPress
        If e.KeyChar = vbCr Then
            Procura_ClientePCPF()
        End If
    End Sub

    Private Sub txtCPF_LostFocus(sender As Object, e As EventArgs) Handles txtCPF.LostFocus
        Procura_ClientePCPF()
    End Sub

    ''' <summary>
    ''' Maps the zero-based combo index to Procura_Cliente's address number, so index 0 becomes 1.
    ''' It is skipped while varProcurandoCliente is True, so changes to the combo during a customer
    ''' lookup do not start another lookup.
    ''' </summary>
    Private Sub cboEndereco_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEndereco.SelectedIndexChanged
        If cboEndereco.SelectedIndex >= 0 And varProcurandoCliente = False Then
            Procura_Cliente(cboEndereco.SelectedIndex + 1)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Requires a loaded customer. The customer code is passed to f_ContasR_Add and both date
    ''' filters are unchecked before Processa_ContasAberto runs, so the listing is not limited by
    ''' date.
    ''' </summary>
    Private Sub cmdAberto_Click(sender As Object, e As EventArgs) Handles cmdAberto.Click
        If lblCliente.Text = "" Then
            MsgBox("Selecione um cliente.", vbInformation, "Aviso")
            Exit Sub
        End If

        f_ContasR_Add.txtCliente.Text = txtCliente.Text
        f_ContasR_Add.Procura_Cliente()
        f_ContasR_Add.cmdDate.Checked = False
        f_ContasR_Add.cmdDataFim.Checked = False

        f_ContasR_Add.Show()
        f_ContasR_Add.Select()
        f_ContasR_Add.Processa_ContasAberto()
        f_ContasR_Add.Show()
        f_ContasR_Add.Select()

    End Sub

    Private Sub ImprimeHTMLBema()
        Imprime_NFCe_HTML("C:\ccprocNFCe.xml", False)

        Dim WebKit1 As New WebKit.WebKitBrowser

        WebKit1.PageSettings.Margins.Top = 0
        WebKit1.PageSettings.Margins.Left = 0
        WebKit1.PageSettings.Margins.Right = 0
        WebKit1.PageSettings.Margins.Bottom = 0

        WebKit1.Name = "tes"
        WebKit1.Height = 2
        WebKit1.Width = 2
        WebKit1.Visible = True
        Me.Controls.Add(WebKit1)

        Dim ArquivoImprimir As String
        ArquivoImprimir = AFuncoes.App_Path & "\Relatorios\Fiscal\Rel-NFCe.html"

        WebKit1.Navigate("file:///" & ArquivoImprimir.Replace("\", "/").Replace(" ", "%20"))

        WebKit1.Refresh()
        Application.DoEvents()
        AFuncoes.TempoMilisec(150, True)

        WebKit1.Print()
        AFuncoes.TempoMilisec(500, True)

        WebKit1.Dispose()
    End Sub

    ''' <summary>
    ''' Shows f_WebKit and pauses for one second before assigning the file and printing, then closes
    ''' the form.
    ''' </summary>
    Private Sub Imprime_NFCe_HtmlWkObject()
        Dim ArquivoImprimir As String
        ArquivoImprimir = AFuncoes.App_Path & "\Relatorios\Fiscal\Rel-NFCe.html"

        f_WebKit.Show()
        Application.DoEvents()
        AFuncoes.TempoMilisec(1000, True)

        f_WebKit.varArquivo = ArquivoImprimir

        f_WebKit.Imprimir(False)

        f_WebKit.Close()
    End Sub

    ''' <summary>
    ''' Builds an NFCe PDF from C:\color\nfe.xml. The centred logo file is checked second, so it
    ''' wins when both logo files exist. If neither exists, the header variable keeps the enum's
    ''' default, the member with value 0.
    ''' </summary>
    Private Sub picIcone_Click(sender As Object, e As EventArgs) Handles picIcone.Click
        Dim ArquivoImprimir As String
        ArquivoImprimir = AFuncoes.App_Path & "\Relatorios\PDF2-Modelo.html"

        Dim FormPDF As New Veltatia_PDF_Form
        Dim NFeNet As New NFe_VeltaTia

        NFeNet.Conector.Path_DocumentoXML = "C:\color\nfe.xml"
        NFeNet.LeiaXML("")

        NFeNet.MargemEsquerda = Config_VeltaTia("NFCe-MargemEsquerda", "0", True, False, "*", "")

        Dim NFe_VeltaTia_TipoCabechalhoNFCe As NFe_VeltaTia.TipoCabechalhoNFCe
        If File.Exists(Path_Local(AFuncoes.App_Path() & "\Relatorios\imagens\Rel-NFCe.jpg")) Then
            NFeNet.PathLogoCliente = AFuncoes.App_Path() & "\Relatorios\imagens\Rel-NFCe.jpg"
            NFe_VeltaTia_TipoCabechalhoNFCe = NFe_VeltaTia.TipoCabechalhoNFCe.LogoEsquerdo
        End If

        If File.Exists(Path_Local(AFuncoes.App_Path() & "\Relatorios\imagens\Rel-NFCeC.jpg")) Then
            NFeNet.PathLogoCliente = AFuncoes.App_Path() & "\Relatorios\imagens\Rel-NFCeC.jpg"
            NFe_VeltaTia_TipoCabechalhoNFCe = NFe_VeltaTia.TipoCabechalhoNFCe.LogoCenter
        End If

        NFeNet.GeraNFCePDF(NFe_VeltaTia_TipoCabechalhoNFCe, False)

    End Sub

    ''' <summary>
    ''' Same reuse pattern as cmdFindTransp: the shared find form is shown and then told which
    ''' screen opened it.
    ''' </summary>
    Private Sub cmdCCFind_Click(sender As Object, e As EventArgs) Handles cmdCCFind.Click
        f_Caixa_CC_Find.Show()
        f_Caixa_CC_Find.varTela = "Vendas"
        f_Caixa_CC_Find.Select()
    End Sub

    Private Sub txtCCusto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCCusto.KeyDown
        If e.KeyCode = Keys.Enter Then
            Procura_CCusto()
        End If
    End Sub

    Private Sub txtCCusto_LostFocus(sender As Object, e As EventArgs) Handles txtCCusto.LostFocus
        Procura_CCusto()
    End Sub

#Region "Relacionamento"
    ''' <summary>
    ''' Clears the description first, so an unknown code leaves it blank. Numeric input is
    ''' reformatted by PNFormataSubGrupo before the lookup. Enter and LostFocus both call it.
    ''' </summary>
    Public Sub Procura_CCusto()
        lblCentroCusto.Text = ""
        If txtCCusto.Text = "" Then Exit Sub

        If IsNumeric(txtCCusto.Text) Then
            txtCCusto.Text = PNFormataSubGrupo(txtCCusto.Text)
        End If

        Dim strSQL As String
        strSQL = "Select * from centrocusto Where Codigo = @Codigo;"
        Dim Adaptador As New MySqlDataAdapter(strSQL, ADOCom)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Codigo", txtCCusto.Text)
        Dim TabelaC As New DataTable
        Adaptador.Fill(TabelaC)

        If TabelaC.Rows.Count > 0 Then
            lblCentroCusto.Text = TabelaC.Rows(0)("Descricao").ToString
        End If
    End Sub

    ''' <summary>
    ''' Lists dependants, meaning clientes_rel rows with TipoDR 'D' whose CodigoMestre is the
    ''' current customer. The frame stays hidden unless at least one row is found. Item 0 is blank,
    ''' and each entry is Nome plus 50 spaces plus "·" plus CodigoFilho; for example "Ana" with
    ''' child "00012" becomes "Ana" + 50 spaces + "·00012".
    ''' </summary>
    Private Sub Procura_Relacionamento()
        Dim TabelaR As New DataTable
        Dim Adaptador As MySqlDataAdapter
        Dim strSQL As String = " "
        Dim whr As String = " "
        Dim CorFoCl As String = " "
        Dim Juncao As String = " "
        Dim Ordem As String = " "

        fraDep.Visible = False


        CorFoCl = "  "

        whr = whr & " TipoDR = 'D' and CodigoMestre = @CodigoMestre "

        strSQL = "Select * " & CorFoCl & " from clientes_rel "

        strSQL = strSQL & Juncao & " Where " & whr & Ordem


        Adaptador = New MySqlDataAdapter(strSQL, ADOCom)
        Adaptador.SelectCommand.Parameters.AddWithValue("@CodigoMestre", txtCliente.Text)
        Adaptador.Fill(TabelaR)

        cboDependente.Items.Clear()
        cboDependente.Items.Add("")

        For iProc = 0 To TabelaR.Rows.Count - 1
            fraDep.Visible = True

            cboDependente.Items.Add(TabelaR.Rows(iProc)("Nome").ToString + Space(50) + "·" + TabelaR.Rows(iProc)("CodigoFilho").ToString)

        Next
    End Sub
#End Region
    ''' <summary>
    ''' Index 1 switches to the installments tab and rebuilds grdVencimentos from f_Pagamentos,
    ''' skipping rows without a due date. Dates are parsed with CDate in the current culture and
    ''' rewritten as dd/MM/yyyy. The first two columns are left empty. Index 0 clears the grid, and
    ''' any other index leaves it unchanged.
    ''' </summary>
    Private Sub cboPagamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPagamento.SelectedIndexChanged
        If cboPagamento.SelectedIndex = 1 Then
            tabNFe.SelectedIndex = 1

            grdVencimentos.Rows.Clear()

            Dim Vencimento As String = ""
            Dim Valor As String = ""

            For i = 0 To f_Pagamentos.grdVencimentos.Rows.Count - 1
                If f_Pagamentos.grdVencimentos.Rows(i).Cells("Vencimento").FormattedValue.ToString <> "" Then
                    Vencimento = Format(CDate(f_Pagamentos.grdVencimentos.Rows(i).Cells("Vencimento").FormattedValue.ToString), "dd/MM/yyyy")
                    Valor = f_Pagamentos.grdVencimentos.Rows(i).Cells("ValorPrazo").FormattedValue.ToString
                    grdVencimentos.Rows.Add("", "", Vencimento, Valor)
                End If
            Next

        End If

        If cboPagamento.SelectedIndex = 0 Then
            grdVencimentos.Rows.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Stores the text under NFe-ObservacaoFixa, the same key cmdConfig reads into txtObsNFe.
    ''' </summary>
    Private Sub cmdGravaObsFixa_Click(sender As Object, e As EventArgs) Handles cmdGravaObsFixa.Click
        Config_VeltaTia("NFe-ObservacaoFixa", txtObsNFe.Text, False, True, "*", "")
        MsgBox("Mensagem adicional gravada.", vbInformation, "Aviso")
    End Sub

    ''' <summary>
    ''' Any change to the plate or the departure date marks the transport data as edited through the
    ''' shared varTranspEditado flag.
    ''' </summary>
    Private Sub txtPlaca_TextChanged(sender As Object, e As EventArgs) Handles txtPlaca.TextChanged
        varTranspEditado = True
    End Sub

    Private Sub cmdDataSaida_ValueChanged(sender As Object, e As EventArgs) Handles cmdDataSaida.ValueChanged
        varTranspEditado = True
    End Sub


End Class
