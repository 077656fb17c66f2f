' Reconciles a monthly e-CAC invoice CSV with the VendaC sales table and the form's grids.
' ValidaEcacCSV_Anual_55 reads the CSV line by line and lists type-55 invoices in grdEcac. For
' each one it looks up the VendaC sales, deletes those whose total disagrees and marks a matching
' sale as settled. When no sale is left, it requests the invoice and saves the returned XML. The
' PN_BotaoFlat15 handler checks the configured share folder, runs other form routines that fill
' the system side, and compares the e-CAC total label with the NFC-e total label; when they differ
' it pairs grdEcac rows with grdNFCe rows by number and series and logs what stays unmatched.
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports Bunifu.Framework.UI
Imports Bunifu.Framework.Lib
Imports System.Management
Imports System.IO
Imports System.Drawing.Printing
Imports BarcodeLib


Partial Public Class f_SPED2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads C:\Ecac\&lt;yyyyMM&gt;\002.csv for the month in cmdMesAno into an emptied grdEcac. The
    ''' count, total and latest date are kept only as label text and parsed back with CDbl/CDate on
    ''' each update, so those labels must always hold numeric or date text.
    ''' </summary>
    Private Sub ValidaEcacCSV_Anual_55()
        '
        '    CSV do Ecac de NF-e layout 55.
        '
        grdEcac.Rows.Clear()
        Dim SQL As String, DiretorioSave As DirectoryInfo
        Dim Caminho As String = BancoDados.Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        '
        Dim EcacData As Date
        Dim DataBR As String
        ' Starts the latest-date tracker at the first day of the selected month; the check before
        ' adding each row only moves it forward.
        LblDataFinalEcac.Text = "01/" + Format(cmdMesAno.Value, "MM/yyyy")
        '
        Dim EcacCodigo As String
        Dim EcacSerie As String, DataInicio As Date
        Dim EcacNumero As String
        Dim EcacValor As String
        Dim id_Chave As String
        ' Counts data lines whose type is not 55; ContaLinha minus this count gives the grid index
        ' of the row just added.
        Dim ContaIgnoradas As Integer
        '
        ContaIgnoradas = 0
        EcacCodigo = "0000"
        LblEcacQtd.Text = "0"
        LblEcacTotal.Text = "0"
        ' Runs exactly once; wMes is not read in the body, and the file path depends only on
        ' cmdMesAno.
        For wMes = 9 To 9
            LblArquivoEcac.Text = "C:\Ecac\" + Format(cmdMesAno.Value, "yyyyMM") + "\002.csv"
            ' Starts at -2 so the header line becomes -1 and is skipped, and the first data line
            ' gets 0.
            Dim ContaLinha As Integer = -2, RestoLinha As String
            Dim EcacTipo As String
            For Each line As String In File.ReadLines(LblArquivoEcac.Text)
                '
                RestoLinha = line
                ContaLinha = ContaLinha + 1
                Dim wProcessou As Boolean = False
                If ContaLinha = -1 Then
                Else
                    ' Fields are split by hand: the text before the first ';' is the date, parsed
                    ' by CDate. Each Mid/InStr pair below drops one field. A line without the
                    ' expected ';' makes InStr return 0, which gives Mid a negative length and
                    ' raises an exception.
                    EcacData = CDate(Mid(RestoLinha, 1, InStr(RestoLinha, ";") - 1))
                    ' These ten removals drop fields 1 to 10, so the next read takes field 11 as
                    ' the document type.
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                    EcacTipo = Mid(RestoLinha, 1, InStr(RestoLinha, ";") - 1)
                    ' Only type "55" lines are listed; any other type just raises ContaIgnoradas.
                    If EcacTipo <> "55" Then
                        ContaIgnoradas = ContaIgnoradas + 1
                    Else
                        ' Field 12 is the series, field 13 the number and field 14 the value.
                        RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                        EcacSerie = Mid(RestoLinha, 1, InStr(RestoLinha, ";") - 1)
                        RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                        ' Normalizes the number to six digits, e.g. "1234" becomes "001234". This
                        ' padded form is what the query and the XML file names use. Longer numbers
                        ' keep all their digits.
                        EcacNumero = Format(CDbl(Mid(RestoLinha, 1, InStr(RestoLinha, ";") - 1)) * 1, "000000")
                        RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                        EcacValor = Mid(RestoLinha, 1, InStr(RestoLinha, ";") - 1)
                        ' Seven removals drop fields 14 to 20, so EcacCodigo reads field 21.
                        RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                        RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                        RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                        RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                        RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                        RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                        RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999)
                        EcacCodigo = Mid(RestoLinha, 1, InStr(RestoLinha, ";") - 1)
                        If CDate(LblDataFinalEcac.Text) < EcacData Then
                            LblDataFinalEcac.Text = Format(EcacData, "dd/MM/yyyy")
                        End If
                        '
                        grdEcac.Rows.Add()
                        grdEcac.Rows(ContaLinha - ContaIgnoradas).Cells("EcacData").Value = EcacData
                        grdEcac.Rows(ContaLinha - ContaIgnoradas).Cells("EcacSerie").Value = EcacSerie
                        grdEcac.Rows(ContaLinha - ContaIgnoradas).Cells("EcacNumero").Value = EcacNumero
                        grdEcac.Rows(ContaLinha - ContaIgnoradas).Cells("EcacValor").Value = EcacValor
                        grdEcac.Rows(ContaLinha - ContaIgnoradas).Cells("EcacSituacao").Value = "Verificando..."
                        LblEcacQtd.Text = (CDbl(LblEcacQtd.Text) * 1) + 1
                        ' The running total is stored formatted with "#,##0.00" and parsed back on
                        ' the next line, so the label is the only accumulator.
                        LblEcacTotal.Text = Format((CDbl(LblEcacTotal.Text) * 1) + (CDbl(EcacValor) * 1), "#,##0.00")
                        ' DataBR collects each distinct date once as a "|yyyyMMdd|" token; InStr
                        ' finding the token skips a duplicate.
                        If InStr(DataBR, Format(EcacData, "|yyyyMMdd|")) = 0 Then
                            DataBR = DataBR + Format(EcacData, "|yyyyMMdd|")
                        Else
                        End If
                        '
                        Dim ADOSQL As MySqlDataAdapter
                        Dim DTSQL As DataTable
                        Dim x_IdChave As String
                        Dim x_Valor As String
                        Dim ADOSQLx As MySqlCommandBuilder
                        ' Each pass re-reads the sales with this number and series in the selected
                        ' month (ECF holds the series an imported NF-e stored; a sale without one
                        ' matches any series). If the first row's TotalVenda equals the CSV value,
                        ' the loop exits and that row is marked valid. Otherwise the row is logged
                        ' and deleted, and the query runs again. Mismatched duplicates are therefore
                        ' removed one at a time. When no row is left, the code jumps to label 1 and
                        ' the invoice XML is downloaded instead.
                        Do
                            LblEcac.Text = "Processando ... " + CStr(ContaLinha) + " " + CStr(EcacData) + " " + EcacNumero
                            ' DoEvents lets the labels repaint during the long loop, and also lets
                            ' other form events run meanwhile.
                            Application.DoEvents()
                            ' Month filter compares the first seven characters of Data with
                            ' @AnoMes in "yyyy-MM" form.
                            SQL = "Select * from VendaC Where N_NFe = @N_NFe and (ECF = @Serie or ECF is null or ECF = '') and mid(Data, 1, 7) = @AnoMes "
                            ADOSQL = New MySqlDataAdapter(SQL, ADOCom)
                            ADOSQL.SelectCommand.Parameters.AddWithValue("@N_NFe", EcacNumero)
                            ADOSQL.SelectCommand.Parameters.AddWithValue("@Serie", EcacSerie)
                            ADOSQL.SelectCommand.Parameters.AddWithValue("@AnoMes", Format(cmdMesAno.Value, "yyyy-MM"))
                            DTSQL = New DataTable
                            ' The command builder is attached before Fill so the UPDATE built
                            ' after the loop can write back changes to the row that matched.
                            ADOSQLx = New MySqlCommandBuilder(ADOSQL)
                            ADOSQL.Fill(DTSQL)
                            If DTSQL.Rows.Count > 0 Then
                                x_IdChave = DTSQL.Rows(0)("N_NFe").ToString
                                x_Valor = CDbl(DTSQL.Rows(0)("TotalVenda").ToString) * 1
                                ' Both sides go through CDbl and are compared exactly, so "10.5"
                                ' and "10.50" match but 10.49 and 10.5 do not.
                                If CDbl(EcacValor) * 1 = CDbl(x_Valor) * 1 Then
                                    Exit Do
                                Else
                                    GravaLogTXT("c:\NFCe-BD-Ecac.TXT", x_IdChave + "." + id_Chave + " Dif. valor : " + x_Valor + " " + EcacValor)
                                    x_Valor = DTSQL.Rows(0)("id_Chave").ToString
                                    ' Removes the mismatched sale by its id_Chave; the next pass
                                    ' re-queries and checks the next candidate.
                                    Comando_SQL("Delete from vendac where id_Chave = '" + x_Valor + "'", False)
                                End If
                            Else
                                ' No sale is left for this number, so the validation block below
                                ' is skipped and the invoice is requested.
                                GoTo 1
                            End If
                        Loop
                        LblEcac.Text = "Validando ... " + CStr(ContaLinha) + " " + CStr(EcacData) + " " + EcacNumero
                        grdEcac.Rows(ContaLinha - ContaIgnoradas).Cells("EcacSituacao").Value = "Validando..."
                        Application.DoEvents()
                        wProcessou = True
                        ' Only the first returned row, the one whose total matched, is changed.
                        ' Situacao "1" and SituacaoNF "00" are written back by ADOSQL.Update.
                        With DTSQL.Rows(0)
                            .Item("Situacao") = "1"
                            .Item("SituacaoNF") = "00"
                        End With
                        ADOSQLx.GetUpdateCommand()
                        ADOSQL.Update(DTSQL)
                        ' Validated rows are hidden, so grdEcac ends up showing only rows that
                        ' still need attention.
                        grdEcac.Rows(ContaLinha - ContaIgnoradas).Visible = False
                        ' Skips the download block, which is reachable only through the GoTo.
                        Continue For
                        '
1:                      grdEventos.Rows.Add("Baixando XML NF-e : " + EcacNumero + "." + EcacSerie)
                        ' Keeps the newest entries in view: with 12 rows the first displayed index
                        ' becomes 4, showing rows 4 to 11.
                        If grdEventos.Rows.Count > 9 Then grdEventos.FirstDisplayedScrollingRowIndex = grdEventos.Rows.Count - 8
                        LblEcac.Text = "Baixando XML... " + EcacNumero + "." + EcacSerie
                        grdEcac.Rows(ContaLinha - ContaIgnoradas).Cells("EcacSituacao").Value = "Baixando XML..."
                        Application.DoEvents()
                        LblStatus.Text = "Atualizando NFC-e ... " + EcacNumero
                        Application.DoEvents()
                        Limpa_Migrate(True, False)
                        Gera_Consulta_NFeNum(EcacNumero, "", "", "")
                        '
                        ' Consulta conteúdo do retorno, quando disponível.
                        '
                        Dim CaminhoRetorno As String = "Consulta-" + Format(CDbl(EcacNumero) * 1, "000000") + ".xml"
                        '
                        Dim NfeTipo As String
                        Dim NFeRetorno As String
                        Dim NFeConfValor As String
                        ' NFeRetorno is read after this call as the status of the consultation; a
                        ' False result goes to the error branch.
                        If Verifica_Retorno(EcacNumero, 30, CaminhoRetorno, "nuvem", NFeRetorno, NFeConfValor, False, NfeTipo, "") = True Then
                            Grava_Log_M("Ecac", "ConsultaNFe", EcacNumero + "." + EcacSerie, "Retorno : " + NFeRetorno)
                            GravaLogTXT("c:\NFCe-Consultas.TXT", EcacNumero + "." + EcacSerie + " Retorno : " + NFeRetorno)
                            ' The series is added after the formatted number. For number 1234
                            ' and series 1 the name is "NFe-001234-1.xml".
                            Dim NomeSave As String = "NFe-" + Format(CDbl(EcacNumero) * 1, "000000") + "-" + EcacSerie + ".xml"
                            Dim RetornoOriginal As String = CaminhoRetorno
                            ' DataInicio is passed to both calls in this order, so whatever
                            ' XML_DadosNF leaves in it is what Guarda_Copia_XML receives.
                            XML_DadosNF(RetornoOriginal, DataInicio, "", "", "", "", "", "", "", "", "", "", "")
                            Guarda_Copia_XML(DataInicio, "NFe", CaminhoRetorno, NomeSave, "")
                            ' Status "100" only adds the two event lines, and the grid row keeps
                            ' "Baixando XML...". Any other status is shown in the row instead.
                            If NFeRetorno = "100" Then
                                grdEventos.Rows.Add("Importando XML : " + EcacNumero + "." + EcacSerie)
                                If grdEventos.Rows.Count > 9 Then grdEventos.FirstDisplayedScrollingRowIndex = grdEventos.Rows.Count - 8
                                grdEventos.Rows.Add("XML Importado : " + EcacNumero + "." + EcacSerie)
                                If grdEventos.Rows.Count > 9 Then grdEventos.FirstDisplayedScrollingRowIndex = grdEventos.Rows.Count - 8
                            Else
                                grdEcac.Rows(ContaLinha - ContaIgnoradas).Cells("EcacSituacao").Value = "Retorno : " + NFeRetorno
                                Continue For
                            End If
                        Else
                            ' Failed consultations are logged to both the log table and the text
                            ' file; the grid row keeps "Baixando XML...".
                            Grava_Log_M("Ecac", "Consulta", EcacNumero + "." + EcacSerie, "Retorno : " + NFeRetorno)
                            GravaLogTXT("c:\NFCe-Consultas.TXT", EcacNumero + "." + EcacSerie + " Retorno ERRO : " + NFeRetorno)
                            Continue For
                        End If
                    End If
                End If
                '
                If wProcessou = False Then
                End If
            Next
        Next
        LblStatus.Text = "OK, arquivo e-cac processado."

    End Sub


    ''' <summary>
    ''' The button stays disabled while the comparison runs. Both exits after it is disabled turn it
    ''' back on: the matching-totals exit and the end of the method.
    ''' </summary>
    Private Sub PN_BotaoFlat15_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat15.Click
        '
        '   Processando CSV do ECAC.
        '
        Dim ADO1 As MySqlDataAdapter, DT1 As DataTable
        Dim Caminho As String = Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        ' Three path rules apply: the path must not be empty, must not contain "migrate" in any
        ' letter case, and must not contain spaces.
        If Caminho = "" Then
            MsgBox("É necessário configurar o caminho de compartilhamento de XLS no sistema.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        If InStr(LCase(Caminho), "migrate") <> 0 Then
            MsgBox("O caminho para compartilhamento do XLS : '" + Caminho + "' não pode ser utilizado." + vbNewLine + "Selecione uma pasta com nome diferente de migrate.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        If InStr(LCase(Caminho), " ") <> 0 Then
            MsgBox("O nome da pasta para salvar documentos não pode conter espaços." + vbNewLine + "Selecione uma pasta com nome diferente.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        ' A test file is written with the current time; a False result stops the run before
        ' anything changes.
        If GravaLogTXT(LblCaminhoNFe.Text + "\TesteComp.TXT", Date.Now) = False Then
            MsgBox("Problemas ao gravar na pasta de compartilhamento de XLS, verifique ou configure novemente." + vbNewLine + Caminho, MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        sender.Enabled = False
        Dim EcacNumero As String
        Dim EcacSerie As String
        Dim EcacValor As String
        Dim NFCeNumero As String
        Dim NFCeSerie As String
        Dim NFCeValor As String
        Dim Encontrei2 As Boolean
        Dim wProcessou As Boolean
        Limpa_Migrate(True, True)
        grdEventos.Rows.Clear()
        ' Takes the latest sale by Data and shows its date as the last date in the system.
        ADO1 = New MySqlDataAdapter("Select * from VendaC Order by Data desc limit 1", ADOCom)
        DT1 = New DataTable
        ADO1.Fill(DT1)
        If DT1.Rows.Count > 0 Then
            LblDataFinalSistema.Text = Format(CDate(DT1.Rows(0)("Data").ToString), "dd/MM/yyyy")
        End If
        '
        Application.DoEvents()
        ValidaMigrate_65()
        LblEcac.Text = "Pesquisando vendas no sistema.."
        Pesquisa_C100S()
        LblResConferencia.Visible = True
        ' Exact double equality of both label totals decides whether the detailed comparison is
        ' needed at all.
        If CDbl(LblEcacTotal.Text) * 1 = CDbl(LblTotalNFCe.Text) * 1 Then
            LblEcac.Text = "OK, arquivo e-cac processado."
            LblResConferencia.ForeColor = Color.Green
            If chkGeraSEPDAuto.Checked = True Then
                ' Counts down from 9 to 0, about one second per step (ten steps), then switches to
                ' the first tab and clicks the SPED button.
                For i As Integer = 9 To 0 Step -1
                    LblEcac.Text = "Inciando geração do SPED ... " + CStr(i)
                    TempoMilisec(1000, True)
                Next
                tab1.SelectedIndex = 0
                cmdSPED_PVA.PerformClick()
            End If
            sender.enabled = True
            Exit Sub
        Else
            LblResConferencia.Text = "Existem diferenças de valores."
            LblResConferencia.ForeColor = Color.Firebrick
        End If
        '
        '   Compara os dados do NFe-xxx.XML com o BD e apresenta todas as linhas do BD que
        '   não estão em NFe-xxx.XML
        '
        grdEcac.Visible = False
        grdNFCe.Visible = False
        For wLinhaXML = 0 To grdEcac.Rows.Count - 1
            ' Multiplying by 1 and converting back strips padding, e.g. "001234" becomes "1234"
            ' and series "001" becomes "1". This lets padded and unpadded values compare equal as
            ' strings.
            EcacNumero = CStr((grdEcac.Rows(wLinhaXML).Cells("ecacNumero").FormattedValue * 1))
            EcacSerie = CStr((grdEcac.Rows(wLinhaXML).Cells("ecacSerie").FormattedValue * 1))
            EcacValor = CStr((grdEcac.Rows(wLinhaXML).Cells("ecacValor").FormattedValue * 1))
            LblPesquisa.Text = "Procurando ... " + CStr(wLinhaXML) + " - " + EcacNumero
            Application.DoEvents()
            Encontrei2 = False
            ' Linear scan; the first grdNFCe row with the same number and series is used, so the
            ' work grows with the product of both row counts.
            For wLinha = 0 To grdNFCe.Rows.Count - 1
                NFCeNumero = CStr((grdNFCe.Rows(wLinha).Cells("NFCeNumero").FormattedValue * 1))
                NFCeSerie = CStr((grdNFCe.Rows(wLinha).Cells("NFCeSerie").FormattedValue * 1))
                NFCeValor = CStr((grdNFCe.Rows(wLinha).Cells("NFCeValorTotal").FormattedValue * 1))
                If EcacNumero = NFCeNumero And EcacSerie = NFCeSerie Then
                    If NFCeValor = EcacValor Then
                        wProcessou = True
                        ' The dark-green fore colour marks a matched row; the second loop below
                        ' reads this marker.
                        grdNFCe.Rows(wLinha).Cells("NFCeNumero").Style.ForeColor = Color.DarkGreen
                        grdNFCe.Rows(wLinha).Cells("NFCeNumero").Style.Font = New System.Drawing.Font("Segoe UI", 10, FontStyle.Bold)
                    Else
                        wProcessou = False
                        GravaLogTXT("c:\NFCe-BD-Ecac.TXT", NFCeNumero + "." + NFCeSerie + " Dif. valor : " + NFCeValor + " " + EcacValor)
                        NFCeValor = CStr(grdNFCe.Rows(wLinha).Cells("NFCeIdChave").FormattedValue)
                    End If
                    Encontrei2 = True
                    Exit For
                End If
            Next
            ' An e-CAC row becomes visible when no system row shares its number and series, or
            ' when the totals differ. A matched row keeps its current visibility.
            If Encontrei2 = False Then
                grdEcac.Rows(wLinhaXML).Visible = True
                Continue For
            Else
                If wProcessou = False Then
                    grdEcac.Rows(wLinhaXML).Visible = True
                    Continue For
                End If
            End If
        Next
        ' Unmarked NFC-e rows are logged and matched ones hidden. Because the search stops at the
        ' first match, a second row with the same number and series is never marked and is logged
        ' here.
        For wLinha = 0 To grdNFCe.Rows.Count - 1
            If grdNFCe.Rows(wLinha).Cells("NFCeNumero").Style.ForeColor <> Color.DarkGreen Then
                NFCeNumero = CStr((grdNFCe.Rows(wLinha).Cells("NFCeNumero").FormattedValue * 1))
                NFCeSerie = CStr((grdNFCe.Rows(wLinha).Cells("NFCeSerie").FormattedValue * 1))
                NFCeValor = CStr((grdNFCe.Rows(wLinha).Cells("NFCeValorTotal").FormattedValue * 1))
                GravaLogTXT("c:\NFCe-BD-Ecac.TXT", NFCeNumero + "." + NFCeSerie + " - " + NFCeValor + " NFC-e duplicada ou não está no e-cac.")
            Else
                grdNFCe.Rows(wLinha).Visible = False
            End If
        Next
        grdEcac.Visible = True
        grdNFCe.Visible = True
        LblPesquisa.Text = ""
        LblEcac.Text = "-"
        LblStatus.Text = ""
        sender.Enabled = True
    End Sub

    Private Sub PN_BotaoFlat16_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat16.Click
        ' Switches the e-CAC tab control to its third page (index 2).
        tabEcac.SelectedIndex = 2
    End Sub

    Private Sub PN_BotaoFlat17_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat17.Click
        ' The checkbox chooses which of the two folder-check routines runs.
        If chkNFCeKw.Checked = True Then
            Confere_Pasta_CompKW()
        Else
            Confere_Pasta_Comp()
        End If
    End Sub

End Class
