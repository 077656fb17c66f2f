' Runs the product registration form: Procura_Registro loads one product by code into the
' controls, and the Procura_GrupoInt, Procura_GrupoF, Procura_NCM and Procura_Fabricante lookups
' fill the description label beside each code. A product can be deleted only when it has no stock
' history. For subproducts, the components in grdProd are resolved from barcodes or codes through
' Procura_CodigoBarras and Procura_Produto, loaded by Procura_Subprodutos and saved by
' Grava_SubProdutos, which deletes the stored rows and inserts them again. Procura_Produto and
' both barcode lookups write to grdProd's current row, so callers must make the target row current
' first. lblID holds the loaded product's code and is empty while no saved product is on screen;
' the tab, photo, label and grade actions depend on it.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class f_Produtos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletion is allowed only when produtos_movestoquef has no movement other than the
    ''' 'CadProduto' entry. Only existence matters, so "limit 1" is enough. After the user confirms,
    ''' the produtos row is deleted and the cancel handler clears the screen.
    ''' </summary>
    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        Dim varComando As String = "Select * from produtos_movestoquef Where CodigoHistorico <> 'CadProduto' and CodigoProduto = @CodigoProduto limit 1;"
        Dim varDAdapter As New MySqlDataAdapter(varComando, ADOCom)
        varDAdapter.SelectCommand.Parameters.AddWithValue("@CodigoProduto", txtCodigo.Text)
        Dim varDTable As New DataTable()
        varDAdapter.Fill(varDTable)
        If varDTable.Rows.Count > 0 Then
            MsgBox("Este produto possui histórico de movimentação de estoque e não pode ser excluído." & vbCrLf & _
                    "Você pode torná-lo inativo.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        Else
            Dim vResposta As MsgBoxResult
            ' DefaultButton2 makes No the default button, so pressing Enter does not delete.
            vResposta = MsgBox("Confirma a exclusão deste produto ?" & vbCrLf & txtDescricao.Text, _
                                             Microsoft.VisualBasic.MsgBoxStyle.YesNo + _
                                             Microsoft.VisualBasic.MsgBoxStyle.Question + _
                                             Microsoft.VisualBasic.MsgBoxStyle.DefaultButton2, "Confirmação")
            If vResposta = vbNo Then Exit Sub
            Dim varExcluir As New MySqlCommand("DELETE FROM produtos Where CodigoProduto = @CodigoProduto", ADOCom)
            varExcluir.Parameters.AddWithValue("@CodigoProduto", txtCodigo.Text)
            varExcluir.ExecuteNonQuery()
            ' Reuses the cancel handler to clear the form, hide the subproduct and grade buttons
            ' and return to the first tab.
            cmdCancelar.PerformClick()
        End If
    End Sub

    Private Sub cmdSubproduto_Click(sender As Object, e As EventArgs) Handles cmdSubproduto.Click

        ' Matches the displayed text, while cboTipoItem_SelectedIndexChanged tests index 5; both
        ' must point at the same entry of the list.
        If cboTipoItem.Text = "05 - Subproduto" Then
            tab1.SelectedIndex = 3
        End If
    End Sub

    Private Sub cboTipoItem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoItem.SelectedIndexChanged

        ' Both buttons are hidden first, so at most one shows. For example, index 11 shows only
        ' cmdGrade2, and any index other than 9 keeps the ICMS frame instead of the service frame.
        cmdSubproduto.Visible = False
        cmdGrade2.Visible = False
        If cboTipoItem.SelectedIndex = 5 Then
            cmdSubproduto.Visible = True
        End If
        If cboTipoItem.SelectedIndex = 11 Then
            cmdGrade2.Visible = True
        End If
        If cboTipoItem.SelectedIndex = 9 Then
            fraServico.Visible = True
            fraICMS.Visible = False
        Else
            fraServico.Visible = False
            fraICMS.Visible = True
        End If
    End Sub



    Private Sub cmdFiscalVoltar_Click(sender As Object, e As EventArgs) Handles cmdFiscalVoltar.Click
        tab1.SelectedIndex = 0
    End Sub

    Private Sub cmdSubprodutosFind_Click(sender As Object, e As EventArgs) Handles cmdSubprodutosFind.Click
        f_Produtos_Find.Show()
        ' varTela is set after Show; it tells the search form which screen to fill with the chosen
        ' product.
        f_Produtos_Find.varTela = "subproduto"
        f_Produtos_Find.Select
    End Sub

    Public Sub Procura_Produto()

        ' Works on whatever row is current in grdProd. The code, barcode and quantity are saved
        ' before every cell is cleared, and then only the barcode and quantity are put back.
        Dim varCodProd As String = (grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString)
        Dim varCodBarras As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").FormattedValue.ToString
        Dim varQuantidade As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").FormattedValue.ToString

        For i As Integer = 0 To grdProd.Columns.Count - 1
            grdProd.Rows(grdProd.CurrentRow.Index).Cells(i).Value = ""
        Next
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = varCodBarras
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varQuantidade
        ' A numeric code is padded to six digits, so "42" becomes "000042"; a non-numeric code is
        ' kept as typed.
        If IsNumeric(varCodProd) Then
            varCodProd = Format(varCodProd * 1, "000000")
        End If

        ' With an empty code the row keeps only its barcode and quantity, so a barcode that was
        ' not found leaves no description or unit behind.
        If varCodProd = "" Then
            Exit Sub
        End If
        ' When the current row is the last row, a row is appended and the current cell moves to
        ' column 1 of the row above the current one; the writes below then go to that row.
        If grdProd.CurrentRow.Index = (grdProd.Rows.Count - 1) Then
            grdProd.Rows.Add()
            grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index - 1).Cells(1)
        End If

        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = varCodProd


        ' The grupo_fiscal fields are joined in, but only Descricao and Unidade are copied to the
        ' grid here.
        Dim varComando As String = "Select produtos.*, grupo_fiscal.PIS_CST_S as PIS_CST_GF, grupo_fiscal.NCM as NCM_GF, grupo_fiscal.ICMS_Base as ICMS_BaseGF, grupo_fiscal.ICMS_Aliquota as ICMS_AliquotaGF, grupo_fiscal.tipoitem as TipoItemGF, concat(grupo_fiscal.icms_o, grupo_fiscal.icms_st) as CST_ICMS" & _
                    " from produtos left join grupo_fiscal on produtos.grupof = grupo_fiscal.codigo Where CodigoProduto = @CodigoProduto;"
        Dim varDAdapter As New MySqlDataAdapter(varComando, ADOCom)
        varDAdapter.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varCodProd)
        Dim varDTable As New DataTable()
        varDAdapter.Fill(varDTable)
        If varDTable.Rows.Count > 0 Then
            ' A quantity of 1 is filled in only when the row has neither a description nor a
            ' quantity, so a quantity restored above or set by a scale label is kept.
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue.ToString = "" Then
                If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").FormattedValue.ToString = "" Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = "1"
                End If

            End If

            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Value = varDTable.Rows(0).Item("Descricao").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Unidade").Value = varDTable.Rows(0).Item("Unidade").ToString
        End If

    End Sub
    ''' <summary>
    ''' Returns the product code for a barcode, or "" when the input is blank or no product matches.
    ''' When several products match, the first row returned wins.
    ''' </summary>
    Public Function Procura_CodigoBarras(varCodigoBarras) As String
        Dim varComando As String
        Dim varQuantidade As Double = 1
        Procura_CodigoBarras = ""
        If Trim(varCodigoBarras) = "" Then
            Exit Function
        End If

        ' A 13-character code starting with "2" is read as a scale label: characters 8 to 12 are a
        ' value in hundredths and only the first 7 characters are looked up. For example,
        ' "2001234012345" gives 12.34 and looks up "2001234". The 0.0001 keeps a label of 1.00
        ' from equalling the 1 tested below, as in the sale screens.
        If LeftPN(varCodigoBarras, 1) = "2" And Len(varCodigoBarras) = 13 Then ' É etiqueta balança
            varQuantidade = CDbl(Mid(varCodigoBarras, 8, 5)) * 1 / 100 + 0.0001
            varCodigoBarras = Mid(varCodigoBarras, 1, 7)
        End If

        ' Codes are stored between bars, so the pattern matches only a whole code: "789" finds
        ' "|789||123|" but not "|7890|".
        varComando = "Select codigoproduto, precovenda from produtos where CodigoBarras like concat('%|', @CodigoBarras, '|%');"
        Dim varDAdapter As New MySqlDataAdapter(varComando, ADOCom)
        varDAdapter.SelectCommand.Parameters.AddWithValue("@CodigoBarras", CStr(varCodigoBarras))

        Dim varDTable As New DataTable()
        varDAdapter.Fill(varDTable)
        If varDTable.Rows.Count > 0 Then
            Procura_CodigoBarras = varDTable.Rows(0).Item("codigoproduto").ToString
            If varQuantidade <> 1 Then
                ' The label value is divided by the sale price to get the quantity, so 12.34 at a
                ' price of 6.17 gives 2.
                Dim varNQtd As Double = varQuantidade / CDbl(varDTable.Rows(0).Item("precovenda").ToString)
                ' Writes straight to grdProd's current row; Procura_Produto, called next by
                ' grdProd_CellEndEdit, keeps this quantity.
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varNQtd
            End If
        End If

    End Function

    Private Sub grdProd_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdProd.CellEndEdit
        Dim varColumnIndex As Integer = e.ColumnIndex
        Dim varColumnNome As String = grdProd.Columns(varColumnIndex).Name
        If varColumnNome = "CodBarras" Then
            ' Text before a "*" in the barcode column is the quantity, so "3*" gives 3, and
            ' anything non-numeric gives 1. What follows the "*" is the code, so "3*789" looks up
            ' 789 with quantity 3; with nothing after it the barcode is cleared for the next scan.
            ' Cells(2) must stay the CodBarras column.
            If InStr(grdProd.Rows(grdProd.CurrentRow.Index).Cells(2).FormattedValue.ToString, "*") <> 0 Then
                Dim varNQtd As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells(2).FormattedValue.ToString
                Dim varNCodigo As String = Mid(varNQtd, InStr(varNQtd, "*") + 1)
                varNQtd = LeftPN(varNQtd, InStr(varNQtd, "*") - 1)
                If Not IsNumeric(varNQtd) Then
                    varNQtd = "1"
                End If

                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varNQtd
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = varNCodigo
                If varNCodigo = "" Then Exit Sub
            End If
            ' The barcode, possibly rewritten by the "*" split above, is looked up in Cells(2). An
            ' unknown barcode sets the code to "", and Procura_Produto then leaves only the
            ' barcode and quantity in the row.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = Procura_CodigoBarras(grdProd.Rows(grdProd.CurrentRow.Index).Cells(2).FormattedValue.ToString)
            Procura_Produto()
        End If
        ' Editing the code column skips the barcode lookup and resolves the typed code directly.
        If varColumnNome = "CodigoProduto" Then
            Procura_Produto()
        End If
    End Sub
    Private Sub Grava_SubProdutos()
        ' All stored components of the product are deleted first, so the saved set always mirrors
        ' the grid. Rows with no description, such as unresolved codes, are not saved.
        Dim varExcluirSub As New MySqlCommand("Delete from subprodutos where CodigoProduto = @CodigoProduto", ADOCom)
        varExcluirSub.Parameters.AddWithValue("@CodigoProduto", txtCodigo.Text)
        varExcluirSub.ExecuteNonQuery()
        ' A single Random serves the whole loop, so each row draws a new number for its key
        ' instead of repeating one seed.
        Dim Randomico As New Random
        For i As Integer = 0 To grdProd.Rows.Count - 1
            If grdProd.Rows(i).Cells("Descricao").FormattedValue.ToString <> "" Then
                ' This query is used to get a table with the subprodutos schema for the command
                ' builder. When a row with that key exists, it is reused and its key overwritten;
                ' otherwise a new row is inserted.
                Dim varComando = "Select * from subprodutos Where Id_Chave = 'NovoNovo';"
                Dim varDAdapter As New MySqlDataAdapter(varComando, ADOCom)
                Dim varDTable As New DataTable()
                Dim varCommandBuilder As New MySqlCommandBuilder(varDAdapter)
                varDAdapter.Fill(varDTable)
                Dim varDRow As DataRow
                If varDTable.Rows.Count > 0 Then
                    varDRow = varDTable.Rows(0)
                Else
                    varDRow = varDTable.NewRow()
                    varDTable.Rows.Add(varDRow)
                    ' The user and store stamps are set only on newly created rows.
                    varDRow("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
                    varDRow("Cabin_Loja") = varVG_Empresa.CodigoLoja
                End If
                ' The key is yyMMdd, then HHmmss, then the millisecond padded to three digits, then a
                ' random number from 0 to 998 padded to three digits.
                Dim varIdChave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(Randomico.Next(0, 999), "000")

                ' The codes and quantity are copied as the grid's formatted text.
                varDRow("Id_Chave") = varIdChave
                varDRow("CodigoProduto") = txtCodigo.Text
                varDRow("CodigoComponente") = grdProd.Rows(i).Cells("CodigoProduto").FormattedValue.ToString
                varDRow("Quantidade") = grdProd.Rows(i).Cells("Quantidade").FormattedValue.ToString

                Dim varUpd = varCommandBuilder.GetUpdateCommand()
                ' Update sends the insert or update that MySqlCommandBuilder generated from the
                ' select.
                varDAdapter.Update(varDTable)
                Dim varIdChaveBD As String = BD_Id_Chave("subprodutos", varIdChave)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns True only when more than one company has a non-empty address; zero or one gives
    ''' False.
    ''' </summary>
    Function VerificaEmpresas() As Boolean
        Dim varComando = "Select empresas.* from empresas Where Empresas.Endereco <> '' Order by Codigo ;"
        Dim varDAdapter As New MySqlDataAdapter(varComando, ADOCom)
        Dim varDTable As New DataTable()
        varDAdapter.Fill(varDTable)
        If varDTable.Rows.Count > 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub Procura_Subprodutos()
        ' Rebuilds grdProd from the stored components, replacing whatever the grid held.
        Dim varComando = "Select * from subprodutos where CodigoProduto =  @CodigoProduto;"
        Dim varDAdapter As New MySqlDataAdapter(varComando, ADOCom)
        varDAdapter.SelectCommand.Parameters.AddWithValue("@CodigoProduto", txtCodigo.Text)
        Dim varDTable As New DataTable()
        varDAdapter.Fill(varDTable)
        grdProd.Rows.Clear()
        For i As Integer = 0 To varDTable.Rows.Count - 1
            grdProd.Rows.Add()
            grdProd.Rows(i).Cells("CodigoProduto").Value = varDTable.Rows(i).Item("CodigoComponente").ToString
            ' The row is made current because Procura_Produto works on the current row.
            grdProd.CurrentCell = grdProd.Rows(i).Cells(1)
            grdProd.Refresh()
            Procura_Produto()
            ' The stored quantity overwrites whatever Procura_Produto left, such as the default
            ' "1".
            grdProd.Rows(i).Cells("Quantidade").Value = varDTable.Rows(i).Item("Quantidade").ToString
        Next i
    End Sub

    Private Sub cmdEstSubproduto_Click(sender As Object, e As EventArgs) Handles cmdEstSubproduto.Click

        If cboTipoItem.Text = "05 - Subproduto" Then
            tab1.SelectedIndex = 3
        End If
    End Sub

    Private Sub cmdVoltarSubproduto_Click(sender As Object, e As EventArgs) Handles cmdVoltarSubproduto.Click
        tab1.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Same lookup as Procura_CodigoBarras, but a numeric code is also searched padded to 13
    ''' digits, and the scale value has no 0.0001 added.
    ''' </summary>
    Private Function Procura_CodigoBarrasPP(varCodigoBarras) As String
        Procura_CodigoBarrasPP = ""
        If Trim(varCodigoBarras) = "" Then
            Exit Function
        End If

        Dim varQuantidade As Double = 1
        If LeftPN(varCodigoBarras, 1) = "2" And Len(varCodigoBarras) = 13 Then ' É etiqueta balança
            ' Without the offset, a label worth exactly 1.00, such as "2001234001005", equals 1
            ' and writes no quantity.
            varQuantidade = CDbl(Mid(varCodigoBarras, 8, 5)) * 1 / 100
            varCodigoBarras = Mid(varCodigoBarras, 1, 7)
        End If


        Dim varCodBarras2 As String
        Dim varCodBarrasFormatado As String
        If IsNumeric(varCodigoBarras) Then
            ' For example, "789" is also searched as "0000000000789". A non-numeric code adds no
            ' second clause and no second parameter.
            varCodBarrasFormatado = Format(varCodigoBarras * 1, "0000000000000")
            varCodBarras2 = " or " & "CodigoBarras like concat('%|', @CodigoBarras2, '|%') "
        End If

        Dim varComando = "Select codigoproduto, precovenda from produtos where CodigoBarras like concat('%|', @CodigoBarras, '|%') " & varCodBarras2
        Dim varDAdapter As New MySqlDataAdapter(varComando, ADOCom)
        varDAdapter.SelectCommand.Parameters.AddWithValue("@CodigoBarras", CStr(varCodigoBarras))
        If varCodBarras2 <> "" Then
            varDAdapter.SelectCommand.Parameters.AddWithValue("@CodigoBarras2", varCodBarrasFormatado)
        End If
        Dim varDTable As New DataTable()
        varDAdapter.Fill(varDTable)
        If varDTable.Rows.Count > 0 Then
            Procura_CodigoBarrasPP = varDTable.Rows(0).Item("codigoproduto").ToString
            If varQuantidade <> 1 Then
                Dim varNQtd As Double = varQuantidade / CDbl(varDTable.Rows(0).Item("precovenda").ToString)
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varNQtd
            End If
        End If

    End Function

    Private Sub grdCodigoBarras_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdCodigoBarras.CellEndEdit
        Dim varColumnIndex As Integer = e.ColumnIndex
        Dim varColumnNome As String = grdCodigoBarras.Columns(varColumnIndex).Name
        If varColumnNome = "CodigoBarras" Then
            ' When the barcode entered already belongs to a product, that product is loaded, and
            ' Procura_Registro clears the screen before filling it.
            Dim varCodProduto As String = Procura_CodigoBarrasPP(grdCodigoBarras.Rows(grdCodigoBarras.CurrentRow.Index).Cells(0).FormattedValue.ToString)
            If varCodProduto <> "" Then
                txtCodigo.Text = varCodProduto
                Procura_Registro()


            End If
        End If

    End Sub

    Private Sub cmdPromocao_Click(sender As Object, e As EventArgs) Handles cmdPromocao.Click
        ' The same button opens the promotion tab (4) and, pressed again, returns to tab 0.
        If tab1.SelectedIndex = 4 Then
            tab1.SelectedIndex = 0
        Else
            tab1.SelectedIndex = 4

        End If
    End Sub

    ''' <summary>
    ''' Shared by the promotion and sale price boxes; sender is used late-bound. Only numeric text
    ''' is reformatted as money, and other text is left as typed.
    ''' </summary>
    Private Sub txtPromocao_LostFocus(sender As Object, e As EventArgs) Handles txtPromocao.LostFocus, txtPrecoVenda.LostFocus

        If IsNumeric(sender.Text) Then
            sender.Text = FormatMoeda(sender.Text, "")
        End If
    End Sub

    Private Sub txtPromocao_TextChanged(sender As Object, e As EventArgs) Handles txtPromocao.TextChanged, txtPrecoVenda.TextChanged

        Dim varTextBox As TextBox
        varTextBox = sender
        ' TextBoxMoeda is applied to whichever of the two boxes raised the event.
        TextBoxMoeda(varTextBox)
        sender = varTextBox
    End Sub

    Private Sub cmdCusto_Click(sender As Object, e As EventArgs) Handles cmdCusto.Click

    End Sub

    Private Sub cmdCalc_Click(sender As Object, e As EventArgs) Handles cmdCalc.Click
        f_Produtos_CalcPV.Show()
        f_Produtos_CalcPV.Select()
    End Sub

    ''' <summary>
    ''' Builds five pairs of rows in grdMGrupos: a 44-pixel header row in the form's back colour
    ''' with white text, then a 27-pixel item row. The grid's height grows by each row's height, so
    ''' five pairs add 5 × (44 + 27) = 355 pixels. Rows are appended without clearing, so each
    ''' double-click adds five more pairs.
    ''' </summary>
    Private Sub Label7_DoubleClick(sender As Object, e As EventArgs) Handles Label7.DoubleClick

        tab1.SelectedIndex = 1

        tab1.Height = 500


        ' A 2 × 2 transparent image fills the photo cell of header rows, and a 25 × 25 search icon
        ' fills item rows.
        Dim varFoto1 As New Bitmap(My.Resources.Transparente, 2, 2)
        Dim varFoto2 As New Bitmap(My.Resources.procura, 25, 25)
        grdMGrupos.Height = 0
        For kk As Integer = 1 To 5
            grdMGrupos.Rows.Add()
            grdMGrupos.CurrentCell = grdMGrupos.Rows(grdMGrupos.Rows.Count - 1).Cells("MGCodigo")
            grdMGrupos.Rows(grdMGrupos.CurrentRow.Index).Cells("MGFoto").Value = varFoto1
            grdMGrupos.Rows(grdMGrupos.CurrentRow.Index).Cells("MGCodigo").Value = "Quanto a"
            grdMGrupos.Rows(grdMGrupos.CurrentRow.Index).Cells("MGDescricao").Value = "Sazonalidade"
            For iii As Integer = 0 To grdMGrupos.Columns.Count - 1
                grdMGrupos.Rows(grdMGrupos.CurrentRow.Index).Cells(iii).Style.BackColor = BackColor
                grdMGrupos.Rows(grdMGrupos.CurrentRow.Index).Cells(iii).Style.ForeColor = Color.White
            Next
            grdMGrupos.Rows(grdMGrupos.CurrentRow.Index).Height = 44
            grdMGrupos.Height += 44
            grdMGrupos.Rows.Add()
            grdMGrupos.CurrentCell = grdMGrupos.Rows(grdMGrupos.Rows.Count - 1).Cells("MGCodigo")


            grdMGrupos.Rows(grdMGrupos.CurrentRow.Index).Cells("MGCodigo").Value = "001"
            grdMGrupos.Rows(grdMGrupos.CurrentRow.Index).Cells("MGCodigo").Style.BackColor = Color.White
            grdMGrupos.Rows(grdMGrupos.CurrentRow.Index).Cells("MGDescricao").Value = "Verão"
            grdMGrupos.Rows(grdMGrupos.CurrentRow.Index).Cells("MGDescricao").Style.BackColor = Color.FromArgb(77, 165, 175)
            grdMGrupos.Rows(grdMGrupos.CurrentRow.Index).Cells("MGFoto").Value = varFoto2
            grdMGrupos.Rows(grdMGrupos.CurrentRow.Index).Cells("MGFoto").Style.BackColor = BackColor
            grdMGrupos.Rows(grdMGrupos.CurrentRow.Index).Cells("MGObrigatorio").Style.BackColor = BackColor
            grdMGrupos.Rows(grdMGrupos.CurrentRow.Index).Height = 27
            grdMGrupos.Height += 27
        Next

        ' Hiding the grid, letting pending messages run and showing it again forces the grid to
        ' redraw at its new height.
        grdMGrupos.Visible = False
        Application.DoEvents()
        grdMGrupos.Visible = True
    End Sub
    Private Sub Desabilita_Franquia()
        ' Locks the description, unit, group, fiscal, NCM, notes and barcode fields, and hides the
        ' buttons that create or search those records.
        cmdNew.Visible = False
        txtDescricao.Enabled = False
        cboUnidade.Enabled = False
        txtGrupoInterno.Enabled = False
        cmdGrupoFind.Visible = False
        cmdGrupoPAdd.Visible = False
        txtGrupoFiscal.Enabled = False
        cmdFindGF.Visible = False
        cmdGrupoFAdd.Visible = False
        cmdTributacao.Visible = False
        cmdNCMFind.Visible = False
        txtObservacao.Enabled = False
        grdCodigoBarras.Enabled = False
    End Sub
    Private Sub cmdGrupoZAdd_Click(sender As Object, e As EventArgs) Handles cmdGrupoZAdd.Click
        f_GrupoProdutos_Cad.Show()
        f_GrupoProdutos_Cad.Select()
    End Sub

    Private Sub cmdTributacao_Click(sender As Object, e As EventArgs) Handles cmdTributacao.Click
        tab1.SelectedIndex = 2
    End Sub

    Private Sub lblGrupoFiscal_TextChanged(sender As Object, e As EventArgs) Handles lblGrupoFiscal.TextChanged
        ' An empty fiscal group label shows the individual taxation frame and the item type box;
        ' any group description hides the frame.
        If lblGrupoFiscal.Text = "" Then
            fraTribInd.Visible = True
            Label17.Visible = True
            cboTipoItem.Visible = True

        Else
            fraTribInd.Visible = False

        End If
    End Sub

    Private Sub cmdFabPAdd_Click(sender As Object, e As EventArgs) Handles cmdFabPAdd.Click
        ' The title and table name are set before Show so that the generic form edits the
        ' fabricantes table.
        f_CadastroSimples_Cad.lblTitulo.Text = "Fabricante / marca"
        f_CadastroSimples_Cad.LblTabela.Text = "fabricantes"
        f_CadastroSimples_Cad.Show()
        f_CadastroSimples_Cad.Select()
    End Sub

    Private Sub PN_BotaoFlat1_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat1.Click
        tab1.SelectedIndex = 0
    End Sub

    Private Sub cboGrade_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGrade.SelectedIndexChanged
        Carrega_GradeAtributos()
        ' An empty lblID means no saved product is loaded, so a grade variant cannot be created
        ' yet and a message shows instead.
        If lblID.Text = "" Then
            LblMsgGrade.Visible = True
            cmdCriarGrade.Visible = False
        Else
            LblMsgGrade.Visible = False
            cmdCriarGrade.Visible = True
        End If
    End Sub

    Private Sub cmdCriarGrade_Click(sender As Object, e As EventArgs) Handles cmdCriarGrade.Click
        ' Opens a second f_Produtos instance, starts a new product in it, copies this product's
        ' data, saves it and closes it.
        Dim frm As New f_Produtos
        frm.Show()
        frm.cmdNew.PerformClick()
        Dim varSomaPosfixo As String = " - " & cboItem.Text
        Dim varDescricao As String = txtDescricao.Text
        ' Cuts the description at its first " - " and appends the chosen item, so "Camiseta - P"
        ' with item "M" becomes "Camiseta - M".
        If InStr(varDescricao, " - ") <> 0 Then
            varDescricao = Mid(varDescricao, 1, InStr(varDescricao, " - ") - 1)
        End If
        varDescricao = varDescricao & varSomaPosfixo
        frm.txtDescricao.Text = varDescricao
        frm.cboUnidade.Text = cboUnidade.Text
        frm.txtGrupoInterno.Text = txtGrupoInterno.Text
        frm.Procura_GrupoInt()
        frm.txtGrupoFiscal.Text = txtGrupoFiscal.Text
        frm.Procura_GrupoF()
        ' Procura_GrupoF copies the fiscal group's NCM into txtNCM, so setting this product's NCM
        ' afterwards keeps it from being overwritten.
        frm.txtNCM.Text = txtNCM.Text
        frm.Procura_NCM()
        frm.txtPrecoVenda.Text = txtPrecoVenda.Text
        frm.txtFabricante.Text = txtFabricante.Text
        frm.Procura_Fabricante()
        frm.cboGrade.SelectedIndex = cboGrade.SelectedIndex
        frm.cboItem.SelectedIndex = cboItem.SelectedIndex
        frm.cboTipoItem.SelectedIndex = cboTipoItem.SelectedIndex
        frm.cmdGravar.PerformClick()
        frm.Close()
    End Sub

    Private Sub txtFabricante_LostFocus(sender As Object, e As EventArgs) Handles txtFabricante.LostFocus
        Procura_Fabricante()
    End Sub

    Private Sub cmdFabFind_Click(sender As Object, e As EventArgs) Handles cmdFabFind.Click
        f_FindGeral.LblTitulo.Text = "Pesquisa de fabricantes"
        f_FindGeral.varTabela = "fabricantes"
        f_FindGeral.varCampoCodigo = "Codigo"
        f_FindGeral.varCampoDescricao = "Descricao"
        f_FindGeral.ShowDialog()

        ' The chosen code is copied even when the dialog returns none, which clears the
        ' manufacturer. Dispose makes the next search open a fresh form.
        txtFabricante.Text = f_FindGeral.lblCodigo.Text
        Procura_Fabricante()
        f_FindGeral.Dispose()
    End Sub
    Public Sub Procura_Fabricante()
        ' The label is cleared first, so an empty or unknown code leaves it blank. The code is
        ' reformatted in place before the lookup.
        lblFabricante.Text = ""
        If txtFabricante.Text = "" Then
            Exit Sub
        End If
        txtFabricante.Text = PNFormataSubGrupo(txtFabricante.Text)
        Dim varComando = "Select * from fabricantes Where Codigo = @Codigo;"
        Dim varDAdapter As New MySqlDataAdapter(varComando, ADOCom)
        varDAdapter.SelectCommand.Parameters.AddWithValue("@Codigo", txtFabricante.Text)
        Dim varDTable As New DataTable()
        varDAdapter.Fill(varDTable)

        If varDTable.Rows.Count > 0 Then
            lblFabricante.Text = varDTable.Rows(0).Item("Descricao").ToString
        End If
    End Sub

    Private Sub cboAtributo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAtributo.SelectedIndexChanged
        Carrega_GradeItens()
    End Sub

    Private Sub cmdGrade_Click(sender As Object, e As EventArgs) Handles cmdGrade.Click
        tab1.SelectedIndex = 5
    End Sub

    Private Sub cmdGrade2_Click(sender As Object, e As EventArgs) Handles cmdGrade2.Click
        tab1.SelectedIndex = 5
    End Sub

    Private Sub cmdEcommerce_Click(sender As Object, e As EventArgs) Handles cmdEcommerce.Click
        If tab1.SelectedIndex = 6 Then
            tab1.SelectedIndex = 0
        Else
            tab1.SelectedIndex = 6

        End If
    End Sub

    Private Sub grdProd_KeyDown(sender As Object, e As KeyEventArgs) Handles grdProd.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The uncommitted new row cannot be removed from a DataGridView, so it is skipped.
            ' Removal changes only the grid; the database changes when Grava_SubProdutos runs.
            If Not sender.CurrentRow.IsNewRow Then sender.Rows.Remove(sender.CurrentRow)
        End If
    End Sub

    Public Sub Procura_Registro()
        ' O código digitado é guardado antes de limpar a tela; códigos numéricos têm seis dígitos.
        Dim varCodigo As String = txtCodigo.Text
        Limpa_Tela()
        If IsNumeric(varCodigo) Then varCodigo = Format(varCodigo * 1, "000000")
        txtCodigo.Text = varCodigo
        If varCodigo = "" Then Exit Sub

        Dim varDAdapter As New MySqlDataAdapter("Select * from produtos Where CodigoProduto = @CodigoProduto;", ADOCom)
        varDAdapter.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varCodigo)
        Dim varDTable As New DataTable()
        varDAdapter.Fill(varDTable)
        ' For an unknown code, the screen stays cleared with the typed code still shown, and lblID
        ' stays empty.
        If varDTable.Rows.Count = 0 Then Exit Sub
        Dim varDRow As DataRow = varDTable.Rows(0)

        ' lblID guarda o código do registro lido: Grava_Registro atualiza por ele.
        lblID.Text = varDRow("CodigoProduto").ToString
        ' Any nonzero value of Ativo checks the box.
        chkAtivo.Checked = (Val(varDRow("Ativo").ToString) <> 0)
        txtDescricao.Text = varDRow("Descricao").ToString
        txtReferencia.Text = varDRow("UReferencia").ToString
        cboUnidade.Text = varDRow("Unidade").ToString
        txtPrecoVenda.Text = FormatMoeda(varDRow("PrecoVenda").ToString, "")
        ' varPrecoAnterior keeps the loaded price; it stays at the 0 set by Limpa_Tela when the
        ' price is not numeric.
        If IsNumeric(varDRow("PrecoVenda").ToString) Then varPrecoAnterior = varDRow("PrecoVenda")

        ' Os códigos de barras são gravados como "|A||B|".
        For Each varBarras As String In varDRow("CodigoBarras").ToString.Split("|"c)
            ' "|789||123|" splits into "", "789", "", "123" and "", so only the two non-empty
            ' codes become rows.
            If varBarras <> "" Then grdCodigoBarras.Rows.Add(varBarras)
        Next

        txtGrupoInterno.Text = varDRow("Grupo").ToString
        Procura_GrupoInt()
        txtFabricante.Text = varDRow("GrupoM").ToString
        Procura_Fabricante()
        txtMargem.Text = varDRow("Margem").ToString
        txtComissao.Text = varDRow("Comissao").ToString
        txtGrupoFiscal.Text = varDRow("GrupoF").ToString
        Procura_GrupoF()
        txtNCM.Text = varDRow("NCM_SH").ToString
        Procura_NCM()
        txtCEST.Text = varDRow("CEST").ToString

        ' FindString matches the start of an entry, so "05" selects "05 - ...". When no entry
        ' matches, it returns -1, which leaves the combo with no selection.
        cboTipoItem.SelectedIndex = cboTipoItem.FindString(varDRow("TipoItem").ToString & " - ")
        cboOrigem.SelectedIndex = cboOrigem.FindString(varDRow("ICMS_O").ToString & " - ")
        cboST.SelectedIndex = cboST.FindString(varDRow("ICMS_ST").ToString & " - ")
        cboPIS_S.SelectedIndex = cboPIS_S.FindString(varDRow("CST_PISs").ToString & " - ")
        txtICMSBase.Text = varDRow("ICMS_Base").ToString
        txtICMSPerc.Text = varDRow("ICMS_Aliquota").ToString
        txtMVA.Text = varDRow("MVA").ToString
        txtCNAE.Text = varDRow("CNAE").ToString
        txtCodigoServico.Text = varDRow("CodigoServico").ToString

        ' Subproduto (TipoItem 05) traz seus componentes; grade (11) volta a grade, o atributo e o item.
        If varDRow("TipoItem").ToString = "05" Then
            chkDiscriminarItens.Checked = (Val(varDRow("DiscriminarItens").ToString) <> 0)
            Procura_Subprodutos()
            cmdEstSubproduto.Visible = True
        End If
        ' CodigoGrade has three dot-separated parts: grade, attribute and item. Any other shape
        ' skips the grade fields.
        Dim varGrade() As String = varDRow("CodigoGrade").ToString.Split("."c)
        If varDRow("TipoItem").ToString = "11" And varGrade.Length = 3 Then
            Procura_Grade("◘" & varGrade(0))
            For n = 0 To cboAtributo.Items.Count - 1
                ' Attribute entries end with "◘" and their code, and the match for the second part
                ' is selected.
                If cboAtributo.Items(n).ToString.EndsWith("◘" & varGrade(1)) Then cboAtributo.SelectedIndex = n
            Next
            cboItem.Text = varGrade(2)
            cmdGrade.Visible = True
        End If

        ' Promoção: a data final só vem marcada quando gravada.
        txtPromocao.Text = FormatMoeda(varDRow("PrecoPromocao").ToString, "")
        ' A value that is not a date leaves the start picker as it was.
        If IsDate(varDRow("DataEntradaPromocao").ToString) Then cmdDataINI.Value = varDRow("DataEntradaPromocao")
        cmdDataFim.Checked = IsDate(varDRow("DataFimPromocao").ToString)
        If cmdDataFim.Checked Then cmdDataFim.Value = varDRow("DataFimPromocao")

        ' Only "-1" selects the first web price option; any other value, including empty, selects
        ' optWebVenda.
        optWebPVendaSC.Checked = (varDRow("WebPrecoVenda").ToString = "-1")
        optWebVenda.Checked = Not optWebPVendaSC.Checked
        chkNaWeb.Checked = (varDRow("NaWeb").ToString = "1")
        txtL.Text = varDRow("DimensaoL").ToString
        txtA.Text = varDRow("DimensaoA").ToString
        txtP.Text = varDRow("DimensaoP").ToString
        txtPeso.Text = varDRow("PesoBruto").ToString
        txtObservacao.Text = varDRow("Observacao").ToString

        ' Estoque, mínimo e custos são colunas por loja ou gerais do cadastro.
        Dim varColEstoque As String = "EstQuantidade_" & varVG_Empresa.CodigoLoja
        ' Stock columns are named per store, for example "EstQuantidade_01" for store "01", and a
        ' store without a column leaves the label as cleared.
        If varDTable.Columns.Contains(varColEstoque) Then lblEstoque.Text = varDRow(varColEstoque).ToString
        If varDTable.Columns.Contains("EstMinimo_" & varVG_Empresa.CodigoLoja) Then txtMinimo.Text = varDRow("EstMinimo_" & varVG_Empresa.CodigoLoja).ToString
        lblCusto.Text = FormatMoeda(varDRow("UCusto_NotaFiscalGeral").ToString, "")
        lblCustoMed.Text = FormatMoeda(varDRow("MCusto_NotaFiscalGeral").ToString, "")
        ' When the EstoqueCustoPadrao setting is anything other than "UC", the cost label shows
        ' the average cost.
        If Config_VeltaTia("EstoqueCustoPadrao", "UC", False, False, "*", "") <> "UC" Then lblCusto.Text = lblCustoMed.Text

        If grdEstoque.Visible Then
            Dim varEmpresas As New DataTable()
            Dim varEAdapter As New MySqlDataAdapter("Select Codigo, NomeFantasia from empresas Where Endereco <> '' Order by Codigo;", ADOCom)
            varEAdapter.Fill(varEmpresas)
            ' Uses the same company filter as VerificaEmpresas, and companies without a stock
            ' column are skipped.
            For Each varEmpresa As DataRow In varEmpresas.Rows
                If varDTable.Columns.Contains("EstQuantidade_" & varEmpresa("Codigo").ToString) Then
                    grdEstoque.Rows.Add(varEmpresa("NomeFantasia").ToString, varDRow("EstQuantidade_" & varEmpresa("Codigo").ToString).ToString)
                End If
            Next
        End If

        ' The photo is looked up by lblID, so a product that was not found shows none.
        picFoto.Image = Mostra_Foto("Produtos", lblID.Text, "Foto")
    End Sub

    Private Sub Limpa_Tela()
        LimpaForm(Me, True, True, True, True)
        lblID.Text = ""
        ' A white code box ends the new-product state that txtCodigo_LostFocus checks for.
        txtCodigo.BackColor = Color.White
        varPrecoAnterior = 0
        chkAtivo.Checked = True
        chkDiscriminarItens.Checked = False
        chkNaWeb.Checked = False
        cmdDataFim.Checked = False
        picFoto.Image = Nothing
        grdEstoque.Rows.Clear()
    End Sub

    Public Sub Procura_NCM()
        ' The label is cleared first and the NCM is reformatted in place, so a lookup that finds
        ' nothing leaves the label blank.
        lblNCM.Text = ""
        If txtNCM.Text = "" Then Exit Sub
        txtNCM.Text = PNFormataNCM(txtNCM.Text)
        Dim varDAdapter As New MySqlDataAdapter("Select * from produtos_ncm Where Codigo = @Codigo;", ADOCom)
        varDAdapter.SelectCommand.Parameters.AddWithValue("@Codigo", txtNCM.Text)
        Dim varDTable As New DataTable()
        varDAdapter.Fill(varDTable)
        If varDTable.Rows.Count > 0 Then lblNCM.Text = varDTable.Rows(0)("Descricao").ToString
    End Sub

    Public Sub Procura_GrupoF()
        lblGrupoFiscal.Text = ""
        If txtGrupoFiscal.Text = "" Then Exit Sub
        ' Códigos numéricos têm três dígitos: "7" vira "007".
        If IsNumeric(txtGrupoFiscal.Text) Then txtGrupoFiscal.Text = Format(txtGrupoFiscal.Text * 1, "000")
        Dim varDAdapter As New MySqlDataAdapter("Select * from grupo_fiscal Where Codigo = @Codigo;", ADOCom)
        varDAdapter.SelectCommand.Parameters.AddWithValue("@Codigo", txtGrupoFiscal.Text)
        Dim varDTable As New DataTable()
        varDAdapter.Fill(varDTable)
        If varDTable.Rows.Count > 0 Then
            lblGrupoFiscal.Text = varDTable.Rows(0)("Descricao").ToString
            ' O NCM do produto é o do grupo fiscal (NCM_GF nas demais telas).
            txtNCM.Text = varDTable.Rows(0)("NCM").ToString
            Procura_NCM()
        End If
    End Sub

    Public Sub Procura_GrupoInt()
        ' Same pattern as Procura_Fabricante: clear the label, normalize the code, then show the
        ' description if one is found.
        lblGrupo.Text = ""
        If txtGrupoInterno.Text = "" Then Exit Sub
        txtGrupoInterno.Text = PNFormataSubGrupo(txtGrupoInterno.Text)
        Dim varDAdapter As New MySqlDataAdapter("Select * from produtos_grupos Where Codigo = @Codigo;", ADOCom)
        varDAdapter.SelectCommand.Parameters.AddWithValue("@Codigo", txtGrupoInterno.Text)
        Dim varDTable As New DataTable()
        varDAdapter.Fill(varDTable)
        If varDTable.Rows.Count > 0 Then lblGrupo.Text = varDTable.Rows(0)("Descricao").ToString
    End Sub

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        ' Código amarelo é de um produto novo (cmdNew): não há registro a procurar.
        If txtCodigo.BackColor <> Color.LightGoldenrodYellow Then Procura_Registro()
    End Sub

    Private Sub txtGrupoInterno_LostFocus(sender As Object, e As EventArgs) Handles txtGrupoInterno.LostFocus
        Procura_GrupoInt()
    End Sub

    Private Sub txtGrupoFiscal_LostFocus(sender As Object, e As EventArgs) Handles txtGrupoFiscal.LostFocus
        Procura_GrupoF()
    End Sub

    Private Sub txtNCM_LostFocus(sender As Object, e As EventArgs) Handles txtNCM.LostFocus
        Procura_NCM()
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        ' O código mostrado é o próximo livre; Grava_Registro toma o definitivo ao gravar (caixa amarela).
        Limpa_Tela()
        ' The next free code is padded to six digits, so 57 becomes "000057".
        txtCodigo.Text = Format(Proximo_Codigo("produtos", "codigoproduto", "", False) * 1, "000000")
        txtCodigo.BackColor = Color.LightGoldenrodYellow
        cmdEstSubproduto.Visible = False
        cmdGrade.Visible = False
        tab1.SelectedIndex = 0
        txtDescricao.Select()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Limpa_Tela()
        cmdEstSubproduto.Visible = False
        cmdGrade.Visible = False
        tab1.SelectedIndex = 0
        txtCodigo.Select()
    End Sub

    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        f_FindGeral.LblTitulo.Text = "Pesquisa de produtos"
        f_FindGeral.varTabela = "produtos"
        f_FindGeral.varCampoCodigo = "CodigoProduto"
        f_FindGeral.varCampoDescricao = "Descricao"
        f_FindGeral.ShowDialog()
        ' Only a chosen code loads a product; otherwise the current screen is kept.
        If f_FindGeral.lblCodigo.Text <> "" Then
            txtCodigo.Text = f_FindGeral.lblCodigo.Text
            Procura_Registro()
        End If
        f_FindGeral.Dispose()
    End Sub

    Private Sub cmdGrupoFind_Click(sender As Object, e As EventArgs) Handles cmdGrupoFind.Click
        f_GrupoProdutos_Find.Show()
        f_GrupoProdutos_Find.varTela = "produtos_cad"
        f_GrupoProdutos_Find.Select()
    End Sub

    Private Sub cmdGrupoPAdd_Click(sender As Object, e As EventArgs) Handles cmdGrupoPAdd.Click
        f_GrupoProdutos_Cad.Show()
        f_GrupoProdutos_Cad.Select()
    End Sub

    Private Sub cmdFindGF_Click(sender As Object, e As EventArgs) Handles cmdFindGF.Click
        f_GrupoFiscal_Find.Show()
        f_GrupoFiscal_Find.varTela = "produtos_cad"
        f_GrupoFiscal_Find.Select()
    End Sub

    Private Sub cmdGrupoFAdd_Click(sender As Object, e As EventArgs) Handles cmdGrupoFAdd.Click
        f_GrupoFiscal_Cad.Show()
        f_GrupoFiscal_Cad.Select()
    End Sub

    Private Sub cmdNCMFind_Click(sender As Object, e As EventArgs) Handles cmdNCMFind.Click
        f_Produtos_NCM_Find.Show()
        f_Produtos_NCM_Find.varTela = "produtos_cad"
        f_Produtos_NCM_Find.Select()
    End Sub

    Private Sub cmdGrupos_Click(sender As Object, e As EventArgs) Handles cmdGrupos.Click
        tab1.SelectedIndex = 1
    End Sub

    Private Sub cmdFindEstoque_Click(sender As Object, e As EventArgs) Handles cmdFindEstoque.Click
        ' Mostra a movimentação de estoque do produto no inventário.
        f_ProdutosInventarios.Show()
        f_ProdutosInventarios.Select()
        f_ProdutosInventarios.tab1.SelectedIndex = 3
        f_ProdutosInventarios.txtProduto.Text = txtCodigo.Text
        f_ProdutosInventarios.Procura_Produto()
    End Sub

    Private Sub cmdEtiquetas_Click(sender As Object, e As EventArgs) Handles cmdEtiquetas.Click
        If lblID.Text = "" Then Exit Sub
        f_ProdutosInventarios.Show()
        f_ProdutosInventarios.Select()
        f_ProdutosInventarios.tab1.SelectedIndex = 5
        Dim varLinha As Integer = f_ProdutosInventarios.grdEtiquetas.Rows.Add()
        ' The new label row is made current before Procura_Produto_GrdEtq is called, so the
        ' product code entered in it gets resolved.
        f_ProdutosInventarios.grdEtiquetas.CurrentCell = f_ProdutosInventarios.grdEtiquetas.Rows(varLinha).Cells("EtqCodigoProduto")
        f_ProdutosInventarios.grdEtiquetas.Rows(varLinha).Cells("EtqCodigoProduto").Value = lblID.Text
        f_ProdutosInventarios.Procura_Produto_GrdEtq()
    End Sub

    Private Sub cmdFoto_Click(sender As Object, e As EventArgs) Handles cmdFoto.Click
        ' A photo can be attached only to a saved product, because it is stored under lblID.
        If lblID.Text = "" Then Exit Sub
        Dim varArquivo As New OpenFileDialog
        varArquivo.Filter = "Imagens|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
        If varArquivo.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Image.FromFile keeps the file open while picFoto holds the image.
        picFoto.Image = Image.FromFile(varArquivo.FileName)
        Grava_Foto("Produtos", lblID.Text, "Foto", picFoto.Image)
    End Sub

    Private Sub cmdTassociada_Click(sender As Object, e As EventArgs) Handles cmdTassociada.Click
        f_Produtos_Mais.Show()
        f_Produtos_Mais.Select()
    End Sub

    Private Sub cmdMinimizar_Click(sender As Object, e As EventArgs) Handles cmdMinimizar.Click
        Efect_Form(Me, "Minimize", "D")
    End Sub

    '------------------------------  MOVER FORM
    Private Sub barTitulo_MouseDown(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseDown
        ' Stores the cursor's offset from the form's corner. With the cursor at X 500 and the
        ' form's left edge at 300, the offset is 200, so moving the cursor to 520 puts the left
        ' edge at 320.
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove
        ' The form moves only between MouseDown and MouseUp on the title bar.
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub barTitulo_MouseUp(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseUp
        drag = False
    End Sub
End Class
