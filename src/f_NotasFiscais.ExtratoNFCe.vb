' Reconciles an NFC-e spreadsheet with the VendaC sales table and queries the tax service for
' coupons that have no matching sale. It also reloads grid rows from the cloud and builds a
' per-status summary. The spreadsheet pass runs first: for each day it resets sales, then it marks
' every row it finds. After that it saves a copy of the workbook, releases Excel, and reads the
' XML files stored in the month folder chosen by dRunData. The per-day SQL updates must run before
' any row of that day is matched.
Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class f_NotasFiscais
    Inherits System.Windows.Forms.Form

    Private Sub cmdNFCeExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNFCeExcel.Click
        '------------------------------------------------------
        ' CRIANDO EXTRATO DE NOTA NFCE
        '------------------------------------------------------
        Dim sSQL As String
        Dim PastaMigra As String
        ' The configured base folder; it is only used after the loop, to locate the stored NFC-e
        ' XML files.
        PastaMigra = BancoDados.Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")

        Dim Diretorio2 As System.IO.DirectoryInfo
        ' Passed to XML_DadosNF and Guarda_Copia_XML. Its value after the loop picks the yyyy-MM
        ' subfolder; if no call set it, that subfolder is 0001-01.
        Dim dRunData As DateTime

        ' PEDIDOS NA FRENTE CAIXA 
        Dim oExcel As New Microsoft.Office.Interop.Excel.Application()
        oExcel.Visible = False
        ' Reads a fixed template workbook; results are saved to a new timestamped file, so the
        ' template itself is not written.
        Dim oBooks As Microsoft.Office.Interop.Excel.Workbook = oExcel.Workbooks.Open("C:\ExtratoNFce.xlsx", Reflection.Missing.Value, _
                Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, _
                Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, _
                Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value)
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

        oSheet = oBooks.Worksheets("ExtratoNFce")
        Dim sDia As String
        Dim sDiaIndex As String
        ' Data starts at row 2, so row 1 is never read.
        Dim X As Integer = 2
        Dim dUltDia As Date = System.DateTime.Now.AddDays(-1000)
        Dim sDataTamp As String

        Try
        Do

            ' The scan ends at the first row whose column 6 is empty, or after row 99000.
            If oSheet.Cells(X, 6).value = "" Then Exit Do

            ' Multiplying by 1 coerces the cell to a number before six-digit padding, e.g. 45
            ' becomes "000045". Column 12 holds the series.
            sDia = Format(oSheet.Cells(X, 13).value * 1, "000000")
            sDataTamp = oSheet.Cells(X, 12).value * 1
            dUltDia = oSheet.Cells(X, 1).value

            ' sDiaIndex collects "|yyyyMMdd|" tokens, so the per-day updates below run only once
            ' for each date, even when that date's rows are not adjacent.
            If InStr(sDiaIndex, Format(dUltDia, "|yyyyMMdd|")) = 0 Then
                ' Sets every non-contingency sale of that day to '99' first. Each matched row is
                ' then set to '00', so sales still at '99' are the ones missing from the sheet.
                Call BancoDados.Comando_SQL("Update VendaC Set SituacaoNF = '99'" & _
                    " Where (N_ChaveNFCe <> 'Contigencia' or N_ChaveNFCe is null) and  DAY(Data) = " & Format(dUltDia, "dd") & _
                    " AND  MONTH(Data) = " & Format(dUltDia, "MM") & " AND YEAR(Data) = " & Format(dUltDia, "yyyy") & " ", False)

                ' Left-pads coupon numbers shorter than six digits so they compare equal to sDia.
                ' For example, "45" becomes "000045". Longer values stay as they are.
                Call BancoDados.Comando_SQL("update vendaC set n_Cupomfiscal = RIGHT(concat('000000',n_Cupomfiscal),6)" & _
                   " where LENGTH(n_Cupomfiscal) < 6 and (N_ChaveNFCe <> 'Contigencia' or N_ChaveNFCe is null) and " & _
                   " DAY(Data) = " & Format(dUltDia, "dd") & _
                   " AND  MONTH(Data) = " & Format(dUltDia, "MM") & " AND YEAR(Data) = " & Format(dUltDia, "yyyy") & " ", False)

                ' Records the day only after both updates ran, so a failed update leaves the date
                ' out of the token list.
                sDiaIndex = sDiaIndex & Format(dUltDia, "|yyyyMMdd|")
            End If

            LblStatus.Text = "Processando ... " & CStr(X) & " " & CStr(dUltDia) & " " & sDia

            ' Lets the status label repaint during the long loop.
            System.Windows.Forms.Application.DoEvents()

            ' pesquisando se existe venda efetuada
            sSQL = "Select * from VendaC Where N_CupomFiscal = @cupom and NumeroSerie = @serie ;"
            Dim dAdapter As New MySqlDataAdapter(sSQL, ADOCom)
            dAdapter.SelectCommand.Parameters.AddWithValue("@cupom", sDia)
            dAdapter.SelectCommand.Parameters.AddWithValue("@serie", sDataTamp)
            Dim dtb As New DataTable
            Dim drw As DataRow

            ' The command builder derives the UPDATE from this SELECT; dAdapter.Update then writes
            ' the edited row back through it.
            Dim sqlComandMsg As MySqlCommandBuilder = New MySqlCommandBuilder(dAdapter)
            ' Set to True only when a matching sale exists; it drives the red highlight below.
            Dim bNaoVendida As Boolean = False
            dAdapter.Fill(dtb)
            If dtb.Rows.Count > 0 Then
                bNaoVendida = True
                ' Only the first matching sale is updated, even when several share the same coupon
                ' and series.
                drw = dtb.Rows(0)
                drw("Situacao") = "1"
                drw("SituacaoNF") = "00"
                sqlComandMsg.GetUpdateCommand()
                dAdapter.Update(dtb)
            Else
                ' NAO FOI ACHADA EM VENDAS, FAZENDO PESQUISA DE RETORNO:
                LblStatus.Text = "Atualizando NFC-e ... " & sDia
                System.Windows.Forms.Application.DoEvents()

                Fiscal_NFe.Limpa_Migrate(True, False)

                ' consultando
                Fiscal_NFe.Gera_Consulta_NFCeNum(sDia & "." & sDataTamp, "", "", "")

                Dim sProtoc As String
                Dim sStatus As String
                Dim sMensagem As String
                ' Name of the response file to read, e.g. "Consulta-000045.xml".
                Dim sRetorno As String = "Consulta-" & Format(CDbl(sDia) * 1, "000000") & ".xml"

                Dim bResult As Boolean = Fiscal_NFe.Verifica_Retorno(sDia, 30, sRetorno, "nuvem", sProtoc, sStatus, False, sMensagem, "")

                ' On success the response is logged, parsed into dRunData and copied under
                ' "NFCe-<coupon>-<series>.xml".
                If bResult Then
                    Grava_Log_M("Ecac", "Consulta", sDia & "." & sDataTamp, "Retorno : " & sProtoc)
                    GravaLogTXT("c:\NFCe-Consultas.TXT", sDia & "." & sDataTamp & " Retorno : " & sProtoc)

                    Dim sNomeXML As String = "NFCe-" & Format(CDbl(sDia) * 1, "000000") & "-" & sDataTamp & ".xml"
                    Fiscal_NFe.XML_DadosNF(sRetorno, dRunData, "", "", "", "", "", "", "", "", "", "", "")
                    Fiscal_NFe.Guarda_Copia_XML(dRunData, "NFCe", sRetorno, sNomeXML, "")
                Else
                    ' The database log entry is the same as on success; only the text log adds
                    ' "ERRO".
                    Grava_Log_M("Ecac", "Consulta", sDia & "." & sDataTamp, "Retorno : " & sProtoc)
                    GravaLogTXT("c:\NFCe-Consultas.TXT", sDia & "." & sDataTamp & " Retorno ERRO : " & sProtoc)
                End If
            End If

            ' Any coupon without a sale is painted red in column 13 with a taller row, whether or
            ' not the query succeeded.
            If Not bNaoVendida Then
                oSheet.Cells(X, 13).Interior.Color = Drawing.Color.FromArgb(200, 10, 10)
                oSheet.Rows(X).RowHeight = 150
            End If

            X += 1
        Loop While X <= 99000
        Catch
            ' On any error the workbook closes unsaved and the COM objects are released before the
            ' exception is rethrown, so nothing is saved.
            oBooks.Close(False)
            oExcel.Quit()
            releaseObject(oExcel)
            releaseObject(oBooks)
            releaseObject(oSheet)
            Throw
        End Try

        ' The file name uses the current time reduced to digits, so each run writes a new file.
        oBooks.SaveAs("c:\NFCe-" & Somente_Numero(System.DateTime.Now) & ".XLSX")
        oBooks.Close(True)
        oExcel.Quit()

        releaseObject(oExcel)
        releaseObject(oBooks)
        releaseObject(oSheet)

        ' PROCESSANDO XMLS
        Diretorio2 = New DirectoryInfo(Path_Local(PastaMigra & "\" & Format(dRunData, "yyyy-MM") & "\" & "NFCe" & "\"))

        If Diretorio2.Exists Then
            For Each ArquivoASerQenviado As FileInfo In Diretorio2.GetFiles("*.xml")
                Fiscal_NFe.XML_DadosNF(ArquivoASerQenviado.FullName, dRunData, "", "", "", "", "", "", "", "", "", "", "")
                ' Every XML is parsed, but only files created today are passed to Verifica_XML_BD.
                If Format(ArquivoASerQenviado.CreationTime, "yyyyMMdd") = Format(System.DateTime.Now, "yyyyMMdd") Then
                    Call Verifica_XML_BD(ArquivoASerQenviado.FullName, True, False)
                End If
            Next ArquivoASerQenviado
        End If

        LblStatus.Text = "OK, arquivo e-cac processado."

    End Sub

    Private Sub cmdAtualizaSefaz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAtualizaSefaz.Click
        varVeltaTiaLocal = False
        ' A row with an empty Id ends the handler before anything changes.
        If grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue = "" Then
            Exit Sub
        End If
        Dim sId As String
        sId = grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue

        ' Bulk mode covers every grid row after confirmation. Each row is loaded into cboTipoB and
        ' txtNumeroIni, then Baixa_Nuvem runs with the current row's sId.
        If chkContAutorizadas.Checked Or lblSPED.Visible Then
            Dim MR As MsgBoxResult = MsgBox("Atualizar toda a pesquisa ?", vbQuestion + vbYesNo, "Confirma")
            If MR = vbYes Then
                For Z As Integer = 0 To grdDet.Rows.Count - 1
                    ' Type 0 is NFC-e: search type 1 with "coupon.series". Type 1 is NFe: search
                    ' type 0 with the NFe number.
                    If cboTipoNF.SelectedIndex = 0 Then
                        cboTipoB.SelectedIndex = 1
                        txtNumeroIni.Text = grdDet.Rows(Z).Cells("CupomFiscal").FormattedValue
                        txtNumeroIni.Text += "." & grdDet.Rows(Z).Cells("Serie").FormattedValue
                    End If

                    If cboTipoNF.SelectedIndex = 1 Then
                        cboTipoB.SelectedIndex = 0
                        txtNumeroIni.Text = grdDet.Rows(Z).Cells("NFe").FormattedValue
                    End If
                    Baixa_Nuvem(sId, False)
                Next
            End If
        Else
            If cboTipoNF.SelectedIndex = 0 Then
                cboTipoB.SelectedIndex = 1
                txtNumeroIni.Text = grdDet.Rows(grdDet.CurrentRow.Index).Cells("CupomFiscal").FormattedValue
                txtNumeroIni.Text += "." & grdDet.Rows(grdDet.CurrentRow.Index).Cells("Serie").FormattedValue
            End If

            If cboTipoNF.SelectedIndex = 1 Then
                cboTipoB.SelectedIndex = 0
                txtNumeroIni.Text = grdDet.Rows(grdDet.CurrentRow.Index).Cells("NFe").FormattedValue
            End If

            ' Type 2 uses the RPS number and is handled only in single-row mode.
            If cboTipoNF.SelectedIndex = 2 Then
                cboTipoB.SelectedIndex = 2
                txtNumeroIni.Text = grdDet.Rows(grdDet.CurrentRow.Index).Cells("RPS").FormattedValue
            End If

            Baixa_Nuvem(sId, False)
            ' Keeps the scroll position across the grid reload; the reload is skipped while
            ' lblSPED is visible.
            Dim zIndex As Integer = grdDet.FirstDisplayedScrollingRowIndex
            If Not lblSPED.Visible Then Processa_VendasG()
            grdDet.FirstDisplayedScrollingRowIndex = zIndex

        End If
    End Sub

    Private Sub cboSerie_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSerie.SelectedIndexChanged
        ' Changing the series reloads the sales grid.
        Call Processa_VendasG()
    End Sub

#Region "   RESUMO  "

    ''' <summary>
    ''' Groups grdDet rows by their RetornoSefaz code into grdResDoc on tab 9, counting rows and
    ''' summing totals for each code.
    ''' </summary>
    Private Sub cmdResumo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResumo.Click
        tab1.SelectedIndex() = 9
        grdResDoc.Rows.Clear()
        Dim Contador As Integer
        Dim Testo As String
        For Contador = 0 To grdDet.Rows.Count - 1
            Testo = grdDet.Rows(Contador).Cells("RetornoSefaz").FormattedValue.ToString
            Dim GC As Integer = Find_Row(grdResDoc, "ResCodSituacao", Testo, True)
            ' Blank or non-numeric cells are set to "0" so that the += additions below work on the
            ' first row of a code.
            If Not IsNumeric(grdResDoc.Rows(GC).Cells("ResQtd").FormattedValue) Then
                grdResDoc.Rows(GC).Cells("ResQtd").Value = "0"
            End If
            If Not IsNumeric(grdResDoc.Rows(GC).Cells("ResValor").FormattedValue) Then
                grdResDoc.Rows(GC).Cells("ResValor").Value = "0"
            End If
            grdResDoc.Rows(GC).Cells("ResCodSituacao").Value = Testo
            grdResDoc.Rows(GC).Cells("ResSituacao").Value = "**"
            ' 100 shows Autorizada, 101 Cancelada, 220 or 225 Rejeitada; any other code keeps
            ' "**".
            If Testo = "100" Then
                grdResDoc.Rows(GC).Cells("ResSituacao").Value = "Autorizada"
                grdResDoc.Rows(GC).Cells("ResSituacao").Style.ForeColor = Color.Green
            End If
            If Testo = "101" Then
                grdResDoc.Rows(GC).Cells("ResSituacao").Value = "Cancelada"
                grdResDoc.Rows(GC).Cells("ResSituacao").Style.ForeColor = Color.Firebrick
                grdResDoc.Rows(GC).Cells("ResSituacao").Style.Font = New Drawing.Font("Segoe UI", 10, FontStyle.Italic)
            End If
            If Testo = "220" Or Testo = "225" Then
                grdResDoc.Rows(GC).Cells("ResSituacao").Value = "Rejeitada"
                grdResDoc.Rows(GC).Cells("ResSituacao").Style.ForeColor = Color.Firebrick
                grdResDoc.Rows(GC).Cells("ResSituacao").Style.Font = New Drawing.Font("Segoe UI", 10, FontStyle.Bold)
            End If
            ' For example, two rows with code 100 and totals 10.5 and 20 give ResQtd 2 and
            ' ResValor 30.5.
            grdResDoc.Rows(GC).Cells("ResQtd").Value += 1
            grdResDoc.Rows(GC).Cells("ResValor").Value += grdDet.Rows(Contador).Cells("TotalVenda").FormattedValue.ToString * 1

            ' ResMensagem keeps the message of the last row with that code, which is empty if that
            ' row had none.
            Testo = ""
            If grdDet.Rows(Contador).Cells("RetMensagem").FormattedValue.ToString <> "" Then
                Testo = grdDet.Rows(Contador).Cells("RetMensagem").FormattedValue.ToString
            End If
            grdResDoc.Rows(GC).Cells("ResMensagem").Value = Testo
        Next
    End Sub

#End Region


End Class
