' Prints product labels for the rows of grdEtiquetas in the format chosen in cboEtiqueta. The HTML
' and PDF formats are handed to ImprimeEtiquetaHTML and ImprimeEtiquetaPDF. Every other format
' fills a Word template named after the combo text, whose placeholders carry a slot number so
' several labels fit on one page. Company fields are filled once and the undo history is then
' cleared, so undoing every step after each printed page restores the label placeholders for the
' next page. Word is closed without saving in a Finally block.
Imports System.Drawing.Printing
Partial Public Class f_ProdutosInventarios
    Inherits System.Windows.Forms.Form

    Private Sub cmdImprimirEtq_Click(sender As Object, e As EventArgs) Handles cmdImprimirEtq.Click
        If cboEtiqueta.Text = "Html - A4" Then
            ' An empty configured printer leaves the current default printer unchanged.
            Dim nImpPAdrao As String = Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", "")
            If nImpPAdrao = "" Then
            Else
                DefineImpressoraPadrao(nImpPAdrao)
            End If
            Application.DoEvents()

        End If
        If cboEtiqueta.Text = "Gondola-A" Then
            Dim sI As String
            Dim iCount As Integer
            Dim oPrinters As PrinterSettings.StringCollection
            oPrinters = PrinterSettings.InstalledPrinters
            ' Each installed printer whose name contains "argox", in any letter case, is set as
            ' default in turn, so the last match in the list wins; with no match the default
            ' stays.
            For iCount = 0 To oPrinters.Count - 1
                sI = oPrinters.Item(iCount)
                If InStr(LCase(sI), "argox") Then
                    DefineImpressoraPadrao(sI)
                End If
            Next
            Application.DoEvents()

        End If

        ' The grid is disabled while the Argox HTML and PDF outputs run, then re-enabled; these
        ' three formats return before Word is started.
        If cboEtiqueta.Text = "Html - Argox" Then
            grdEtiquetas.Enabled = False
            ImprimeEtiquetaHTML(True)
            grdEtiquetas.Enabled = True
            Exit Sub
        End If
        If cboEtiqueta.Text = "Html - A4" Then
            ImprimeEtiquetaHTML()
            Exit Sub
        End If
        If cboEtiqueta.Text = "PDF - Argox" Then
            grdEtiquetas.Enabled = False
            ImprimeEtiquetaPDF()
            grdEtiquetas.Enabled = True
            Exit Sub
        End If

        Dim nDesconto As Double
        Dim nCodigo, nDescricao, nReferencia, nBarras, nPrecoVenda, nPrecoComDesc As String
        Dim nCnt, nLinha As Integer
        Dim nMaxLinha As Long
        Dim nProximaPagina As Boolean
        Dim nMaxCarac As Integer
        Dim oWord As Microsoft.Office.Interop.Word.Application
        Dim oDoc As Microsoft.Office.Interop.Word.Document

        oWord = New Microsoft.Office.Interop.Word.Application
        Try
        ' The template is opened read-only from the docs folder under the application path, with a
        ' file name equal to the combo text plus ".docx".
        oDoc = oWord.Documents.Open(App_Path() & "\docs\" & cboEtiqueta.Text & ".docx", , True)
        oWord.Visible = False
        oWord.DisplayAlerts = Microsoft.Office.Interop.Word.WdAlertLevel.wdAlertsNone

        WordFindandReplace(oDoc, "[Empresa]", varVG_Empresa.NomeFantasia)
        WordFindandReplace(oDoc, "[Telefone]", varVG_Empresa.Telefone.Replace("···", " "))
        WordFindandReplace(oDoc, "[Site]", varVG_Empresa.Site)
        WordFindandReplace(oDoc, "[Email]", varVG_Empresa.E_mail)
        WordFindandReplacePicture(oDoc, "Logo", App_Path() & "\docs\Logo_48C.JPG", True)
        ' This percentage is used to derive the discounted price printed beside the sale price.
        nDesconto = Config_VeltaTia("VendaDescMaxDin", "0", False, False, "*", "")
        ' Clearing here keeps the company and logo replacements out of the undo history, so the
        ' per-page undo loop below resets only the label slots.
        oDoc.UndoClear()
        nCnt = 1
        ' Labels per page come from the digits in the combo text: a name containing 3 gives slots
        ' 1 to 3, while no digits or 0 gives one slot.
        If IsNumeric(Somente_Numero(cboEtiqueta.Text)) Then nCnt = Somente_Numero(cboEtiqueta.Text)
        If nCnt = 0 Then nCnt = 1
        nLinha = 1
        nProximaPagina = False
        nMaxCarac = 14
        For i = 0 To grdEtiquetas.Rows.Count - 1
            If grdEtiquetas.Rows(i).Cells("EtqDescricao").FormattedValue <> "" Then
                ' A non-numeric quantity gives zero copies, so that row prints nothing.
                If IsNumeric(grdEtiquetas.Rows(i).Cells("EtqQuantidade").FormattedValue) Then
                    nMaxLinha = grdEtiquetas.Rows(i).Cells("EtqQuantidade").FormattedValue
                Else
                    nMaxLinha = 0
                End If

                ' Gondola templates print one copy per row and allow 24 description characters
                ' instead of 14.
                If InStr(LCase(cboEtiqueta.Text), "gondola") Then
                    nMaxLinha = 1
                    nMaxCarac = 24
                End If
                For ii = 1 To nMaxLinha
                    nProximaPagina = True
                    nCodigo = grdEtiquetas.Rows(i).Cells("EtqCodigoProduto").FormattedValue
                    WordFindandReplace(oDoc, "[Codigo" & nLinha & "]", nCodigo)
                    ' An Interleaved 2 of 5 image is made only for numeric codes of at most 6
                    ' characters, written to the same CBarras.jpg each time, and placed at the
                    ' marker CB plus the slot number.
                    If IsNumeric(Somente_Numero(nCodigo)) And nCodigo.Length <= 6 Then
                        Dim b As New BarcodeLib.Barcode()
                        b.Encode(BarcodeLib.TYPE.Interleaved2of5, Somente_Numero(nCodigo), 400, 50)
                        b.SaveImage(App_Path() & "\CBarras.jpg", BarcodeLib.SaveTypes.JPG)
                        TempoMilisec(100, True)
                        Application.DoEvents()
                        WordFindandReplacePicture(oDoc, "CB" & nLinha, App_Path() & "\CBarras.jpg", True)
                    End If

                    nDescricao = LeftPN(grdEtiquetas.Rows(i).Cells("EtqDescricao").FormattedValue, nMaxCarac)
                    WordFindandReplace(oDoc, "[Descricao" & nLinha & "]", nDescricao)
                    nReferencia = LeftPN(grdEtiquetas.Rows(i).Cells("Referencia").FormattedValue, 25)
                    WordFindandReplace(oDoc, "[Referencia" & nLinha & "]", nReferencia)
                    ' Drops the first character of the stored barcode, keeps the text before any
                    ' "|", and limits it to 13 characters.
                    nBarras = Mid(grdEtiquetas.Rows(i).Cells("EtqCodigoBarras").FormattedValue, 2, 100)
                    If InStr(nBarras, "|") Then nBarras = Mid(nBarras, 1, InStr(nBarras, "|") - 1)
                    nBarras = LeftPN(nBarras, 13)
                    WordFindandReplace(oDoc, "[Barras" & nLinha & "]", nBarras)
                    nPrecoVenda = " " & grdEtiquetas.Rows(i).Cells("EtqPrecoVenda").FormattedValue
                    WordFindandReplace(oDoc, "[PrecoVenda" & nLinha & "]", nPrecoVenda)
                    nPrecoComDesc = nPrecoVenda.Replace("R$ ", "")
                    ' A sale price of 10.00 with a 5 percent setting gives 10.00 - 0.50 = 9.50,
                    ' formatted with two decimals.
                    nPrecoComDesc = " R$ " & Format(nPrecoComDesc - ((nPrecoComDesc * nDesconto) / 100) * 1, "0.00")
                    WordFindandReplace(oDoc, "[PDinVenda" & nLinha & "]", nPrecoComDesc)
                    ' When the last slot on the page is filled, the page is printed and every
                    ' replacement since UndoClear is undone to bring back the placeholders. The
                    ' counter is set to 0 so the increment below restarts it at slot 1.
                    If nLinha = nCnt Then
                        nLinha = 0
                        oWord.PrintOut()
                        TempoMilisec(500, True)
                        Application.DoEvents()
                        Do While oDoc.Undo()
                        Loop
                        Application.DoEvents()
                        nProximaPagina = False
                    End If
                    nLinha += 1
                Next
            End If
        Next
        ' Prints the final page when it holds labels not yet printed.
        If nProximaPagina Then
            oWord.PrintOut()
        End If
        oDoc.Undo(50)
        Finally
        ' Runs even after a failure while filling: changes are discarded, Word quits and both COM
        ' references are released.
        oWord.Documents.Close(Microsoft.Office.Interop.Word.WdSaveOptions.wdDoNotSaveChanges)
        oWord.Quit()
        releaseObject(oDoc)
        releaseObject(oWord)
        End Try
    End Sub

End Class
