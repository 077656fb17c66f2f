' Records cash entries, withdrawals and transfers between cash drawers, and prints drawer reports
' and withdrawal receipts. cmdConfirma_Click checks the amount and the drawers. It writes one
' movement for each payment row from f_Pagamentos and one cash row for any remainder through
' BancoDados.Caixa_Diario. It then picks Grava_AutoItem, Grava_TransferenciaPDV or
' Grava_TransferenciaDC, based on the item combo and the destination label. Procura_Caixa and
' Procura_CaixaDest turn typed codes into three-digit codes and descriptions, and the writers read
' these back from the labels. Printing tries an HTML-to-PDF template first, then falls back to an
' Excel workbook or an HTML page sent to the print helper.
Imports MySql.Data.MySqlClient
Partial Public Class f_Caixa_FD_Cad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each validation exits before the button is disabled, so a rejected confirm leaves it usable.
    ''' Once the checks pass, the button stays disabled until the end, which blocks a second click
    ''' while rows are being written.
    ''' </summary>
    Sub cmdConfirma_Click(sender As Object, e As EventArgs) Handles cmdConfirma.Click
        Dim i, varAuto, varEstoque As Integer
        Dim varTexto, varTipoES, varDescricaoES As String
        Dim varValor As Double
        '------------------------------------------------------------------------------------------------
        If IsNumeric(txtValor.Text) = False Then
            ' Typed text must be numeric before anything is written.
            MsgBox("Necessário um valor.", MsgBoxStyle.Information, "Aviso")
            txtValor.Select() : Exit Sub
        End If
        '------------------------------------------------------------------------------------------------
        If cboItensRet.Text = "" Then
            ' A destination drawer is required only when no withdrawal item is chosen. With an
            ' item, the movement goes to Grava_AutoItem and no transfer is recorded.
            If lblCaixaDestino.Text = "" Then
                MsgBox("Selecione um " + LblTitCaixaOD.Text + ".", MsgBoxStyle.Information, "Aviso") : Exit Sub
            End If
        End If
        '------------------------------------------------------------------------------------------------
        If lblCaixaCod.Text = lblCodCaixaDest.Text Then
            MsgBox("Caixa origem e caixa destino não podem ser iguais.", MsgBoxStyle.Information, "Aviso") : Exit Sub
        End If
        '------------------------------------------------------------------------------------------------
        cmdConfirma.Enabled = False
        '------------------------------------------------------------------------------------------------
        varTexto = txtMotivo.Text
        ' The item text carries a label before a '◘' marker. Only the trimmed part before the
        ' marker prefixes the reason. Example: item 'Vale ◘ 12' with reason 'lanche' gives 'Vale
        ' lanche'.
        If cboItensRet.Text <> "" Then
            varTexto = Trim(Trim(Mid(cboItensRet.Text, 1, InStr(cboItensRet.Text, "◘") - 1)) + " " + txtMotivo.Text)
        End If

        ' A withdrawal is stored as outflow 'S' with a negative amount, and everything else as
        ' inflow 'E' with a positive amount. Example: 50 typed on a withdrawal becomes -50.
        If InStr(LblTipoES.Text, "Retirada de caixa") <> 0 Then
            varTipoES = "S"
            varDescricaoES = "Retirada"
            varValor = (CDbl(txtValor.Text) * -1)
        Else
            varTipoES = "E"
            varDescricaoES = "Entrada"
            varValor = CDbl(txtValor.Text)
        End If
        '------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------
        'Verificar se entrada/retirada é em cartão, cheque etc
        '------------------------------------------------------------------------------------------------
        Dim sqlA As String, varCodPag As String, varDescPag As String
        Dim varItem As Integer
        ' Starts from the full typed amount. Each payment row written below is subtracted, and
        ' whatever remains is booked as cash afterwards.
        Dim varSubTotal As Double = CDbl(txtValor.Text)
        ' The payment grid of f_Pagamentos is used only when varTela shows that form was last
        ' opened for this screen.
        If f_Pagamentos.varTela = "caixa_fd" Then
            For i = 0 To f_Pagamentos.grdPgtos.Rows.Count - 1
                ' Rows with an empty description are blank lines and are skipped.
                If f_Pagamentos.grdPgtos.Rows(i).Cells("Descricao").FormattedValue.ToString <> "" Then
                    varCodPag = f_Pagamentos.grdPgtos.Rows(i).Cells("Codigo").FormattedValue.ToString
                    varDescPag = f_Pagamentos.grdPgtos.Rows(i).Cells("CD").FormattedValue.ToString
                    Dim varValorPag As String = f_Pagamentos.grdPgtos.Rows(i).Cells("Valor").FormattedValue.ToString
                    ' Only the stored value is negated. The subtraction from varSubTotal below
                    ' reads the original positive cell value, so the remainder logic works the
                    ' same for both directions.
                    If varTipoES = "S" Then
                        varValorPag = CDbl(varValorPag) * -1
                    End If
                    BancoDados.Caixa_Diario("", lblCaixaCod.Text, varTipoES,
                                                varCodPag, varDescPag, varTexto,
                                                Format(CDbl(varValorPag) * 1, "0.00"), "",
                                                "",
                                                varDescricaoES, cmdDate.Value, "")
                    ' Example: an amount of 100 with a card row of 30 leaves 70 to be booked as
                    ' cash.
                    varSubTotal = varSubTotal - (CDbl(f_Pagamentos.grdPgtos.Rows(i).Cells("Valor").FormattedValue.ToString) * 1)
                End If
            Next
        End If
        '------------------------------------------------------------------------------------------------
        '****************************************************************************
        'Caixa também trabalha com reposição de troco, então quando não é informada nenhuma forma de pagamento, a reposição é em dinheiro
        If varSubTotal > 0 Then ' Havia esquecido de dinheiro ?
            ' A remainder of zero or less writes no cash row, so a fully split amount produces
            ' only the grid rows. For a withdrawal the remainder is negated like the other rows.
            ' Example: a withdrawal of 80 with no grid rows writes one 'Din' row of -80.00.
            BancoDados.Caixa_Diario("", lblCaixaCod.Text, varTipoES, "Din", "",
                                          varTexto,
                                          Format(If(varTipoES = "S", varSubTotal * -1, varSubTotal), "0.00"), "",
                                          "",
                                          varDescricaoES, cmdDate.Value, "")
        End If
        '****************************************************************************
        If cboItensRet.Text <> "" Then
            ' A chosen withdrawal item takes precedence over the destination drawer.
            Grava_AutoItem()
        Else
            If lblCaixaDestino.Text <> "" Then ' Grava transferência
                ' A destination whose description contains 'PDV - Atendimento' gets a direct
                ' payments row. Any other destination gets a mirror entry through
                ' Caixa_Demonstrativo.
                If InStr(lblCaixaDestino.Text, "PDV - Atendimento") <> 0 Then
                    Grava_TransferenciaPDV()
                Else
                    Grava_TransferenciaDC(varTipoES)
                End If
            End If
        End If
        '------------------------------------------------------------------------------------------------
        If InStr(LblTipoES.Text, "Retirada de caixa") <> 0 Then ImprimeComprovanteRetirada()
        '------------------------------------------------------------------------------------------------
        Call Processa_Caixa()
        Try
            ' Clearing the selection resets the item combo for the next movement. Any exception
            ' here is swallowed, so the button is still re-enabled below.
            cboItensRet.SelectedIndex = -1
        Catch ex As Exception
        End Try
        cmdConfirma.Enabled = True
    End Sub
    '***************************************************************************************************
    Private Sub txtValor_LostFocus(sender As Object, e As EventArgs) Handles txtValor.LostFocus
        ' Non-numeric text is left as it is, so cmdConfirma_Click can report it. Numeric text is
        ' rewritten with two decimals; for example 12.5 becomes 12.50, with the separator
        ' following the current culture.
        If IsNumeric(txtValor.Text) = False Then
            Exit Sub
        End If
        txtValor.Text = Format(CDbl(txtValor.Text) * 1, "0.00")

    End Sub
    '***************************************************************************************************
    Private Sub txtValor_TextChanged(sender As Object, e As EventArgs) Handles txtValor.TextChanged
        AFuncoes.TextBoxMoeda(sender)
    End Sub
    '***************************************************************************************************
    Private Sub cmdCaixaFind_Click(sender As Object, e As EventArgs) Handles cmdCaixaFind.Click
        f_Caixas_Find.Show()
        ' varTela marks this request as coming from the origin drawer. cmdCaixaFindDest_Click sets
        ' a different value for the destination.
        f_Caixas_Find.varTela = "Caixa-FD"
        f_Caixas_Find.Select()

    End Sub
    '***************************************************************************************************
    Public Sub Procura_Caixa()
        ' Pads the origin code to three digits (e.g. '7' becomes '007') and shows its description
        ' and type from Caixas for the current store. It then refreshes the drawer view. An
        ' unknown code leaves the description empty, but the refresh still runs.
        lblCaixaDescricao.Text = ""
        If lblCaixaCod.Text = "" Then
            Exit Sub
        End If
        lblCaixaCod.Text = Format(CDbl(lblCaixaCod.Text) * 1, "000")
        Dim sqlA As String
        sqlA = "Select * from Caixas Where CodigoLoja = @CodigoLoja and CodigoCaixa = @CodigoCaixa;"
        Dim sqlLoad As New MySqlDataAdapter(sqlA, BancoDados.ADOCom)
        sqlLoad.SelectCommand.Parameters.AddWithValue("@CodigoLoja", BancoDados.varVG_Empresa.CodigoLoja)
        sqlLoad.SelectCommand.Parameters.AddWithValue("@CodigoCaixa", lblCaixaCod.Text)
        Dim sqlRd As New DataTable
        sqlLoad.Fill(sqlRd)
        If sqlRd.Rows.Count > 0 Then
            lblCaixaDescricao.Text = sqlRd.Rows(0).Item("Descricao").ToString + "  (" + sqlRd.Rows(0).Item("TipoCaixa").ToString + ")"
        End If
        fraCaixaPadrao.Visible = False
        ' The panel for making this drawer the local default appears only when the stored
        ' 'PDV-Caixa' setting differs from this code and the logged-in user code is '000'.
        If BancoDados.Config_VeltaTia("PDV-Caixa", lblCaixaCod.Text, True, False, "*", "") <> lblCaixaCod.Text Then
            If f_Principal.lblUsuarioCod.Text = "000" Then ' Apenas administrador pode alterar a configuração
                fraCaixaPadrao.Visible = True
            End If
        End If
        Call Processa_Caixa()

    End Sub
    '***************************************************************************************************
    Private Sub Grava_TransferenciaPDV()
        '----------------------------------------------------------------------------------------------------------------------------------------------------------------------
        Dim sqlA As String = "Select * from pagamentos Where Id_Chave = 'NovoNovoNovo';"
        ' The select gives the adapter the table's columns and lets the command builder produce
        ' the insert. The new row is added to the filled table and written by Update.
        Dim sqlLoad As New MySqlDataAdapter(sqlA, BancoDados.ADOCom)
        Dim sqlRd As New DataTable
        Dim sqlWrt As New MySqlCommandBuilder(sqlLoad)
        sqlLoad.Fill(sqlRd)
        Dim NewRow As DataRow = sqlRd.NewRow()
        sqlRd.Rows.Add(NewRow)
        Dim v_Chave As String
        Dim RanGen2 As New System.Random
        ' The key joins the date as yyMMdd, the time as HHmmss, the milliseconds and a random
        ' number from 0 to 998. The last two parts are not zero-padded, so the key length varies.
        v_Chave = Format(DateTime.Now, "yyMMdd") + Format(TimeOfDay, "HHmmss") & DateTime.Now.Millisecond & RanGen2.Next(0, 999)
        NewRow("Id_Chave") = v_Chave
        NewRow("Cabin_Loja") = BancoDados.varVG_Empresa.CodigoLoja
        NewRow("Cabin_Usu") = f_Principal.lblUsuarioCod.Text + " - " + f_Principal.lblUsuarioNome.Text
        '----------------------------------------------------
        NewRow("Id_Referencia") = ""
        NewRow("CodigoLoja") = BancoDados.varVG_Empresa.CodigoLoja
        ' The destination drawer receives an inflow of the full typed amount in cash, however the
        ' origin side was split among payment forms.
        NewRow("Caixa") = lblCodCaixaDest.Text
        NewRow("TipoES") = "E"
        NewRow("OrigemPagamento") = "Transf. Caixa"
        '----------------------------------------------------
        NewRow("Valor") = CDbl(txtValor.Text)
        ' DataIND holds the date as yyyyMMdd text, the same form Grava_Fechamento filters on. It
        ' takes the current date, not cmdDate.
        NewRow("DataIND") = Format(DateTime.Now, "yyyyMMdd")
        NewRow("HoraTXT") = Format(TimeOfDay, "HH:mm:ss")
        NewRow("CodigoPagamento") = "Din"
        NewRow("DescricaoPagamento") = "Dinheiro"
        NewRow("Complemento") = txtMotivo.Text
        sqlWrt.GetUpdateCommand()
        sqlLoad.Update(sqlRd)
        BancoDados.BD_Id_Chave("pagamentos", v_Chave)

    End Sub
    '***************************************************************************************************
    Private Sub Grava_TransferenciaDC(ByVal varTipoES As String)
        '--------------------------------------------------------------------------------
        If varTipoES = "E" Then
            ' The destination receives the opposite direction of the origin. An origin inflow
            ' becomes an outflow 'S' with a negated amount there, and an origin withdrawal becomes
            ' an inflow 'E'. The code is LS/LE when the destination label lacks '(Administrativo)'
            ' and TS/TE when it contains it. Example: an origin entry of 30 to a
            ' non-administrative destination writes -30 with 'LS'.
            If InStr(lblCaixaDestino.Text, "(Administrativo)") = 0 Then ' Destino deve ser uma PDV
                BancoDados.Caixa_Demonstrativo("FD", Date.Now, lblCodCaixaDest.Text,
                                                    "S", "", "", "",
                                                    "Transferência do Caixa (Adm) : " + lblCaixaDescricao.Text,
                                                    txtValor.Text * -1, "LS", "", "")
            Else
                BancoDados.Caixa_Demonstrativo("FD", Date.Now, lblCodCaixaDest.Text,
                                                    "S", "", "", "",
                                                    "Transferência do Caixa (PDV) : " + lblCaixaDescricao.Text,
                                                    txtValor.Text * -1, "TS", "", "")
            End If
        Else
            If InStr(lblCaixaDestino.Text, "(Administrativo)") = 0 Then ' Destino deve ser uma PDV
                BancoDados.Caixa_Demonstrativo("FD", Date.Now, lblCodCaixaDest.Text,
                                                    "E", "", "", "",
                                                    "Transferência do Caixa (Adm) : " + lblCaixaDescricao.Text,
                                                    txtValor.Text, "LE", "", "")
            Else
                BancoDados.Caixa_Demonstrativo("FD", Date.Now, lblCodCaixaDest.Text,
                                                    "E", "", "", "",
                                                    "Transferência do Caixa (PDV) : " + lblCaixaDescricao.Text,
                                                    txtValor.Text, "TE", "", "")
            End If
        End If
        '--------------------------------------------------------------------------------
    End Sub
    '***************************************************************************************************
    Private Sub Grava_Fechamento()
        '*******************************************************************
        Dim dtRd As New DataTable

        ' Loads the cash rows of the chosen day for the origin drawer into grdDet, ordered by
        ' time. TipoAF comes from the joined pagamentos_formas. A payment with no matching form
        ' has a null TipoAF, and the <> 'F' test drops it as well.
        Dim sqlA As String = "Select pagamentos.* from pagamentos " +
                             "left join pagamentos_formas on pagamentos.codigopagamento = pagamentos_formas.codigopagamento "
        Dim varSQL As String = ""
        varSQL = " Where DataIND = @DataIND and pagamentos.CodigoPagamento = 'Din' and TipoAF <> 'F' "
        varSQL = varSQL + " and pagamentos.Caixa = @Caixa "
        varSQL = varSQL + " Order by pagamentos.horaTXT "
        sqlA = sqlA + varSQL

        Dim sqlLoad As New MySqlDataAdapter(sqlA, BancoDados.ADOCom)
        sqlLoad.SelectCommand.Parameters.AddWithValue("@DataIND", Format(cmdDate.Value, "yyyyMMdd"))
        sqlLoad.SelectCommand.Parameters.AddWithValue("@Caixa", lblCaixaCod.Text)
        Dim sqlWrt As New MySqlCommandBuilder(sqlLoad)
        ' With generation off, only the grid's predefined columns show. This undoes
        ' txtSql_KeyDown, which turns generation on.
        grdDet.AutoGenerateColumns = False
        sqlLoad.Fill(dtRd)
        grdDet.DataSource = dtRd
        grdDet.Refresh()
        LblTotalDet.Text = "0"

        Dim fCor As Color
        ' Later checks override earlier ones, so a negative value is shown in red even when the
        ' origin is Abertura, Entrada or C.Receber.
        For Each dgRow As DataGridViewRow In grdDet.Rows
            fCor = Color.Black
            If dgRow.Cells("Origem").Value.ToString.Equals("Abertura") = True Then
                fCor = Color.DarkBlue
            End If
            If dgRow.Cells("Origem").Value.ToString.Equals("Entrada") = True Then
                fCor = Color.DarkGreen
            End If
            If dgRow.Cells("Origem").Value.ToString.Equals("C.Receber") = True Then
                fCor = Color.DarkGreen
            End If
            If (CDbl(dgRow.Cells("ValorTXT").Value.ToString) * 1) < 0 Then
                fCor = Color.Firebrick
            End If
            grdDet.Rows(dgRow.Index).Cells("Hora").Style.ForeColor = fCor
            grdDet.Rows(dgRow.Index).Cells("Origem").Style.ForeColor = fCor
            grdDet.Rows(dgRow.Index).Cells("Pagamento").Style.ForeColor = fCor
            grdDet.Rows(dgRow.Index).Cells("Complemento").Style.ForeColor = fCor
            grdDet.Rows(dgRow.Index).Cells("ValorTXT").Style.ForeColor = fCor
            ' The running total is kept as label text and re-parsed on every row. Example: rows of
            ' 100 and -20 leave 80, which is then formatted as currency.
            LblTotalDet.Text = CDbl(LblTotalDet.Text) + ((CDbl(dgRow.Cells("ValorTXT").FormattedValue.ToString) * 1))
        Next
        LblTotalDet.Text = FormatCurrency(LblTotalDet.Text)

    End Sub
    '***************************************************************************************************
    Public Sub Procura_CaixaDest()
        ' Same lookup as Procura_Caixa, but for the destination. A found code is also passed to
        ' Config_VeltaTia under 'DC-CaixaAdmPadrao'. If the code is not found, the description
        ' stays empty, and cmdConfirma_Click then asks for a destination unless an item is chosen.
        lblCaixaDestino.Text = ""
        If lblCodCaixaDest.Text = "" Then
            Exit Sub
        End If
        lblCodCaixaDest.Text = Format(CDbl(lblCodCaixaDest.Text) * 1, "000")

        Dim sqlA As String
        sqlA = "Select * from Caixas Where CodigoLoja = @CodigoLoja and CodigoCaixa = @CodigoCaixa;"
        Dim sqlLoad As New MySqlDataAdapter(sqlA, BancoDados.ADOCom)
        sqlLoad.SelectCommand.Parameters.AddWithValue("@CodigoLoja", BancoDados.varVG_Empresa.CodigoLoja)
        sqlLoad.SelectCommand.Parameters.AddWithValue("@CodigoCaixa", lblCodCaixaDest.Text)
        Dim sqlRd As New DataTable
        sqlLoad.Fill(sqlRd)
        If sqlRd.Rows.Count > 0 Then
            lblCaixaDestino.Text = sqlRd.Rows(0).Item("Descricao").ToString + "  (" + sqlRd.Rows(0).Item("TipoCaixa").ToString + ")"
            BancoDados.Config_VeltaTia("DC-CaixaAdmPadrao", lblCodCaixaDest.Text, False, True, "*", "")
        End If

    End Sub
    '***************************************************************************************************
    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click
        Imprime_CaixaResumo()

    End Sub
    '***************************************************************************************************
    Private Sub Imprime_CaixaResumo()
        Dim varImpPadrao As String
        ' The default printer name comes from the 'NFCe-ImpressoraPadrao' setting.
        varImpPadrao = BancoDados.Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", "")
        '-----------------------------------------------------------------------------------------------------
        Dim varArq As String = ""
        varArq = AFuncoes.App_Path + "\Relatorios\Caixa\PDF2p-FD-Resumo.html"
        varArq = AFuncoes.App_Path + "\Relatorios\Caixa\PDF2-FD-Resumo.html"

        '------------------------------------------------------------------------
        If IO.File.Exists(Path_Local(varArq)) = True Then
            Dim XCls As New Veltatia_PDF_Form
            XCls.GeraPDF(Me, varArq)
            XCls.PDF_Print(varArq, varImpPadrao)
            XCls.PDF_Open(varArq)
        Else
            LblStatus.Text = "imrprimindo caixa resumido ... 1"
            Application.DoEvents()

            Dim oExcel As New Microsoft.Office.Interop.Excel.Application
            oExcel.Visible = False
            Dim oBooks As Microsoft.Office.Interop.Excel.Workbooks = oExcel.Workbooks
            Dim oBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
            Try
            ' The workbook is opened read-only (third argument). Close(False) in Finally discards
            ' every change made to the template.
            oBook = oBooks.Open(AFuncoes.App_Path + "\docs\CaixaFD_Res.xlsx", , True)
            oSheet = oBook.Worksheets("sheet1")

            '-------------------------------------------------------------------------------------
            '-------------------------------------------------------------------------------------
            If IO.File.Exists(Path_Local(AFuncoes.App_Path + "\docs\Logo_NFCe.jpg.JPG")) = True Then
                ' With a logo file, the image goes at the top left and row 9 is made taller.
                ' Without one, the trade name goes in B4.
                oSheet.Shapes.AddPicture(AFuncoes.App_Path + "\docs\Logo_NFCe.jpg.JPG", Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoTrue, 0, 0, 220, 55)
                oSheet.Rows(9).RowHeight = 40
            Else
                oSheet.Cells(4, 2) = BancoDados.varVG_Empresa.NomeFantasia
            End If
            '-------------------------------------------------------------------------------------
            Dim varNomeFantasia, varInscrEstadual, varCNPJ, varEndereco As String
            varNomeFantasia = BancoDados.varVG_Empresa.Nome
            oSheet.Cells(5, 2) = " " + varNomeFantasia
            varInscrEstadual = BancoDados.varVG_Empresa.InscricaoEstadual
            varCNPJ = BancoDados.varVG_Empresa.CNPJ
            oSheet.Cells(6, 2) = "CNPJ : " + varCNPJ + "  " + " IE : " + varInscrEstadual
            varEndereco = BancoDados.varVG_Empresa.End_Rua
            varEndereco = varEndereco + ", " + BancoDados.varVG_Empresa.End_Numero + " - Fone : " + AFuncoes.LeftPN(BancoDados.varVG_Empresa.Telefone, 14)
            oSheet.Cells(7, 2) = " " + varEndereco
            '-------------------------------------------------------------------------------------
            Dim varData As String
            varData = Format(DateTime.Now, "dd/MM/yyyy")
            oSheet.Cells(12, 3) = " " + varData
            ' The leading apostrophe keeps Excel from turning '007' into 7.
            oSheet.Cells(13, 3) = "'" + lblCaixaCod.Text
            '-------------------------------------------------------------------------------------
            '-------------------------------------------------------------------------------------
            Dim iRow As Integer = 17
            ' Each nonblank payment row inserts a sheet row at iRow and writes into the row above
            ' it. Entries therefore stack from row 16 downward while the template rows below are
            ' pushed down. Example: two payments fill rows 16 and 17.
            For i As Integer = 0 To grdPgtos.Rows.Count - 1
                If grdPgtos.Rows(i).Cells("Descricao").FormattedValue <> "" Then
                    oSheet.Rows(iRow).Insert()
                    oSheet.Cells(iRow - 1, 2) = "' " & grdPgtos.Rows(i).Cells("Descricao").FormattedValue
                    oSheet.Cells(iRow - 1, 3) = grdPgtos.Rows(i).Cells("Valor").FormattedValue
                    '-------------------------------------------------------------------------------------
                    iRow = iRow + 1
                End If
            Next
            ' The row after the last entry gets filler text and zero height so it does not print.
            ' This is the blank row from the last insert, or row 16 when nothing was written.
            oSheet.Cells(iRow - 1, 2) = "AAAAAAAAAAA"
            oSheet.Rows(iRow - 1).RowHeight = 0
            iRow = iRow + 5
            '-------------------------------------------------------------------------------------
            '-------------------------------------------------------------------------------------
            Call AFuncoes.TempoMilisec(500, True)

            oSheet.PrintOut(Copies:=1, Collate:=True)
            LblStatus.Text = "impressão xml ... 4"
            Application.DoEvents()
            Finally
            ' Cleanup runs even if opening or printing fails. The workbook is closed unsaved,
            ' Excel is quit and each COM object is released through AFuncoes.releaseObject.
            If oBook IsNot Nothing Then oBook.Close(False)
            oExcel.Quit()
            AFuncoes.releaseObject(oExcel)
            If oBook IsNot Nothing Then AFuncoes.releaseObject(oBook)
            If oSheet IsNot Nothing Then AFuncoes.releaseObject(oSheet)
            AFuncoes.releaseObject(oBooks)
            End Try
        End If

    End Sub
    '***************************************************************************************************
    Private Sub cmdConfiguraCaixaLocal_Click(sender As Object, e As EventArgs) Handles cmdConfiguraCaixaLocal.Click
        ' Passes this drawer code to Config_VeltaTia as the 'PDV-Caixa' setting and hides the
        ' panel that Procura_Caixa showed.
        BancoDados.Config_VeltaTia("PDV-Caixa", lblCaixaCod.Text, True, True, "*", "")
        fraCaixaPadrao.Visible = False

    End Sub
    '***************************************************************************************************
    Private Sub cmdImprimirDet_Click(sender As Object, e As EventArgs) Handles cmdImprimirDet.Click
        Dim varArq As String
        varArq = AFuncoes.App_Path + "\Relatorios\Caixa\PDF2-CaixaDet48.html"
        ' The CaixaDet48 template is tried first and printed with PDF_Print2 on the NFCe printer.
        ' If only the A4 template exists, it uses the NFe printer and also opens the PDF. With
        ' neither template, nothing happens.
        If IO.File.Exists(Path_Local(varArq)) = True Then
            Dim XCls As New Veltatia_PDF_Form
            XCls.GeraPDF(Me, varArq)
            Dim varImpPadrao As String
            varImpPadrao = BancoDados.Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", "")
            '***************************************************************************************************************************************
            AFuncoes.PDF_Print2(varArq, varImpPadrao)
            '***************************************************************************************************************************************
        Else
            varArq = AFuncoes.App_Path + "\Relatorios\Caixa\PDF2-CaixaDetA4.html"
            If IO.File.Exists(Path_Local(varArq)) = True Then
                Dim XCls As New Veltatia_PDF_Form
                XCls.GeraPDF(Me, varArq)
                Dim varImpPadrao As String
                varImpPadrao = BancoDados.Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", "")
                XCls.PDF_Print(varArq, varImpPadrao)
                XCls.PDF_Open(varArq)
            End If
        End If


    End Sub
    '***************************************************************************************************
    Private Sub cmdCaixaFindDest_Click(sender As Object, e As EventArgs) Handles cmdCaixaFindDest.Click
        f_Caixas_Find.Show()
        f_Caixas_Find.varTela = "Caixa-FD-Dest"
        f_Caixas_Find.Select()

    End Sub
    '***************************************************************************************************
    Private Sub txtSql_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSql.KeyDown
        ' Enter searches all payments rows whose Complemento contains the typed text, with no date
        ' or drawer filter, and shows every column. The text goes in as a parameter wrapped in %
        ' wildcards.
        If e.KeyCode = Keys.Enter Then
            Dim dtRd As New DataTable
            Dim varSQL As String = ""
            varSQL = " Where Complemento like @Complemento "
            varSQL = varSQL + " Order by pagamentos.horaTXT "
            Dim sqlA As String = "Select pagamentos.* from pagamentos " +
                                 "left join pagamentos_formas on pagamentos.codigopagamento = pagamentos_formas.codigopagamento " + varSQL
            Dim sqlLoad As New MySqlDataAdapter(sqlA, BancoDados.ADOCom)
            sqlLoad.SelectCommand.Parameters.AddWithValue("@Complemento", "%" + txtSql.Text + "%")
            sqlLoad.Fill(dtRd)
            grdDet.AutoGenerateColumns = True
            grdDet.DataSource = dtRd
            grdDet.Refresh()
        End If
    End Sub
    '***************************************************************************************************
    Private Sub Label11_DoubleClick(sender As Object, e As EventArgs) Handles Label11.DoubleClick
        ' txtSql stays hidden until this label is double-clicked.
        txtSql.Visible = True
    End Sub
    '***************************************************************************************************
    Private Sub LblTipoES_Click(sender As Object, e As EventArgs) Handles LblTipoES.Click
        ' Clicking the movement-type label reprints the withdrawal receipt through the HTML route.
        ' The steps match the fallback in ImprimeComprovanteRetirada.
        Dim varPath As String = AFuncoes.App_Path() & "\Relatorios\Caixa\ComprovanteRetirada.html"
        Dim varFile As String = AFuncoes.App_Path() & "\Relatorios\Caixa\Rel-ComprovanteRetirada.html"
        Dim varHtml As String = "", varStatus As String = ""
        Af_html.Form_to_HTML(Me, varPath, varFile, varHtml, varStatus)
        ' Two-second pauses are placed around the print call.
        Call AFuncoes.TempoMilisec(2000, True)
        AFuncoes.WebPrint(Me, AFuncoes.App_Path + "\Relatorios\Caixa\Rel-ComprovanteRetirada.html")
        Call AFuncoes.TempoMilisec(2000, True)
    End Sub
    '***************************************************************************************************
    Private Sub ImprimeComprovanteRetirada()
        Dim varImpPadrao As String
        ' Called from cmdConfirma_Click only after a withdrawal is confirmed. It prefers the PDF
        ' template on the NFCe printer.
        varImpPadrao = BancoDados.Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", "")
        '-----------------------------------------------------------------------------------------------------
        Dim varArq As String = ""
        varArq = AFuncoes.App_Path + "\Relatorios\Caixa\PDF2-ComprovanteRetirada.html"
        If IO.File.Exists(Path_Local(varArq)) = True Then
            Dim XCls As New Veltatia_PDF_Form
            XCls.GeraPDF(Me, varArq)
            XCls.PDF_Print(varArq, varImpPadrao)
            XCls.PDF_Open(varArq)
        Else
            ' Without the PDF template, this form is passed with the ComprovanteRetirada.html
            ' template to Form_to_HTML, which writes Rel-ComprovanteRetirada.html. That output is
            ' then printed.
            Dim varPath As String = AFuncoes.App_Path() & "\Relatorios\Caixa\ComprovanteRetirada.html"
            Dim varFile As String = AFuncoes.App_Path() & "\Relatorios\Caixa\Rel-ComprovanteRetirada.html"
            Dim varHtml As String = "", varStatus As String = ""
            Af_html.Form_to_HTML(Me, varPath, varFile, varHtml, varStatus)
            Call AFuncoes.TempoMilisec(2000, True)
            AFuncoes.WebPrint(Me, AFuncoes.App_Path + "\Relatorios\Caixa\Rel-ComprovanteRetirada.html")
            Call AFuncoes.TempoMilisec(2000, True)
        End If
    End Sub
End Class
