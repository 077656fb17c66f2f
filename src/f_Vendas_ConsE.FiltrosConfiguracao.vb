' Handles the filter, lookup, printing and settings controls of the sales query form. Product,
' supplier, cost centre and salesperson lookups fill a code textbox and a description label.
' Changes to the date checkboxes, the group grid or the payment choice rerun the Processa_*
' routines of the class. The salesperson filter and the group or payment filters clear each other.
' Printing copies grdProd2 into an Excel template, and the settings tab stores cost choices
' through Config_VeltaTia. Two hidden buttons, shown by double-clicking the icon, rewrite the
' selected sale in vendac.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Management
Imports System.Drawing.Printing
Partial Public Class f_Vendas_ConsE
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------------------------------GRUPOS-----------------------------------------------------------------------------------------------
    'Filtro por grupos internos
    Private Sub grdG_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdG.CellContentDoubleClick
        ' The column is matched by its header text, not its name, so renaming the header breaks
        ' the check.
        Dim varNumcelula As Integer = e.ColumnIndex
        Dim varGrid As Object
        varGrid = sender
        Dim varNomeColuna As String
        varNomeColuna = varGrid.Columns(varNumcelula).HeaderText
        'CodigoGrupo
        If varNomeColuna = "Grupo" Then
            ' The code is read from the current row, not from e.RowIndex. An empty CodigoGrupo
            ' cell does nothing.
            If sender.Rows(sender.CurrentRow.Index).Cells("CodigoGrupo").FormattedValue.ToString <> "" Then
                ' The group code is set only while Processa_Vendas_Prod runs. After the product
                ' tab (index 3) is shown, the textbox is cleared and Procura_GrupoInt runs again,
                ' so the group filter is not left applied to later queries.
                txtGrupoInterno.Text = sender.Rows(sender.CurrentRow.Index).Cells("CodigoGrupo").FormattedValue.ToString
                Procura_GrupoInt()
                Processa_Vendas_Prod()
                tab1.SelectedIndex = 3
                txtGrupoInterno.Text = ""
                Procura_GrupoInt()
            End If
        End If
    End Sub
    ''' <summary>
    ''' A time change reruns the grouped query only when the matching date checkbox is on: start
    ''' time goes with cmdDataIni, end time with cmdDataFim.
    ''' </summary>
    Private Sub dtHoraIni_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtHoraIni.ValueChanged
        If cmdDataIni.Checked = True Then
            Processa_VendasG()
        End If
    End Sub
    Private Sub dtHoraFim_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtHoraFim.ValueChanged
        If cmdDataFim.Checked = True Then
            Processa_VendasG()
        End If
    End Sub
    Private Sub cmdImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImprimir.Click
        Imprime_Produtos()
    End Sub
    Private Sub Imprime_Produtos()
        ' When a printer name is configured, it becomes the default printer before Excel starts.
        ' PrintOut below passes no printer, so the job goes to that default.
        Dim varNomeImp As String
        varNomeImp = Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", "")
        If varNomeImp <> "" Then
            Call DefineImpressoraPadrao(varNomeImp)
        End If
        ' Processes pending window messages before the Excel automation blocks the UI thread.
        Application.DoEvents()
        Dim ExcelApp As New Microsoft.Office.Interop.Excel.Application
        ExcelApp.Visible = False
        'Carrega o modelo
        Dim wb As Microsoft.Office.Interop.Excel.Workbook
        ' The template is opened read-only (third argument), and wb.Close(False) discards the
        ' edits, so the template file on disk keeps its original content.
        wb = ExcelApp.Workbooks.Open(App_Path() & "\docs\VendaProdutos.xlsx", , True)
        Dim ws As Microsoft.Office.Interop.Excel.Worksheet
        ws = wb.Worksheets("sheet1")
        '------------------------------------------------------------Cabecalho Principal--------------------------------------------------------------------------------------------------
        ws.Cells(2, 4) = varVG_Empresa.NomeFantasia
        ws.Cells(3, 4) = varVG_Empresa.End_Rua + ", " & varVG_Empresa.End_Numero
        ws.Cells(4, 4) = "Telefone : " & varVG_Empresa.Telefone
        'DatasReferencia
        If cmdDataIni.Checked = True Then
            ' Unchecked date boxes print "---" instead of a date, matching a query run without
            ' that bound.
            ws.Cells(6, 10) = "De : " & Format(cmdDataIni.Value, "dd/MM/yyyy")
        Else
            ws.Cells(6, 10) = "De : ---"
        End If
        If cmdDataFim.Checked = True Then
            ws.Cells(7, 10) = "Até : " & Format(cmdDataFim.Value, "dd/MM/yyyy")
        Else
            ws.Cells(7, 10) = "Até : ---"
        End If
        '------------------------------------------------------produtos-------------------------------------------------------------
        For varI As Integer = 1 To grdProd2.RowCount - 1
            If varI > 2 Then
                ws.Rows(9 + varI).Insert()
            End If
            ' The leading apostrophe makes Excel store the value as text, so leading zeros in
            ' codes such as 000042 are kept.
            ws.Cells(9 + varI, 2) = "'" & grdProd2.Rows(varI - 1).Cells("CodigoProduto2").FormattedValue.ToString
            ws.Cells(9 + varI, 4) = "'                  " & grdProd2.Rows(varI - 1).Cells("CodigoBarras2").FormattedValue.ToString
            ws.Cells(9 + varI, 5) = grdProd2.Rows(varI - 1).Cells("Descricao2").FormattedValue.ToString
            ws.Cells(9 + varI, 6) = grdProd2.Rows(varI - 1).Cells("Estoque").FormattedValue.ToString.Replace(",", ".")
            ws.Cells(9 + varI, 7) = grdProd2.Rows(varI - 1).Cells("Quantidade2").FormattedValue.ToString.Replace(",", ".")
            ws.Cells(9 + varI, 8) = grdProd2.Rows(varI - 1).Cells("Unidade2").FormattedValue.ToString
            ws.Cells(9 + varI, 9) = grdProd2.Rows(varI - 1).Cells("ValorUnitario2").FormattedValue.ToString
            ws.Cells(9 + varI, 10) = grdProd2.Rows(varI - 1).Cells("Subtotal2").FormattedValue.ToString
        Next
        'Fim do Processo de Impressao
        ws.PrintOut(, , 1, , , , True)
        wb.Close(False)
        ExcelApp.Quit()
        releaseObject(ExcelApp)
        releaseObject(wb)
        releaseObject(ws)
    End Sub
    Private Sub cmdProdutosFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProdutosFind.Click
        f_Produtos_Find.varTela = "vendasce"
        f_Produtos_Find.ShowDialog()
        f_Produtos_Find.Select()
    End Sub
    Public Sub Procura_Produto()
        lblProduto.Text = ""
        Dim varCodigo As String
        varCodigo = txtProduto.Text
        ' Numeric input is padded to six digits and written back, so "42" becomes "000042".
        ' Non-numeric text is searched as typed. Empty input leaves the label blank.
        If IsNumeric(varCodigo) Then
            varCodigo = Format(varCodigo * 1, "000000")
        End If
        txtProduto.Text = varCodigo
        If varCodigo = "" Then
            Exit Sub
        End If
        Dim varSql As String
        varSql = "Select produtos.* from produtos Where CodigoProduto = @CodigoProduto;"
        Dim ADOTabela As New MySqlDataAdapter(varSql, ADOCom)
        ADOTabela.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varCodigo)
        Dim dt As New DataTable()
        ADOTabela.Fill(dt)
        If dt.Rows.Count > 0 Then
            lblProduto.Text = dt.Rows(0).Item("Descricao").ToString
        End If
    End Sub
    ''' <summary>
    ''' Runs on Enter as well as on focus loss, so pressing Enter and then leaving the box looks the
    ''' product up twice.
    ''' </summary>
    Private Sub txtProduto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProduto.KeyPress
        If e.KeyChar = Chr(13) Then
            Procura_Produto()
        End If
    End Sub

    Private Sub txtProduto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProduto.LostFocus
        Procura_Produto()
    End Sub
    '-----------------------------------------------------------------------------VENDENDORES PRODUTOS------------------------------------------------------------------------
    Private Sub cboVendedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendedor.SelectedIndexChanged
        Procura_Vendedor(cboVendedor.Text)
        ' Picking a salesperson resets the group and payment filters. lblGrupo_TextChanged and
        ' cboPgtos_SelectedIndexChanged do the reverse.
        If cboVendedor.Text <> "" Then
            lblGrupo.Text = ""
            txtGrupoInterno.Text = ""
            cboPgtos.Text = "Todas"
        End If
    End Sub
    Private Sub Carrega_Vendedores()
        '----------------------------------carrega vendedores
        Dim varSql As String
        varSql = "Select * from usuarios;"
        Dim ADOTabela As New MySqlDataAdapter(varSql, ADOCom)
        Dim dt As New DataTable()
        ADOTabela.Fill(dt)
        Dim varString As String
        ' Each item is the name, padding spaces, the "◘" separator and the user code.
        ' Procura_Vendedor takes the text after "◘" as the code.
        varString = "                                            ◘"
        cboVendedor.Items.Clear()
        ' The empty first item lets the user clear the salesperson filter.
        cboVendedor.Items.Add("")
        ' The button is shown when at least one user exists. Nothing here hides it again.
        If dt.Rows.Count > 0 Then
            cmdVendedores.Visible = True
        End If
        For varI As Integer = 0 To dt.Rows.Count - 1
            cboVendedor.Items.Add(dt.Rows(varI).Item("Nome").ToString & varString & dt.Rows(varI).Item("Codigo").ToString)
        Next
    End Sub
    Private Sub Procura_Vendedor(ByVal varNome As String)
        lblCodVendedor.Text = ""
        If varNome = "" Then
            Exit Sub
        End If
        ' Matches the first item that contains varNome anywhere, so a short name can match an
        ' earlier, longer one. The empty item never matches a non-empty name.
        For varI As Integer = 0 To cboVendedor.Items.Count - 1
            If InStr(cboVendedor.Items(varI).ToString, varNome) <> 0 Then
                ' Takes up to 100 characters after the separator as the code.
                lblCodVendedor.Text = Mid(cboVendedor.Items(varI).ToString, InStr(cboVendedor.Items(varI).ToString, "◘") + 1, 100)
                ' SelectedIndex is set only when the text differs. Called from
                ' SelectedIndexChanged, the text is equal, so the event is not raised again.
                If cboVendedor.Text <> varNome Then
                    cboVendedor.SelectedIndex = varI
                End If
                Exit For
            End If
        Next
    End Sub
    Private Sub picIcone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picIcone.Click
        If f_Sobre.LblModo.Text = "Testes" And varVeltaTiaLocal = True Then
            HTML_ImprimeFormTest(Me)
        End If
    End Sub

    Private Sub cmdVendedores_Click(sender As Object, e As EventArgs) Handles cmdVendedores.Click
        tab1.SelectedIndex = 7
        Processa_Vendas_Vendedor()
    End Sub

    Private Sub cmdConfigProd_Click(sender As Object, e As EventArgs) Handles cmdConfigProd.Click
        ' The settings tab (index 8) opens only when Usuario_Acesso grants access.
        If Usuario_Acesso("Configuracoes", 1, varSNO.S, "") Then
            tab1.SelectedIndex = 8
        End If
    End Sub

    Private Sub cmdConfirmaConfig_Click(sender As Object, e As EventArgs) Handles cmdConfirmaConfig.Click
        ' Applies the column choices and returns to the product tab.
        Configura_ColunasProd()
        tab1.SelectedIndex = 3
    End Sub

    Private Sub chkUCusto_CheckedChanged(sender As Object, e As EventArgs) Handles chkUCusto.CheckedChanged
        ' The setting is written only while the checkbox is visible, so changes to Checked made
        ' while it is hidden do not overwrite the stored value.
        If sender.visible = True Then
            If sender.Checked = True Then
                Config_VeltaTia("ConsVendaE-MostraCustos", True, False, True, "*", "")
            Else
                Config_VeltaTia("ConsVendaE-MostraCustos", False, False, True, "*", "")
            End If
        End If
    End Sub

    Private Sub optTipoUC_CheckedChanged(sender As Object, e As EventArgs) Handles optTipoUC.CheckedChanged
        If sender.visible = False Then Exit Sub
        ' Only the option that becomes checked writes, so switching between UC and CM stores
        ' exactly one value.
        If sender.checked = True Then
            Config_VeltaTia("EstoqueCustoPadrao", "UC", False, True, "*", "")
        End If
    End Sub

    Private Sub optTipoCM_CheckedChanged(sender As Object, e As EventArgs) Handles optTipoCM.CheckedChanged
        If sender.visible = False Then Exit Sub
        If sender.checked = True Then
            Config_VeltaTia("EstoqueCustoPadrao", "CM", False, True, "*", "")
        End If
    End Sub

    Private Sub picIcone_DoubleClick(sender As Object, e As EventArgs) Handles picIcone.DoubleClick
        cmdZeraNumeracao.Visible = True
        cmdExcluir.Visible = True
    End Sub

    Private Sub cmdZeraNumeracao_Click(sender As Object, e As EventArgs) Handles cmdZeraNumeracao.Click
        ' Needs at least one detail row whose Id cell is not empty. The Id is escaped before going
        ' into the SQL text.
        If grdDet.Rows.Count = 0 Then
            Exit Sub
        End If
        If grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue = "" Then
            Exit Sub
        End If
        Dim varIdVenda As String
        varIdVenda = grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue
        Dim varSql As String
        ' Resets the receipt number to 000001 and marks the key field 'Contigencia' for the
        ' selected sale. The statement is also appended to Exclusoes.TXT. The grid is not reloaded
        ' here.
        varSql = "UPDATE vendac SET N_CupomFiscal = '000001', N_ChaveNFCe = 'Contigencia', NumeroSerie = '' WHERE Id_Chave = '" & MySqlHelper.EscapeString(varIdVenda) & "';"
        Call Comando_SQL(varSql, False)
        Call GravaLogTXT("Exclusoes.TXT", varSql)
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If grdDet.Rows.Count = 0 Then
            Exit Sub
        End If
        If grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue = "" Then
            Exit Sub
        End If
        Dim varIdVenda As String
        varIdVenda = grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue
        Dim varSql As String
        ' Marks the sale with Situacao 4 and SituacaoNF 99 instead of deleting the row. The SQL is
        ' logged to the same file.
        varSql = "UPDATE vendac SET Situacao = '4', SituacaoNF = '99' WHERE Id_Chave = '" & MySqlHelper.EscapeString(varIdVenda) & "';"
        Call Comando_SQL(varSql, False)
        Call GravaLogTXT("Exclusoes.TXT", varSql)
    End Sub

    Private Sub lblGrupo_TextChanged(sender As Object, e As EventArgs) Handles lblGrupo.TextChanged
        ' A non-empty group label clears the salesperson choice, which in turn clears
        ' lblCodVendedor through Procura_Vendedor.
        If lblGrupo.Text <> "" Then
            cboVendedor.Text = ""
        End If
    End Sub

    Private Sub cboPgtos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPgtos.SelectedIndexChanged
        ' Any payment choice other than "Todas" clears the salesperson filter.
        If cboPgtos.Text <> "Todas" Then
            cboVendedor.Text = ""
        End If
    End Sub

    Private Sub cmdFindForn_Click(sender As Object, e As EventArgs) Handles cmdFindForn.Click
        f_FindGeral.LblTitulo.Text = "Pesquisa de fornecedores"
        ' The supplier search reads the Clientes table. Code and name are copied back after the
        ' modal dialog closes, and the default instance is then disposed.
        f_FindGeral.varTabela = "Clientes"
        f_FindGeral.varCampoCodigo = "Codigo"
        f_FindGeral.varCampoDescricao = "Nome"
        f_FindGeral.ShowDialog()
        txtFornecedor.Text = f_FindGeral.lblCodigo.Text
        lblFornecedor.Text = f_FindGeral.lblDescricao.Text
        f_FindGeral.Dispose()
    End Sub

    Public Sub Procura_Fornecedor()
        lblFornecedor.Text = ""
        If txtFornecedor.Text = "" Then
            Exit Sub
        End If
        ' Pads numeric codes to six digits, in the same way as Procura_Produto.
        If IsNumeric(txtFornecedor.Text) Then
            txtFornecedor.Text = Format(txtFornecedor.Text * 1, "000000")
        End If
        Dim varSql As String
        varSql = "Select Clientes.* from Clientes Where clientes.Codigo = @Codigo;"
        Dim ADOTabela As New MySqlDataAdapter(varSql, ADOCom)
        ADOTabela.SelectCommand.Parameters.AddWithValue("@Codigo", txtFornecedor.Text)
        Dim dt As New DataTable()
        ADOTabela.Fill(dt)
        If dt.Rows.Count > 0 Then
            lblFornecedor.Text = dt.Rows(0).Item("Nome").ToString
        End If
    End Sub

    Private Sub txtFornecedor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFornecedor.KeyDown
        If e.KeyCode = Keys.Enter Then
            Procura_Fornecedor()
        End If
    End Sub

    Private Sub txtFornecedor_LostFocus(sender As Object, e As EventArgs) Handles txtFornecedor.LostFocus
        Procura_Fornecedor()
    End Sub

    Private Sub cmdCCFind_Click(sender As Object, e As EventArgs) Handles cmdCCFind.Click
        f_FindGeral.LblTitulo.Text = "Pesquisa de Centros de Custo"
        ' Same dialog for cost centres. No typed-code lookup exists for this field.
        f_FindGeral.varTabela = "centrocusto"
        f_FindGeral.varCampoCodigo = "Codigo"
        f_FindGeral.varCampoDescricao = "Descricao"
        f_FindGeral.ShowDialog()
        txtCCusto.Text = f_FindGeral.lblCodigo.Text
        lblCentroCusto.Text = f_FindGeral.lblDescricao.Text
        f_FindGeral.Dispose()
    End Sub

    ''' <summary>
    ''' Does nothing. The product lookup runs from the Enter key and focus-loss handlers.
    ''' </summary>
    Private Sub txtProduto_TextChanged(sender As Object, e As EventArgs) Handles txtProduto.TextChanged
    End Sub
End Class
