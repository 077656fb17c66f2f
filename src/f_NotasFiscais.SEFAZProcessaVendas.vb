' Writes the result of a SEFAZ fiscal-document transmission back onto the matching VendaC sale
' row. It also appends steps to a plain-text log, loads the filtered sales list into grdDet, and
' sums sale subtotals per CFOP into grdCFOP. Grava_Atualizacao_SEFAZ expects the varSEFAZ_*
' fields, txtNumeroIni and lblChave to be filled before it is called, and it writes through the
' shared ADOCom connection. Processa_VendasG binds the grid first and then calls PintaGrd, which
' reads the bound cells to color rows, set icons and total them. It finally raises the selection
' handler so the selection-dependent controls match the new rows.
Partial Public Class f_NotasFiscais
    Inherits System.Windows.Forms.Form

    '##########################################################################################################################################
    '#    SEFAZ                                                                                                                               #
    '##########################################################################################################################################
    '##########################################################################################################################################

    Private Sub Grava_Atualizacao_SEFAZ()
        ' An empty document type, return code or status stops here with a message, before any
        ' query runs, so nothing is written.
        If varSEFAZ_TipoDoc = "" Or varSEFAZ_Retorno = "" Or varSEFAZ_Situacao = "" Then
            MsgBox("Erro atu Sefaz")
            Exit Sub
        End If

        ' The series defaults to "1" when the typed number has no dot.
        Dim sPDV As String = "1"
        Dim sNumero As String = txtNumeroIni.Text


        ' The typed text can be "number.series": "123.2" gives sPDV "2" (at most five characters
        ' after the dot) and sNumero "000123". InStr returns the dot's position, and any nonzero
        ' position counts as True.
        If InStr(sNumero, ".") Then
            sPDV = Mid(sNumero, InStr(sNumero, ".") + 1, 5)
            sNumero = Format(Mid(sNumero, 1, InStr(sNumero, ".") - 1) * 1, "000000")
        End If

        ' This runs on both paths. Multiplying by 1 converts the text to a number, so "45" becomes
        ' "000045" and text that is not numeric throws.
        sNumero = Format(sNumero * 1, "000000")

        ' NFCe and any other type match on number and series. The NFe and NFSe queries match on
        ' the number only, newest id first. @Serie is added either way and is unused by those two
        ' queries.
        Dim varComandoSQL As String = "Select * from VendaC Where N_CupomFiscal = @Numero and NumeroSerie = @Serie ;"
        If varSEFAZ_TipoDoc = "NFe" Then varComandoSQL = "Select * from VendaC Where N_NFe = @Numero Order by id desc;"
        If varSEFAZ_TipoDoc = "NFSe" Then varComandoSQL = "Select * from VendaC Where N_RPS = @Numero Order by id desc;"

        Dim Tabela As New MySql.Data.MySqlClient.MySqlDataAdapter(varComandoSQL, ADOCom)
        Tabela.SelectCommand.Parameters.AddWithValue("@Numero", sNumero)
        Tabela.SelectCommand.Parameters.AddWithValue("@Serie", sPDV)
        Dim RegistrosVenda As New DataTable
        ' The command builder derives the UPDATE used at the end from this adapter's SELECT, so
        ' the row is later saved through Tabela.
        Dim AutoGeraComando As New MySql.Data.MySqlClient.MySqlCommandBuilder(Tabela)
        Tabela.Fill(RegistrosVenda)
        Dim ResgatarRegVenda As DataRow

        If RegistrosVenda.Rows.Count > 0 Then
            ResgatarRegVenda = RegistrosVenda.Rows(0)

            ' For NFCe, when both the returned cNF and the stored CodigoNF are present and differ,
            ' the sale is left unchanged and a numbering difference is logged with the number.
            If varSEFAZ_cNF <> "" And ResgatarRegVenda("CodigoNF").ToString <> "" And varSEFAZ_TipoDoc = "NFCe" Then
                If varSEFAZ_cNF <> ResgatarRegVenda("CodigoNF").ToString Then
                    Grava_Log_Net("Nuvem", "Numeracao", "", "Diferença : " & sNumero)
                    Exit Sub
                End If
            End If
        Else
            ' Only the "cusco" version tries the lookup by cNF; any other version shows a message
            ' and stops.
            If varSistemaVersao = "cusco" Then
                ' When no sale carries this number, the newest sale of the same series with the
                ' returned cNF, on or after the authorization date when there is one, is used. It
                ' then receives the number in N_CupomFiscal.
                varComandoSQL = "Select * from VendaC Where CodigoNF = @CodigoNF and (@DataOperacao is null or DataOperacao >= @DataOperacao) and  NumeroSerie = @Serie Order by Id Desc;"
                Tabela = New MySql.Data.MySqlClient.MySqlDataAdapter(varComandoSQL, ADOCom)
                Tabela.SelectCommand.Parameters.AddWithValue("@CodigoNF", varSEFAZ_cNF)
                ' An authorization date that is not a valid date is passed as null and skips the date filter.
                Tabela.SelectCommand.Parameters.AddWithValue("@DataOperacao", If(IsDate(varSEFAZ_DataAutorizacao), CObj(Format(CDate(varSEFAZ_DataAutorizacao), "yyyy-MM-dd")), DBNull.Value))
                Tabela.SelectCommand.Parameters.AddWithValue("@Serie", sPDV)
                RegistrosVenda = New DataTable
                ' The builder is rebuilt for the new adapter, so the final Update writes through
                ' the fallback query's row.
                AutoGeraComando = New MySql.Data.MySqlClient.MySqlCommandBuilder(Tabela)
                Tabela.Fill(RegistrosVenda)

                If RegistrosVenda.Rows.Count > 0 Then
                    ResgatarRegVenda = RegistrosVenda.Rows(0)
                    ' The fallback row takes the typed number, so the next lookup by number finds
                    ' it directly.
                    ResgatarRegVenda("N_CupomFiscal") = sNumero
                Else
                    If varSistemaVersao <> "cusco" Then
                        MsgBox("Não atualizou venda, codigoNF.", MsgBoxStyle.Information, "Aviso")
                    End If
                    Exit Sub
                End If
            Else
                MsgBox("Não atualizou vendac.", MsgBoxStyle.Information, "Aviso")
                Exit Sub

            End If

        End If

        ' The found row and the fallback row both reach this point. Status, return code, message
        ' and the current time are set on that single row.
        ResgatarRegVenda("SituacaoNF") = varSEFAZ_Situacao
        ResgatarRegVenda("CodigoRetornoSEFAZ") = varSEFAZ_Retorno
        ResgatarRegVenda("MotivoCancelamento") = varSEFAZ_Mensagem
        ResgatarRegVenda("DataRetornoSEFAZ") = Now


        ' When the label holds no digits, the returned key is appended to the label's existing
        ' text instead of replacing it.
        If AFuncoes.Somente_Numero(lblChave.Text) = "" And varSEFAZ_chaveDFe <> "" Then
            lblChave.Text = lblChave.Text & varSEFAZ_chaveDFe
        End If

        ' The sale date is overwritten only when the authorization date parses as a date.
        If IsDate(varSEFAZ_DataAutorizacao) Then ResgatarRegVenda("Data") = varSEFAZ_DataAutorizacao

        ' The key is stored only when the label's digits include something other than zeros. The
        ' full label text goes to the column for the document type, and NFSe uses N_NFServico.
        If AFuncoes.Somente_Numero(lblChave.Text).ToString.Replace("0", "") <> "" Then
            If varSEFAZ_TipoDoc = "NFCe" Then ResgatarRegVenda("N_ChaveNFCe") = lblChave.Text
            If varSEFAZ_TipoDoc = "NFe" Then ResgatarRegVenda("N_ChaveNFe") = lblChave.Text
            If varSEFAZ_TipoDoc = "NFSe" Then ResgatarRegVenda("N_NFServico") = lblChave.Text
        End If

        ' Forcing the UPDATE to be generated and then calling Update writes only modified rows,
        ' which here is the one row changed above.
        AutoGeraComando.GetUpdateCommand()
        Tabela.Update(RegistrosVenda)

    End Sub

    ''' <summary>
    ''' Appends one line, "time - step - document - wait", to Nfe-Log.TXT in the application folder.
    ''' AppendText creates the file when it does not exist.
    ''' </summary>
    Private Sub LogNFeTXT(varEtapa As String, varNFe As String, varTempoEspera As String)
        Dim PathLog As String = AFuncoes.App_Path() & "\Nfe-Log.TXT"

        Dim Objetowriter As IO.StreamWriter = IO.File.AppendText(PathLog)
        Dim varMsgLog As String = Now & " - " & varEtapa & " - " & varNFe & " - " & varTempoEspera
        Objetowriter.Write(varMsgLog & vbCrLf)

        Objetowriter.Flush()
        Objetowriter.Close()
    End Sub

    '##########################################################################################################################################
    '#  PROCESSA VENDAS                                                                                                                       #
    '##########################################################################################################################################
    '##########################################################################################################################################

    Private Sub Processa_VendasG()

        Dim Registros As New DataTable
        Dim Gravacao As MySql.Data.MySqlClient.MySqlDataAdapter

        Dim varComandoSQL As String

        ' Indexes 0 to 2 pick sales with a number in N_CupomFiscal, N_NFe or N_RPS. They exclude
        ' SituacaoNF '99' but keep null status explicitly, because a <> comparison with null is
        ' not true. Indexes 3 to 5 match a fixed status code instead.
        If cboTipoNF.SelectedIndex = 0 Then varComandoSQL = " Where CodigoLoja = @CodigoLoja and VendaC.N_CupomFiscal <> '' and (SituacaoNF <> '99' or SituacaoNF is null)"
        If cboTipoNF.SelectedIndex = 1 Then varComandoSQL = " Where CodigoLoja = @CodigoLoja and VendaC.N_NFe <> '' and (SituacaoNF <> '99' or SituacaoNF is null) "
        If cboTipoNF.SelectedIndex = 2 Then varComandoSQL = " Where CodigoLoja = @CodigoLoja and VendaC.N_RPS <> '' and (SituacaoNF <> '99' or SituacaoNF is null) "
        If cboTipoNF.SelectedIndex = 3 Then varComandoSQL = " Where CodigoLoja = @CodigoLoja and VendaC.SituacaoNF = 'TM' "
        If cboTipoNF.SelectedIndex = 4 Then varComandoSQL = " Where CodigoLoja = @CodigoLoja and VendaC.SituacaoNF = 'FZ' "
        If cboTipoNF.SelectedIndex = 5 Then varComandoSQL = " Where CodigoLoja = @CodigoLoja and VendaC.SituacaoNF = 'E3' "
        ' The dates are formatted yyyyMMdd and compared as text against DataIND, so both bounds
        ' are inclusive and either one can be left open.
        If cmdDataIni.Checked = True Then varComandoSQL = varComandoSQL & " and DataIND >= '" & Format(cmdDataIni.Value, "yyyyMMdd") & "'  "
        If cmdDataFim.Checked = True Then varComandoSQL = varComandoSQL & " and DataIND <= '" & Format(cmdDataFim.Value, "yyyyMMdd") & "'  "

        ' The series filter applies only when the combo text is numeric.
        If IsNumeric(cboSerie.Text) Then varComandoSQL = varComandoSQL & " and VendaC.NumeroSerie = @Serie "

        ' The register is matched as a substring with LIKE, so an empty value matches any non-null
        ' PDV.
        varComandoSQL = varComandoSQL & " and VendaC.PDV like concat('%', @Caixa, '%')"
        Dim varCaixa As String = mForms.cCombobox.GetValue(cboCaixa)

        ' The operation filter applies only when an operation is shown and its code is not "000".
        If lblOperacao.Text <> "" And lblCodigoOperacao.Text <> "000" Then varComandoSQL = varComandoSQL & " and CodigoTipoVenda = @Operacao "

        varComandoSQL = varComandoSQL & " Order by DataIND, HoraTXT "
        Dim varComandoExtraSQL As String = " left join operacoes on vendac.codigotipovenda = operacoes.codigo "

        ' The column list depends on the lblPadraoBD text. "nfe" takes DataE from the first ten
        ' characters of DataHora. Any other value adds DocChave, which joins the NFCe and NFe keys
        ' with nulls read as empty, plus the protocol, Data as DataE, and the client email.
        Select Case f_Sobre.lblPadraoBD.Text
            Case "nfe"
                Gravacao = New MySql.Data.MySqlClient.MySqlDataAdapter("Select VendaC.*, operacoes.descricao as operacao, operacoes.tipoes, mid(VendaC.DataHora, 1, 10) as DataE, Clientes.nome as cliente from VendaC left join Clientes on clientes.codigo = vendac.codigocliente " & varComandoExtraSQL & varComandoSQL, ADOCom)
            Case Else
                Gravacao = New MySql.Data.MySqlClient.MySqlDataAdapter("Select VendaC.*, concat(if(VendaC.N_ChaveNFCe is null,'',VendaC.N_ChaveNFCe ), if(VendaC.N_ChaveNFe is null,'',VendaC.N_ChaveNFe )) as DocChave, VendaC.NProtocoloSEFAZ, VendaC.Data as DataE, operacoes.descricao as operacao, operacoes.tipoes, Clientes.nome as cliente, Clientes.e_mail as email from VendaC left join Clientes on clientes.codigo = vendac.codigocliente " & varComandoExtraSQL & varComandoSQL, ADOCom)
        End Select

        ' All four parameters are added whether or not the built clause uses them.
        Gravacao.SelectCommand.Parameters.AddWithValue("@CodigoLoja", BancoDados.varVG_Empresa.CodigoLoja)
        Gravacao.SelectCommand.Parameters.AddWithValue("@Serie", cboSerie.Text)
        Gravacao.SelectCommand.Parameters.AddWithValue("@Caixa", varCaixa)
        Gravacao.SelectCommand.Parameters.AddWithValue("@Operacao", lblCodigoOperacao.Text)

        Gravacao.Fill(Registros)
        ' With AutoGenerateColumns off, only the designer's columns appear. The grid stays hidden
        ' while it is rebound and painted.
        grdDet.AutoGenerateColumns = False
        grdDet.Visible = False
        grdDet.DataSource = Registros
        grdDet.Refresh()

        ' PintaGrd must follow binding because it reads the new rows' cells.
        PintaGrd()
        grdDet.Visible = True

        cmdCancelExtra.Visible = False
        LblCancelLocal.Visible = False

        ' The handler is called directly so the controls that depend on the selection reflect the
        ' new data.
        grdDet_SelectionChanged(grdDet, EventArgs.Empty)

    End Sub

    '##########################################################################################################################################
    '#  PROCESSA VENDAS                                                                                                                       #
    '##########################################################################################################################################
    '##########################################################################################################################################
    Private Sub Processa_CFOP()
        Dim Registros As New DataTable
        Dim Gravacao As MySql.Data.MySqlClient.MySqlDataAdapter

        Dim varComandoSQL As String = ""

        ' Index 1 lists NFe numbers and every other index lists N_CupomFiscal. This query has no
        ' store, series or register filter.
        If cboTipoNF.SelectedIndex = 1 Then
            varComandoSQL = " Where VendaC.N_NFe <> '' and (SituacaoNF <> '99' or SituacaoNF is null) "
        Else
            varComandoSQL = " Where VendaC.N_CupomFiscal <> '' and (SituacaoNF <> '99' or SituacaoNF is null) "
        End If

        If cmdDataIni.Checked = True Then varComandoSQL = varComandoSQL & " and DataIND >= '" & Format(cmdDataIni.Value, "yyyyMMdd") & "'  "
        If cmdDataFim.Checked = True Then varComandoSQL = varComandoSQL & " and DataIND <= '" & Format(cmdDataFim.Value, "yyyyMMdd") & "'  "

        If lblOperacao.Text <> "" And lblCodigoOperacao.Text <> "000" Then varComandoSQL = varComandoSQL & " and CodigoTipoVenda = @Operacao "

        varComandoSQL = varComandoSQL & " Order by DataIND, HoraTXT "

        Dim varComandoExtraSQL As String = " left join operacoes on vendac.codigotipovenda = operacoes.codigo "
        ' The join to vendaI through "VDC-" plus id_Chave repeats a sale once per matching item
        ' row, and the loop adds one Subtotal for each joined row.
        varComandoExtraSQL = varComandoExtraSQL & " LEFT JOIN vendaI ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "

        Gravacao = New MySql.Data.MySqlClient.MySqlDataAdapter("Select VendaC.*, VendaC.Data as DataE, operacoes.descricao as operacao, operacoes.tipoes, Clientes.nome as cliente from VendaC left join Clientes on clientes.codigo = vendac.codigocliente " & varComandoExtraSQL & varComandoSQL, ADOCom)
        Gravacao.SelectCommand.Parameters.AddWithValue("@Operacao", lblCodigoOperacao.Text)
        Gravacao.Fill(Registros)

        Dim varCFOP As String
        Dim varCFOPjaExiste As Boolean

        ' grdCFOP is not cleared here, so existing rows and totals are kept and added to.
        For intRegistro = 0 To Registros.Rows.Count - 1
            varCFOP = Registros.Rows(intRegistro).Item("CFOP").ToString
            varCFOPjaExiste = False

            ' A linear search makes the matching CFOP row current; otherwise a new row is added
            ' and made current. CurrentRow then points at the row whose total is updated.
            For Each r As DataGridViewRow In grdCFOP.Rows
                If (r.Cells("CFOP").Value = varCFOP) Then
                    grdCFOP.CurrentCell = grdCFOP.Rows(r.Index).Cells("CFOP")

                    varCFOPjaExiste = True
                    Exit For

                End If
            Next
            If varCFOPjaExiste = False Then
                Dim intNovaLinha As Integer = grdCFOP.Rows.Add()

                grdCFOP.CurrentCell = grdCFOP.Rows(intNovaLinha).Cells("CFOP")
                grdCFOP.Rows(grdCFOP.CurrentRow.Index).Cells("CFOP").Value = varCFOP
            End If

            ' A blank or non-numeric total, as in a new row, is reset to "0" first. The total plus
            ' the Subtotal text then adds as numbers: 10 plus "5.5" gives 15.5.
            If Not IsNumeric(grdCFOP.Rows(grdCFOP.CurrentRow.Index).Cells("TotalCFOP").FormattedValue) Then grdCFOP.Rows(grdCFOP.CurrentRow.Index).Cells("TotalCFOP").Value = "0"
            grdCFOP.Rows(grdCFOP.CurrentRow.Index).Cells("TotalCFOP").Value = grdCFOP.Rows(grdCFOP.CurrentRow.Index).Cells("TotalCFOP").FormattedValue * 1 + Registros.Rows(intRegistro).Item("Subtotal").ToString

        Next


    End Sub

    ''' <summary>
    ''' Resets the day and cancelled totals, then sets each row's icons and text color from its
    ''' Situacao, SituacaoNF and RetornoSefaz cells, summing values along the way.
    ''' </summary>
    Private Sub PintaGrd()
        Dim dblTotal As Double
        Dim Foto1 As System.Drawing.Image
        Dim Foto2 As System.Drawing.Image
        Dim FotoSite As System.Drawing.Image
        Dim FotoNada As System.Drawing.Image

        LblTotalDia.Text = "0"
        LblAnulados.Text = "0"

        ' Each icon is copied once from its picture box, and the same copy is shared by every row.
        Foto1 = New System.Drawing.Bitmap(picPDF.Image)
        Foto2 = New System.Drawing.Bitmap(picXML.Image)
        FotoSite = New System.Drawing.Bitmap(picPN.Image)
        FotoNada = New System.Drawing.Bitmap(PictureBox1.Image)

        Dim corPint As System.Drawing.Color
        Dim intCol As Integer


        corPint = System.Drawing.Color.Firebrick

        For Each r As DataGridViewRow In grdDet.Rows

            ' Every row starts with blank images. The document icons are set only when the type
            ' index is below 3.
            grdDet.Rows(r.Index).Cells("PDF").Value = FotoNada
            grdDet.Rows(r.Index).Cells("XML").Value = FotoNada
            grdDet.Rows(r.Index).Cells("colSite").Value = FotoNada

            dblTotal = r.Cells("TotalVenda").FormattedValue.ToString * 1
            ' Situacao "0" or "1" adds to the day total. The label's text and the Double add
            ' numerically, so "0" plus 12.5 gives "12.5", then plus 7.5 gives "20".
            If r.Cells("Situacao").Value.ToString.Equals("0") Or r.Cells("Situacao").Value.ToString.Equals("1") Then
                LblTotalDia.Text += dblTotal
            End If
            ' From index 3 on, Situacao "2" sets SituacaoNF to "02" in the bound data only, not in
            ' the database. That value then triggers the cancelled styling below.
            If cboTipoNF.SelectedIndex >= 3 Then
                If r.Cells("Situacao").Value.ToString.Equals("2") = True Then r.Cells("SituacaoNF").Value = "02"
            Else
                grdDet.Rows(r.Index).Cells("PDF").Value = Foto1
                grdDet.Rows(r.Index).Cells("XML").Value = Foto2
                grdDet.Rows(r.Index).Cells("colSite").Value = FotoSite

                ' A return code other than "100" paints the row red and removes the site icon.
                If r.Cells("RetornoSefaz").Value.ToString <> "100" Then
                    corPint = System.Drawing.Color.Red
                    For intCol = 0 To grdDet.Rows(0).Cells.Count - 1
                        grdDet.Rows(r.Index).Cells(intCol).Style.ForeColor = corPint
                    Next
                    grdDet.Rows(r.Index).Cells("colSite").Value = FotoNada
                End If
            End If

            ' Rows with "02" become italic firebrick, lose all icons, and have their value added
            ' to the cancelled total.
            If r.Cells("SituacaoNF").Value.ToString = "02" Then
                corPint = System.Drawing.Color.Firebrick
                For intCol = 0 To grdDet.Rows(0).Cells.Count - 1
                    grdDet.Rows(r.Index).Cells(intCol).Style.ForeColor = corPint
                    grdDet.Rows(r.Index).Cells(intCol).Style.Font = New Drawing.Font("Segoe UI", 10, FontStyle.Italic)

                Next
                grdDet.Rows(r.Index).Cells("PDF").Value = FotoNada
                grdDet.Rows(r.Index).Cells("XML").Value = FotoNada
                grdDet.Rows(r.Index).Cells("colSite").Value = FotoNada
                LblAnulados.Text += dblTotal

            End If

            ' The checks run in order, so olive for "NT" overrides an earlier red, and the next
            ' check can override olive.
            If r.Cells("SituacaoNF").Value.ToString = "NT" Or r.Cells("RetornoSefaz").Value.ToString = "NT" Then
                corPint = System.Drawing.Color.Olive
                For intCol = 0 To grdDet.Rows(0).Cells.Count - 1
                    grdDet.Rows(r.Index).Cells(intCol).Style.ForeColor = corPint
                Next
            End If

            ' "CT" or "09" paints the row dark goldenrod and removes only the site icon.
            If r.Cells("SituacaoNF").Value.ToString = "CT" Or r.Cells("SituacaoNF").Value.ToString = "09" Then
                corPint = System.Drawing.Color.DarkGoldenrod
                For intCol = 0 To grdDet.Rows(0).Cells.Count - 1
                    grdDet.Rows(r.Index).Cells(intCol).Style.ForeColor = corPint
                Next
                grdDet.Rows(r.Index).Cells("colSite").Value = FotoNada
            End If

        Next

        ' The currency format is applied only after the loop, because the running sums need plain
        ' numeric text.
        LblTotalDia.Text = FormatCurrency(LblTotalDia.Text)

        ' The cancelled label and its caption appear only when the cancelled sum is positive.
        If LblAnulados.Text * 1 > 0 Then
            LblTAnulados.Visible = True
            LblAnulados.Visible = True
            LblAnulados.Text = FormatCurrency(LblAnulados.Text)

            LblTAnulados.ForeColor = System.Drawing.Color.Firebrick
            LblAnulados.ForeColor = System.Drawing.Color.Firebrick

        Else
            LblTAnulados.Visible = False
            LblAnulados.Visible = False

        End If

    End Sub


End Class
