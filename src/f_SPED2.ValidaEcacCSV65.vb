' Reconciles a semicolon-separated sales file with the VendaC table for the month in cmdMesAno,
' one file line at a time. Lines whose eleventh field is "65" become grid rows. A stored sale
' whose total and ICMS match is marked valid and its row hidden. A stored sale that differs is
' deleted and the lookup repeats. A number with no stored sale starts a consultation through
' helper routines, and the returned XML is read and copied. Labels and grdEventos report progress,
' with Application.DoEvents keeping the form responsive inside the loop.
Imports System.IO

Partial Public Class f_SPED2
    Inherits System.Windows.Forms.Form

#Region "Valida ECAC - CSV "
    Private Sub ValidaEcacCSV_65()

        'Cancelamentos via Arquivo ECAC
        Dim MRestoLinha As String
        Dim Ml As Integer
        Dim linha As String
        Dim M_SendoLimpo As Boolean
        Dim MData, M_MesAno As Date
        Dim MInfoTotal, MPatch, MComando, MSerie, MNum As String
        Dim M_DataLimite As String
        Dim M_Ignoradas As Integer
        Dim MValor, MiCMS, MvIcmsSTRet As String

        Dim M_ChaveNFCe As String = "0000"
        Dim M_Serie_Ant As String
        Dim M_Numero_Ant As String
        Dim M_Valor_Ant As String
        Dim M_BaseCalc_Ant As String
        Dim M_ICMS_Ant As String
        Dim M_IdChave_Ant As String
        Dim MDtProc As String
        Dim MArqResp, MArqResp1 As String
        Dim M_Status, MRetMsg, MDemConsultaStr As String


        grdEcac.Rows.Clear()
        MPatch = Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        ' Starts as the first day of the chosen month as "01/MM/yyyy". Reading it back with CDate
        ' depends on the current culture parsing day first.
        M_DataLimite = "01/" & Format(cmdMesAno.Value, "MM/yyyy")
        LblDataFinalEcac.Text = M_DataLimite

        LblEcacQtd.Text = "0"
        LblEcacTotal.Text = "0"

        ' Starting at -2 makes the header line -1, so the first data line gets index 0, matching
        ' the first grid row.
        Ml = -2
        M_Ignoradas = 0
        ' File.ReadLines streams the file, so each line is handled before the next one is read.
        For Each linha In File.ReadLines(LblArquivoEcac.Text)


            MRestoLinha = linha
            Ml = Ml + 1

            M_SendoLimpo = False

            If Ml = -1 Then
            Else

                ' Each field is the text up to the next ';', then the line is cut after it. Mid
                ' with 999999 keeps the whole remainder, and a line missing a ';' where one is
                ' read gives Mid a negative length, which raises an error.
                MData = CDate(Mid(MRestoLinha, 1, InStr(MRestoLinha, ";") - 1))
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)

                ' These nine cuts drop fields 2 through 10, so the next read yields field 11.
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)

                MInfoTotal = Mid(MRestoLinha, 1, InStr(MRestoLinha, ";") - 1)

                If MInfoTotal <> "65" Then
                    M_Ignoradas = M_Ignoradas + 1
                    GoTo ProximaLinha
                End If

                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)
                MSerie = Mid(MRestoLinha, 1, InStr(MRestoLinha, ";") - 1)

                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)
                ' The number is normalised to six digits, e.g. "123" becomes "000123", to match
                ' the padded N_CupomFiscal values.
                MNum = Format(CDbl(Mid(MRestoLinha, 1, InStr(MRestoLinha, ";") - 1)) * 1, "000000")
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)

                MValor = Mid(MRestoLinha, 1, InStr(MRestoLinha, ";") - 1)
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)

                MiCMS = Mid(MRestoLinha, 1, InStr(MRestoLinha, ";") - 1)
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)

                MvIcmsSTRet = Mid(MRestoLinha, 1, InStr(MRestoLinha, ";") - 1)
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)
                MRestoLinha = Mid(MRestoLinha, InStr(MRestoLinha, ";") + 1, 999999)
                ' Field 21 is used only when the stored N_ChaveNFCe reads "Contigencia".
                M_ChaveNFCe = Mid(MRestoLinha, 1, InStr(MRestoLinha, ";") - 1)

                ' Widens the displayed end date to the latest date found in the file.
                If CDate(LblDataFinalEcac.Text) < CDate(MData) Then LblDataFinalEcac.Text = Format(CDate(MData), "dd/MM/yyyy")

                If Not chkIncluirVendas.Checked Then
                    ' yyyyMMdd strings sort the same as the dates, so a plain string comparison
                    ' skips sales after the system's final date.
                    If Format(MData, "yyyyMMdd") > Format(CDate(LblDataFinalSistema.Text), "yyyyMMdd") Then
                        M_Ignoradas = M_Ignoradas + 1
                        GoTo ProximaLinha
                    End If
                End If

                grdEcac.Rows.Add()
                ' The grid row index is Ml minus the lines skipped so far, since a skipped line
                ' adds no row. Every skip must raise M_Ignoradas before jumping to ProximaLinha, or
                ' later rows land on the wrong index.
                grdEcac.Rows(Ml - M_Ignoradas).Cells("EcacData").Value = MData
                grdEcac.Rows(Ml - M_Ignoradas).Cells("EcacSerie").Value = MSerie
                grdEcac.Rows(Ml - M_Ignoradas).Cells("EcacNumero").Value = MNum
                grdEcac.Rows(Ml - M_Ignoradas).Cells("EcacValor").Value = MValor
                grdEcac.Rows(Ml - M_Ignoradas).Cells("EcacSituacao").Value = "Verificando..."
                ' The counter and total cover only lines that reached the grid, not skipped ones.
                LblEcacQtd.Text = CDbl(LblEcacQtd.Text) * 1 + 1
                LblEcacTotal.Text = Format(CDbl(LblEcacTotal.Text) * 1 + CDbl(MValor) * 1, "#,##0.00")


                ' MDtProc collects "|yyyyMMdd|" markers, so the padding update runs once per
                ' distinct day. For example, 20 lines of one day run it once.
                If InStr(MDtProc, Format(MData, "|yyyyMMdd|")) = 0 Then
                    ' Left-pads short cupom numbers for that day, leaving contingency rows alone:
                    ' '123' becomes RIGHT('000000123',6) = '000123'.
                    Comando_SQL("update vendaC set n_Cupomfiscal = RIGHT(concat('000000',n_Cupomfiscal),6) where LENGTH(n_Cupomfiscal) < 6 and (N_ChaveNFCe <> 'Contigencia' or N_ChaveNFCe is null) and " &
                                " DAY(Data) = " & Format(MData, "dd") & " AND " &
                                " MONTH(Data) = " & Format(MData, "MM") & " AND YEAR(Data) = " & Format(MData, "yyyy") & " ", False)
                    MDtProc = MDtProc & Format(MData, "|yyyyMMdd|")
                End If

' Re-entered after every delete below, so duplicates are checked one by one.
Inicio_Valida:
                LblEcac.Text = "Processando ... " & Ml & " " & MData & " " & MNum

                Application.DoEvents()

                ' The month filter comes from cmdMesAno, not from the line's own date.
                MComando = "Select * from VendaC Where N_CupomFiscal = @Num and NumeroSerie = @Serie and mid(Data, 1, 7) = @MesAno "
                Dim Tdf As New MySql.Data.MySqlClient.MySqlDataAdapter(MComando, ADOCom)
                Tdf.SelectCommand.Parameters.AddWithValue("@Num", MNum)
                Tdf.SelectCommand.Parameters.AddWithValue("@Serie", MSerie)
                Tdf.SelectCommand.Parameters.AddWithValue("@MesAno", Format(cmdMesAno.Value, "yyyy-MM"))
                Dim Data_Table As New DataTable
                ' The command builder derives the UPDATE used at MudouTudo from this SELECT * and
                ' the adapter, which needs the table's key among the returned columns.
                Dim cb As MySql.Data.MySqlClient.MySqlCommandBuilder = New MySql.Data.MySqlClient.MySqlCommandBuilder(Tdf)
                Tdf.Fill(Data_Table)
                ' Outcomes: no row goes to the consultation. A row whose total or ICMS differs is
                ' deleted, then the query repeats. A fully matching row is validated.
                If Data_Table.Rows.Count > 0 Then
                    ' The log lines print these two variables in this order, i.e. the stored
                    ' number then the stored series.
                    M_Serie_Ant = Data_Table.Rows(0)("N_CupomFiscal").ToString
                    M_Numero_Ant = Data_Table.Rows(0)("NumeroSerie").ToString
                    M_Valor_Ant = CDbl(Data_Table.Rows(0)("TotalVenda").ToString) * 1
                    M_BaseCalc_Ant = CDbl(Data_Table.Rows(0)("TotalVenda").ToString) * 1
                    M_ICMS_Ant = CDbl(Data_Table.Rows(0)("ValorICMS").ToString) * 1
                    ' Values are compared as Double. Field 16 of the line is compared with
                    ' ValorICMS, and field 14 with TotalVenda.
                    If CDbl(MValor) * 1 <> CDbl(M_Valor_Ant) * 1 Then
                        GravaLogTXT("c:\NFCe-BD-Ecac.TXT", M_Serie_Ant & "." & M_Numero_Ant & " Dif. valor : " & M_Valor_Ant & " " & MValor)
                        M_IdChave_Ant = Data_Table.Rows(0)("id_Chave").ToString
                        Comando_SQL("Delete from vendac where id_Chave = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(M_IdChave_Ant) & "'", False)
                    ElseIf CDbl(MvIcmsSTRet) * 1 <> CDbl(M_ICMS_Ant) * 1 Then
                        GravaLogTXT("c:\NFCe-BD-Ecac.TXT", M_Serie_Ant & "." & M_Numero_Ant & " Dif. valor ICMS : " & M_ICMS_Ant & " " & MvIcmsSTRet)
                        M_IdChave_Ant = Data_Table.Rows(0)("id_Chave").ToString
                        Comando_SQL("Delete from vendac where id_Chave = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(M_IdChave_Ant) & "'", False)
                    Else
                        GoTo Fim_Valida
                    End If
                    GoTo Inicio_Valida
                Else
                    GoTo NaoExiste
                End If

Fim_Valida:

                ' Reached only when the latest query returned a row whose total and ICMS both
                ' match the line.
                LblEcac.Text = "Validando ... " & Ml & " " & MData & " " & MNum
                grdEcac.Rows(Ml - M_Ignoradas).Cells("EcacSituacao").Value = "Validando..."

                Application.DoEvents()

                ' Marks the row as matched, so ProximaLinhaCheca can tell this path from the
                ' consultation path.
                M_SendoLimpo = True
                GoTo MudouTudo


MudouTudo:

                ' Data_Table is the one filled by the last pass through Inicio_Valida, which is
                ' known to hold at least one row here.
                Dim R As DataRow = Data_Table.Rows(0)
                R("Situacao") = "1"
                R("SituacaoNF") = "00"
                ' A contingency sale gets the key from field 21 of the line, prefixed with
                ' "NFCe-".
                If R("N_ChaveNFCe").ToString = "Contigencia" Then R("N_ChaveNFCe") = "NFCe-" & M_ChaveNFCe
                cb.GetUpdateCommand() 'Monta os comandos de atualização
                ' Writes Situacao, SituacaoNF and any new key back to VendaC through the generated
                ' UPDATE.
                Tdf.Update(Data_Table)
                ' Validated rows are hidden, so the visible grid lists only lines still needing
                ' attention.
                grdEcac.Rows(Ml - M_Ignoradas).Visible = False
                GoTo ProximaLinhaCheca


NaoExiste:


                grdEventos.Rows.Add("Baixando XML : " & MNum & "." & MSerie)
                ' Keeps the newest events in view: with 12 rows the first displayed index becomes
                ' 4.
                If grdEventos.Rows.Count > 9 Then grdEventos.FirstDisplayedScrollingRowIndex = grdEventos.Rows.Count - 8

                LblEcac.Text = "Baixando XML... " & MNum & "." & MSerie
                grdEcac.Rows(Ml - M_Ignoradas).Cells("EcacSituacao").Value = "Baixando XML..."
                Application.DoEvents()

                LblStatus.Text = "Atualizando NFC-e ... " & MNum
                Application.DoEvents()

                Limpa_Migrate(True, False)
                Gera_Consulta_NFCeNum(MNum & "." & MSerie, "", "", "")
                ' The response file name uses the six-digit number, e.g. "Consulta-000123.xml".
                MArqResp = "Consulta-" & Format(CDbl(MNum) * 1, "000000") & ".xml"
                Dim MTp As String = "nuvem"
                If Verifica_Retorno(MNum, 30, MArqResp, MTp, M_Status, MRetMsg, False, MDemConsultaStr, "") Then
                    Grava_Log_M("Ecac", "Consulta", MNum & "." & MSerie, "Retorno : " & M_Status)
                    GravaLogTXT("c:\NFCe-Consultas.TXT", MNum & "." & MSerie & " Retorno : " & M_Status)
                    MArqResp1 = "NFCe-" & Format(CDbl(MNum) * 1, "000000") & "-" & MSerie & ".xml"

                    Dim mxArqXML As String = MArqResp
                    Dim MNomeArqRetornoXML As String = MArqResp1
                    Dim DataNF As String = M_MesAno
                    Dim MTp1 As String = ""
                    Dim mVerCancelada As String = ""
                    Dim MRESP As String = ""
                    Dim MRespMsgSEFAZ As String = ""
                    Dim MCFOP As String = ""
                    Dim MCodSEFAZ As String = ""
                    Dim MNOperacao As String = ""
                    Dim MCnpj As String = ""
                    Dim MFIL As String = ""
                    Dim MSerieNF As String = ""
                    Dim MMOD As String = ""
                    ' DataNF goes in holding M_MesAno as text. After the call it becomes the month
                    ' used for the XML copy and the date check.
                    XML_DadosNF(mxArqXML, DataNF, MTp1, mVerCancelada, MCodSEFAZ, MRESP, MCFOP, MRespMsgSEFAZ, MNOperacao, MCnpj, MFIL, MSerieNF, MMOD)
                    M_MesAno = DataNF
                    Guarda_Copia_XML(M_MesAno, "NFCe", MArqResp, MNomeArqRetornoXML, "")

                    If Not chkIncluirVendas.Checked Then
                        ' Replacing the status with "NI-100" keeps a sale after the system's final
                        ' date out of the "100" branch while the box is unchecked.
                        If Format(M_MesAno, "yyyyMMdd") > Format(CDate(LblDataFinalSistema.Text), "yyyyMMdd") Then M_Status = "NI-100"
                    End If
                    ' Only status "100" records the import events; any other status is shown in
                    ' the line's grid cell.
                    If M_Status = "100" Then

                        grdEventos.Rows.Add("Importando XML : " & MNum & "." & MSerie)
                        If grdEventos.Rows.Count > 9 Then grdEventos.FirstDisplayedScrollingRowIndex = grdEventos.Rows.Count - 8
                        grdEventos.Rows.Add("XML Importado : " & MNum & "." & MSerie)
                        If grdEventos.Rows.Count > 9 Then grdEventos.FirstDisplayedScrollingRowIndex = grdEventos.Rows.Count - 8
                    Else
                        grdEcac.Rows(Ml - M_Ignoradas).Cells("EcacSituacao").Value = "Retorno : " & M_Status
                    End If
                Else
                    ' A failed check logs the same status with "Retorno ERRO" in the text file.
                    Grava_Log_M("Ecac", "Consulta", MNum & "." & MSerie, "Retorno : " & M_Status)
                    GravaLogTXT("c:\NFCe-Consultas.TXT", MNum & "." & MSerie & " Retorno ERRO : " & M_Status)
                End If
ProximaLinhaCheca:
                ' Both the validated path and the consultation path continue to the next line of
                ' the file.
                If Not M_SendoLimpo Then GoTo ProximaLinha

BuscaICMSNota1:


            End If


ProximaLinha:
        Next
        ' Set only after every line has been read.
        LblStatus.Text = "OK, arquivo e-cac processado."
    End Sub
#End Region


End Class
