Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography.X509Certificates
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32
Imports System.Xml
Imports System.Xml.Serialization

Partial Public Class f_SPED2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recounts the month's NFCe and NFe XML files and totals value, base and ICMS into the labels.
    ''' It creates the month folders if they are missing. It renames no files and does no database
    ''' check.
    ''' </summary>
    Public Sub Confere_Pasta_CompKW()
        '
        LblMigNFCeQtd.Text = "0"
        ' Every label is reset to the text "0" because the loops read each one back with CDbl
        ' before adding to it, and CDbl cannot convert an empty label.
        LblMigNFCeTotal.Text = "0"
        LblMigNFCeBase.Text = "0"
        LblMigNFCeICMS.Text = "0"
        LblMigNFeSQtd.Text = "0"
        LblMigNFeSTotal.Text = "0"
        LblMigNFeSBase.Text = "0"
        LblMigNFeSICMS.Text = "0"
        LblMigNFeEQtd.Text = "0"
        LblMigNFeETotal.Text = "0"
        LblMigNFeEBase.Text = "0"
        LblMigNFeEICMS.Text = "0"
        '
        Dim Valor As String : Dim Base, ICMS As String : Dim Modelo As String
        ' Every folder below is PastaBase plus the month of cmdMesAno as four-digit year, hyphen
        ' and two-digit month, so the same month always resolves to the same NFCe and NFe folders.
        Dim PastaBase As String = LblCaminhoNFe.Text
        Dim Dir As IO.DirectoryInfo
        Dim Arquivos() As IO.FileInfo
        Dim Arquivo As IO.FileInfo
        '
        If varSistemaVersao = "mibera" Then
            ' Only this routine appends the Mibera subfolder; Confere_Pasta_Comp reads
            ' LblCaminhoNFe.Text unchanged.
            PastaBase = PastaBase & "\" & "Mibera"
            ' MkDir throws when the folder already exists; the error is discarded, so reruns go
            ' on. Creating the folders first keeps GetFiles from failing on a new month.
            Try : MkDir(PastaBase) : Catch ex As Exception : End Try
        End If
        '
        Try : MkDir(PastaBase & "\" & Format(cmdMesAno.Value, "yyyy-MM")) : Catch ex As Exception : End Try
        Try : MkDir(PastaBase & "\" & Format(cmdMesAno.Value, "yyyy-MM") & "\NFCe") : Catch ex As Exception : End Try
        Try : MkDir(PastaBase & "\" & Format(cmdMesAno.Value, "yyyy-MM") & "\NFe") : Catch ex As Exception : End Try
        '
        Dir = New System.IO.DirectoryInfo(PastaBase & "\" & Format(cmdMesAno.Value, "yyyy-MM") & "\NFCe")
        ' GetFiles lists only the top level of the folder, not its subfolders; files renamed to
        ' ".old" by Confere_Pasta_Comp do not match the pattern.
        Arquivos = Dir.GetFiles("*.xml")
        For Each Arquivo In Arquivos
            ' Valor is reset before each file, so a value from the previous file is not added
            ' again if the call leaves it unchanged.
            Valor = "0"
            '
            Call Fiscal_NFe.XML_DadosNF(Arquivo.FullName, "", "", "", "", Valor, "", "", Base, ICMS, Modelo, "", "")
            '
            LblMigNFCeQtd.Text = CDbl(LblMigNFCeQtd.Text) + 1
            ' The labels act as running accumulators, so they must hold plain numbers until the
            ' formatting at the end. A label holding 150 plus a file value of 49.9 becomes 199.9.
            LblMigNFCeTotal.Text = (CDbl(LblMigNFCeTotal.Text) * 1) + (CDbl(Valor) * 1)
            ' Base and ICMS are summed into their labels the same way as Valor, per file.
            LblMigNFCeBase.Text = (CDbl(LblMigNFCeBase.Text) * 1) + (CDbl(Base) * 1)
            LblMigNFCeICMS.Text = (CDbl(LblMigNFCeICMS.Text) * 1) + (CDbl(ICMS) * 1)
            ' DoEvents repaints the labels during a long scan, and it also lets other form events
            ' run while the loop is active.
            Application.DoEvents()
        Next Arquivo
        ' The NFe folder is read the same way, but each file's Modelo decides which of the two
        ' label sets it feeds.
        Dir = New System.IO.DirectoryInfo(PastaBase & "\" & Format(cmdMesAno.Value, "yyyy-MM") & "\NFe")
        Arquivos = Dir.GetFiles("*.xml")
        For Each Arquivo In Arquivos
            Valor = "0"
            '
            Call Fiscal_NFe.XML_DadosNF(Arquivo.FullName, "", "", "", "", Valor, "", "", Base, ICMS, Modelo, "", "")
            '
            If Modelo = "S" Then
                '
                LblMigNFeSQtd.Text = CDbl(LblMigNFeSQtd.Text) + 1
                ' Only Modelo "S" lands here; the Else takes every other value, including an empty
                ' one, so each NFe file is counted in exactly one set.
                LblMigNFeSTotal.Text = (CDbl(LblMigNFeSTotal.Text) * 1) + (CDbl(Valor) * 1)
                LblMigNFeSBase.Text = (CDbl(LblMigNFeSBase.Text) * 1) + (CDbl(Base) * 1)
                LblMigNFeSICMS.Text = (CDbl(LblMigNFeSICMS.Text) * 1) + (CDbl(ICMS) * 1)
            Else
                '
                LblMigNFeEQtd.Text = CDbl(LblMigNFeEQtd.Text) + 1
                LblMigNFeETotal.Text = (CDbl(LblMigNFeETotal.Text) * 1) + (CDbl(Valor) * 1)
                LblMigNFeEBase.Text = (CDbl(LblMigNFeEBase.Text) * 1) + (CDbl(Base) * 1)
                LblMigNFeEICMS.Text = (CDbl(LblMigNFeEICMS.Text) * 1) + (CDbl(ICMS) * 1)
            End If
            '
            Application.DoEvents()
        Next Arquivo
        '
        LblMigTotSTotal.Text = FormatCurrency((CDbl(LblMigNFeSTotal.Text) * 1) + (CDbl(LblMigNFCeTotal.Text) * 1), ,,, )
        ' The combined totals add the NFe "S" set and the NFCe set only; the E set is left out of
        ' these three sums but is still counted in LblMigQtd. NFCe 199.9 plus NFe S 100 shows
        ' 299.9 as currency.
        LblMigTotSTotal.ForeColor = Color.Green
        '
        LblMigTotSBase.Text = FormatCurrency((CDbl(LblMigNFeSBase.Text) * 1) + (CDbl(LblMigNFCeBase.Text) * 1), ,,, )
        LblMigTotSBase.ForeColor = Color.Green
        '
        LblMigTotSICMS.Text = FormatCurrency((CDbl(LblMigNFeSICMS.Text) * 1) + (CDbl(LblMigNFCeICMS.Text) * 1), ,,, )
        LblMigTotSICMS.ForeColor = Color.Green
        '
        LblMigQtd.Text = (CDbl(LblMigNFCeQtd.Text) * 1) + (CDbl(LblMigNFeSQtd.Text) * 1) + (CDbl(LblMigNFeEQtd.Text) * 1)
        '
        LblMigNFCeTotal.Text = FormatCurrency(LblMigNFCeTotal.Text, ,,, )
        ' The per-type labels become currency text only here, after every sum that reads them has
        ' run, so the accumulation above works on plain numbers.
        LblMigNFCeBase.Text = FormatCurrency(LblMigNFCeBase.Text, ,,, )
        LblMigNFCeICMS.Text = FormatCurrency(LblMigNFCeICMS.Text, ,,, )
        '
        LblMigNFeETotal.Text = FormatCurrency(LblMigNFeETotal.Text, ,,, )
        LblMigNFeEBase.Text = FormatCurrency(LblMigNFeEBase.Text, ,,, )
        LblMigNFeEICMS.Text = FormatCurrency(LblMigNFeEICMS.Text, ,,, )
        '
        LblMigNFeSTotal.Text = FormatCurrency(LblMigNFeSTotal.Text, ,,, )
        LblMigNFeSBase.Text = FormatCurrency(LblMigNFeSBase.Text, ,,, )
        LblMigNFeSICMS.Text = FormatCurrency(LblMigNFeSICMS.Text, ,,, )
    End Sub

    ''' <summary>
    ''' Recounts the month's NFCe and NFe XML files into the same labels, skipping and renaming
    ''' zero-valued NFCe files, filling grdNFCe in the mibera version and, when chkConfereXMLBD is
    ''' checked, matching each document against VendaC and reporting problems with a message box. It
    ''' creates only the NFCe folder and skips the NFe scan when that folder is missing.
    ''' </summary>
    Public Sub Confere_Pasta_Comp()
        '
        LblMigNFCeQtd.Text = "0"
        LblMigNFCeTotal.Text = "0"
        LblMigNFCeBase.Text = "0"
        LblMigNFCeICMS.Text = "0"
        LblMigNFeSQtd.Text = "0"
        LblMigNFeSTotal.Text = "0"
        LblMigNFeSBase.Text = "0"
        LblMigNFeSICMS.Text = "0"
        LblMigNFeEQtd.Text = "0"
        LblMigNFeETotal.Text = "0"
        LblMigNFeEBase.Text = "0"
        LblMigNFeEICMS.Text = "0"
        '
        Dim Valor As String : Dim Base, ICMS As String : Dim Modelo As String
        Dim PastaBase As String = LblCaminhoNFe.Text
        Dim Dir As IO.DirectoryInfo
        Dim Arquivos() As IO.FileInfo
        Dim Arquivo As IO.FileInfo
        '
        If varSistemaVersao = "mibera" Then grdNFCe.Rows.Clear()
        '
        System.IO.Directory.CreateDirectory(PastaBase & "\" & Format(cmdMesAno.Value, "yyyy-MM") & "\NFCe")
        ' Directory.CreateDirectory above builds any missing parent folders and does not fail when
        ' the folder already exists, so this listing always has a folder to read.
        Dir = New System.IO.DirectoryInfo(PastaBase & "\" & Format(cmdMesAno.Value, "yyyy-MM") & "\NFCe")
        Arquivos = Dir.GetFiles("*.xml")
        For Each Arquivo In Arquivos
            Valor = "0"
            ' These locals have no initializer inside the loop, so in VB they keep the previous
            ' file's values between iterations until the call assigns them.
            Dim NumeroNFCe, SerieNFCe, DataNFCe As String
            '
            Call Fiscal_NFe.XML_DadosNF(Arquivo.FullName, DataNFCe, NumeroNFCe, SerieNFCe, "", Valor, "", "", Base, ICMS, Modelo, "", "")
            '
            If varSistemaVersao = "mibera" Then
                ' The new row is then filled by column name, so grdNFCe must have every named
                ' column; in the mibera version the grid was cleared first, so it holds only this
                ' run's files.
                grdNFCe.Rows.Add("")
                ' Rows.Count - 1 addresses the row just added by Rows.Add.
                grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeNumero").Value = NumeroNFCe
                grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeSerie").Value = SerieNFCe
                grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeValorTotal").Value = Valor
                grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeBase").Value = Base
                grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeICMS").Value = ICMS
                grdNFCe.Rows(grdNFCe.Rows.Count - 1).Cells("NFCeData").Value = DataNFCe
            End If
            '
            If CDbl(Valor) = 0 Then
                ' A zero-valued NFCe file is renamed with the ".old" extension, so later runs of
                ' GetFiles("*.xml") no longer pick it up. It is also left out of the counts, the
                ' grid totals and the database check. The whole path is lower-cased before the
                ' replace.
                Rename(Arquivo.FullName, (Arquivo.FullName.ToLower).Replace(".xml", ".old"))
            Else
                '
                LblMigNFCeQtd.Text = CDbl(LblMigNFCeQtd.Text) + 1
                ' Only files with a nonzero Valor reach the counters and the optional database
                ' check.
                LblMigNFCeTotal.Text = (CDbl(LblMigNFCeTotal.Text) * 1) + (CDbl(Valor) * 1)
                LblMigNFCeBase.Text = (CDbl(LblMigNFCeBase.Text) * 1) + (CDbl(Base) * 1)
                LblMigNFCeICMS.Text = (CDbl(LblMigNFCeICMS.Text) * 1) + (CDbl(ICMS) * 1)
                '
                If chkConfereXMLBD.Checked = True Then
                    ' The check builds a new adapter and DataTable for each file, all on the
                    ' shared ADOCom connection.
                    Dim StrSQL As String = ""
                    Dim qAdp As MySqlDataAdapter
                    Dim qDT As DataTable
                    Dim n_Rows As DataRow
                    '
                    StrSQL = "Select * from VendaC Where N_CupomFiscal = @Numero and NumeroSerie = @Serie ;"
                    qAdp = New MySqlDataAdapter(StrSQL, ADOCom)
                    qAdp.SelectCommand.Parameters.AddWithValue("@Numero", NumeroNFCe)
                    qAdp.SelectCommand.Parameters.AddWithValue("@Serie", SerieNFCe)
                    ' Fill opens the connection if it is closed and returns it to that state
                    ' afterwards, so no explicit open is needed here.
                    qDT = New DataTable : qAdp.Fill(qDT)
                    '
                    If qDT.Rows.Count = 1 Then
                        ' Exactly one matching row is required. For zero or several rows a message
                        ' is shown and Continue For skips the value and SEFAZ checks as well as
                        ' the DoEvents call at the end of the iteration.
                        n_Rows = qDT.Rows(0)
                    Else
                        If qDT.Rows.Count = 0 Then MsgBox("Erro no doc. : " & NumeroNFCe & "." & SerieNFCe & vbCrLf & "Documento não encontrado no banco de dados.", MsgBoxStyle.Critical, "Aviso")
                        If qDT.Rows.Count > 1 Then MsgBox("Erro no doc. : " & NumeroNFCe & "." & SerieNFCe & vbCrLf & "Documento em dupliciade no banco de dados.", MsgBoxStyle.Critical, "Aviso")
                        Continue For
                    End If
                    '
                    If CDbl(n_Rows("TotalVenda").ToString) * 1 <> Valor Then
                        ' The comparison is numeric because the string Valor is converted to
                        ' Double, so a stored 49.90 and a Valor of 49.9 count as equal, while
                        ' 49.91 would be reported.
                        MsgBox("Erro no doc. : " & NumeroNFCe & "." & SerieNFCe & vbCrLf & "Diferença de valores : " & Valor, MsgBoxStyle.Critical, "Aviso")
                    End If
                    ' Only the text "100" passes. Any other code, including an empty column, is
                    ' reported.
                    If n_Rows("codigoretornosefaz").ToString <> "100" Then
                        MsgBox("Erro no doc. : " & NumeroNFCe & "." & SerieNFCe & vbCrLf & "Retorno SEFAZ = " & n_Rows("codigoretornosefaz").ToString, MsgBoxStyle.Critical, "Aviso")
                    End If
                End If
            End If
            '
            Application.DoEvents()
        Next Arquivo
        '
        If System.IO.Directory.Exists(PastaBase & "\" & Format(cmdMesAno.Value, "yyyy-MM") & "\NFe") Then
            ' Unlike the NFCe folder, the NFe folder is not created; when it is missing, the NFe
            ' labels keep their zeros and only the NFCe figures feed the totals.
            Dir = New System.IO.DirectoryInfo(PastaBase & "\" & Format(cmdMesAno.Value, "yyyy-MM") & "\NFe")
            Arquivos = Dir.GetFiles("*.xml")
            For Each Arquivo In Arquivos
                Valor = "0"
                ' Like the NFCe locals, these keep the previous file's values between iterations
                ' until the call assigns them.
                Dim NumeroNF, SerieNF As String
                '
                Call Fiscal_NFe.XML_DadosNF(Arquivo.FullName, "", NumeroNF, SerieNF, "", Valor, "", "", Base, ICMS, Modelo, "", "")
                '
                If Modelo = "S" Then
                    '
                    LblMigNFeSQtd.Text = CDbl(LblMigNFeSQtd.Text) + 1
                    ' The NFe loop has no zero-value check or rename, so every XML file in the
                    ' folder is counted.
                    LblMigNFeSTotal.Text = (CDbl(LblMigNFeSTotal.Text) * 1) + (CDbl(Valor) * 1)
                    LblMigNFeSBase.Text = (CDbl(LblMigNFeSBase.Text) * 1) + (CDbl(Base) * 1)
                    LblMigNFeSICMS.Text = (CDbl(LblMigNFeSICMS.Text) * 1) + (CDbl(ICMS) * 1)
                Else
                    '
                    LblMigNFeEQtd.Text = CDbl(LblMigNFeEQtd.Text) + 1
                    LblMigNFeETotal.Text = (CDbl(LblMigNFeETotal.Text) * 1) + (CDbl(Valor) * 1)
                    LblMigNFeEBase.Text = (CDbl(LblMigNFeEBase.Text) * 1) + (CDbl(Base) * 1)
                    LblMigNFeEICMS.Text = (CDbl(LblMigNFeEICMS.Text) * 1) + (CDbl(ICMS) * 1)
                End If
                '
                If chkConfereXMLBD.Checked = True Then
                    Dim StrSQL As String = ""
                    Dim qAdp As MySqlDataAdapter
                    Dim qDT As DataTable
                    Dim n_Rows As DataRow
                    '
                    StrSQL = "Select * from VendaC Where N_NFe = @Numero;"
                    ' The query matches on the number only. The series appears in the messages but
                    ' not in the query, so the same number stored under two series returns two
                    ' rows and is reported as a duplicate.
                    qAdp = New MySqlDataAdapter(StrSQL, ADOCom)
                    qAdp.SelectCommand.Parameters.AddWithValue("@Numero", NumeroNF)
                    qDT = New DataTable : qAdp.Fill(qDT)
                    '
                    If qDT.Rows.Count = 1 Then
                        ' The rest of the NFe check follows the NFCe one: a single row is
                        ' required, then the total and the SEFAZ code are checked.
                        n_Rows = qDT.Rows(0)
                    Else
                        If qDT.Rows.Count = 0 Then MsgBox("Erro no doc. : " & NumeroNF & "." & SerieNF & vbCrLf & "Documento não encontrado no banco de dados.", MsgBoxStyle.Critical, "Aviso")
                        If qDT.Rows.Count > 1 Then MsgBox("Erro no doc. : " & NumeroNF & "." & SerieNF & vbCrLf & "Documento em dupliciade no banco de dados.", MsgBoxStyle.Critical, "Aviso")
                        Continue For
                    End If
                    '
                    If CDbl(n_Rows("TotalVenda").ToString) * 1 <> Valor Then
                        MsgBox("Erro no doc. : " & NumeroNF & "." & SerieNF & vbCrLf & "Diferença de valores : " & Valor, MsgBoxStyle.Critical, "Aviso")
                    End If
                    ' As in the NFCe check, only the text "100" passes.
                    If n_Rows("codigoretornosefaz").ToString <> "100" Then
                        MsgBox("Erro no doc. : " & NumeroNF & "." & SerieNF & vbCrLf & "Retorno SEFAZ = " & n_Rows("codigoretornosefaz").ToString, MsgBoxStyle.Critical, "Aviso")
                    End If
                End If
                '
                Application.DoEvents()
            Next Arquivo
        End If
        '
        LblMigTotSTotal.Text = FormatCurrency((CDbl(LblMigNFeSTotal.Text) * 1) + (CDbl(LblMigNFCeTotal.Text) * 1), ,,, )
        ' These totals are built the same way as in Confere_Pasta_CompKW, from the unformatted NFe
        ' S and NFCe sums.
        LblMigTotSTotal.ForeColor = Color.Green
        '
        LblMigTotSBase.Text = FormatCurrency((CDbl(LblMigNFeSBase.Text) * 1) + (CDbl(LblMigNFCeBase.Text) * 1), ,,, )
        LblMigTotSBase.ForeColor = Color.Green
        '
        LblMigTotSICMS.Text = FormatCurrency((CDbl(LblMigNFeSICMS.Text) * 1) + (CDbl(LblMigNFCeICMS.Text) * 1), ,,, )
        LblMigTotSICMS.ForeColor = Color.Green
        '
        LblMigQtd.Text = (CDbl(LblMigNFCeQtd.Text) * 1) + (CDbl(LblMigNFeSQtd.Text) * 1) + (CDbl(LblMigNFeEQtd.Text) * 1)
        '
        LblMigNFCeTotal.Text = FormatCurrency(LblMigNFCeTotal.Text, ,,, )
        ' Formatting waits until here because the totals above still read these labels as numbers.
        LblMigNFCeBase.Text = FormatCurrency(LblMigNFCeBase.Text, ,,, )
        LblMigNFCeICMS.Text = FormatCurrency(LblMigNFCeICMS.Text, ,,, )
        '
        LblMigNFeETotal.Text = FormatCurrency(LblMigNFeETotal.Text, ,,, )
        LblMigNFeEBase.Text = FormatCurrency(LblMigNFeEBase.Text, ,,, )
        LblMigNFeEICMS.Text = FormatCurrency(LblMigNFeEICMS.Text, ,,, )
        '
        LblMigNFeSTotal.Text = FormatCurrency(LblMigNFeSTotal.Text, ,,, )
        LblMigNFeSBase.Text = FormatCurrency(LblMigNFeSBase.Text, ,,, )
        LblMigNFeSICMS.Text = FormatCurrency(LblMigNFeSICMS.Text, ,,, )
    End Sub
End Class
