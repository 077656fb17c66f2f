' Shows an HTML report, which may be split into numbered page files, inside a borderless draggable
' form, and prints it. On activation the form fades in and loads the first page into both an
' IE-based control (webPrint) and a WebKit control. After that, the scroll bar switches the page
' on screen. Printing goes through webPrint, or page by page through WebKit over the chosen range
' when lblWkit reads "Wkit", with fixed waits between loading and printing. varArquivo,
' varPaginado and the page count in LblPaginas are read on first activation, so they need to be
' set before the form is shown.
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.Printing
Imports System.Drawing.Printing
Imports System.IO


Public Class f_RelPDF
    ''' <summary>
    ''' Cleared after the first setup so that later activations, such as the form regaining focus,
    ''' do not reload the page.
    ''' </summary>
    Dim varShow As Boolean = True
    Public varArquivo As String
    Public varPaginado As Boolean = True

    Private Sub f_RelPDF_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Or evaluates both sides, so the setup also reruns whenever the form's width is not 1350,
        ' whatever varShow holds.
        If varShow = True Or Me.Width <> 1350 Then
            FuncoesForm.Efect_Form(Me, "OpacyON", "C")

            varShow = False

            Dim TargetA As String = varArquivo
            If varPaginado = True Then
                ' The page suffix goes just before the file's extension, so dots in folder names are kept.
                ' For example, C:\rel\vendas.htm becomes C:\rel\vendas-P001.htm.
                TargetA = ArquivoPagina(varArquivo, "001")
                LblPagina.Text = "01"
                ' Maximum comes from the page count text through an implicit String-to-Integer
                ' conversion, so a non-numeric label throws here.
                vsPagina.Maximum = LblPaginas.Text
                If LblPagina.Text = "0" Then LblPagina.Text = "1"
                If LblPaginas.Text = "0" Then LblPaginas.Text = "1"
            End If
            ' The IE-based control gets a plain file URI. WebKit gets forward slashes and %20 for
            ' spaces, and txtURL keeps that same address so picNada can reload it.
            webPrint.Url = New Uri("file://" + TargetA)


            WebKitBrowser1.Navigate("file:///" + TargetA.Replace("\", "/").Replace(" ", "%20"))
            txtURL.Text = "file:///" + TargetA.Replace("\", "/").Replace(" ", "%20")

        End If
    End Sub

    Private Sub f_RelPDF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FuncoesForm.Skin_Form(Me, 10)

    End Sub

    ''' <summary>
    ''' Pointer offset inside the title bar, captured while no button is pressed and used as the
    ''' drag anchor.
    ''' </summary>
    Dim fX As Single
    Dim fY As Single
    Private Sub barTitulo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles barTitulo.MouseMove
        If e.Button = Windows.Forms.MouseButtons.None Then
            '-- Guarda a posição do ponteiro do mouse quando o botão não é pressionado.
            fX = e.X
            fY = e.Y
        Else
            ' While a button is held, the form moves by the pointer's distance from the anchor.
            ' With anchor X 10 and pointer X 25, Left grows by 15, and the pointer ends up back at
            ' offset 10 on the moved form.
            Me.Left += (e.X - fX)
            Me.Top += (e.Y - fY)
        End If
    End Sub

    Private Sub cmdSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSair.Click
        FuncoesForm.Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImprimir.Click
        Imprime_REtangle()
    End Sub

    ''' <summary>
    ''' Builds a one-page sample PDF with PDFsharp, drawing a rectangle and text into a 50 by 40
    ''' point box at the top left. It saves the file as HelloWorld.pdf in the current working
    ''' directory and opens it with the application associated with .pdf files.
    ''' </summary>
    Private Sub Imprime_REtangle()
        Dim document As New PdfDocument()
        document.Info.Title = "Created with PDFsharp"


        Dim page As PdfPage = document.AddPage()


        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)


        Dim rect As New XRect(0, 0, 50, 40)


        Dim font As New XFont("Verdana", 10)
        Dim brush As XBrush = XBrushes.Purple
        Dim format As New XStringFormat


        gfx.DrawRectangle(XPens.YellowGreen, rect)
        gfx.DrawString("TopLeft TopLeft TopLeft TopLeft", font, brush, rect, format)


        Dim tf As New PdfSharp.Drawing.Layout.XTextFormatter(gfx)


        ' Overwrites the form's caption; the next DrawString passes Text, which is that caption,
        ' as the string wrapped into the box.
        Me.Text = "Sa asd sadf asd asfd asdfa sdfas dfasd asdf 1231"
        gfx.DrawRectangle(XBrushes.SeaShell, rect)
        tf.DrawString(Text, font, XBrushes.Black, rect, XStringFormats.TopLeft)


        Dim filename As String = "HelloWorld.pdf"
        document.Save(filename)


        System.Diagnostics.Process.Start(filename)
    End Sub

    ''' <summary>
    ''' Picks the print engine from lblWkit's text.
    ''' </summary>
    Public Sub Imprimir()
        Dim TargetA As String = varArquivo
        If lblWkit.Text <> "Wkit" Then
            ' The IE path prints varArquivo itself, without page suffixes, waiting 2000 ms after
            ' navigating and again after Print.
            AFuncoes.RegistryIE(False)
            webPrint.Navigate("file:///" + TargetA.Replace("\", "/").Replace(" ", "%20"))
            AFuncoes.TempoMilisec(2000, True)
            webPrint.Print()
            AFuncoes.TempoMilisec(2000, True)

        Else
            lblTempoPaginas.Text = "0"
            Dim htmlConteudo As String = File.ReadAllText(TargetA, System.Text.Encoding.Default)
            ' The report may carry its own pause between pages under #tempoentrepaginas; an absent
            ' or non-numeric value leaves the pause at 0 ms.
            If IsNumeric(Af_html.HTML_GetValue(htmlConteudo, "#tempoentrepaginas")) = True Then lblTempoPaginas.Text = Af_html.HTML_GetValue(htmlConteudo, "#tempoentrepaginas")


            ' Margins come from label texts converted implicitly to numbers.
            WebKitBrowser1.PageSettings.Margins.Top = lblMTop.Text
            WebKitBrowser1.PageSettings.Margins.Left = lblMLeft.Text
            WebKitBrowser1.PageSettings.Margins.Right = lblMRight.Text
            WebKitBrowser1.PageSettings.Margins.Bottom = lblMBottom.Text
            ' With a page count of 0 the whole file is printed once here. Unless the Pages option
            ' is chosen, the loop below then runs from 0 to -1 and prints nothing more.
            If LblPaginas.Text * 1 = 0 Then
                WebKitBrowser1.Navigate("file:///" + TargetA.Replace("\", "/").Replace(" ", "%20"))
                WebKitBrowser1.Refresh()
                Application.DoEvents()
                AFuncoes.TempoMilisec(2000, True)
                WebKitBrowser1.Print()
            End If

            Dim paginaDE As Integer = 1
            Dim paginaATE As Integer = LblPaginas.Text

            If optPaginas.Checked = True Then
                ' A range reads as "start-end", e.g. "3-5". The start is clamped to 1..page count, the
                ' end to 0..page count, and an end below the start is raised to the start. Text
                ' without "-" leaves all pages selected.
                If InStr(txtPaginas.Text, "-") <> 0 Then
                    If IsNumeric(Mid(txtPaginas.Text, 1, InStr(txtPaginas.Text, "-") - 1)) = True Then
                        paginaDE = Mid(txtPaginas.Text, 1, InStr(txtPaginas.Text, "-") - 1)
                        If paginaDE < 1 Then paginaDE = 1
                        If paginaDE > LblPaginas.Text * 1 Then paginaDE = LblPaginas.Text
                    End If
                    If IsNumeric(Mid(txtPaginas.Text, InStr(txtPaginas.Text, "-") + 1, 999)) = True Then
                        paginaATE = Mid(txtPaginas.Text, InStr(txtPaginas.Text, "-") + 1, 999)
                        If paginaATE < 0 Then paginaATE = 0
                        If paginaATE > LblPaginas.Text * 1 Then paginaATE = LblPaginas.Text
                    End If
                    ' With 5 pages, "7-2" gives a start of 5 and an end of 2; the end is raised to
                    ' 5, so only page 5 prints.
                    If paginaATE < paginaDE Then paginaATE = paginaDE
                End If
            End If

            ' The counter is zero-based, so page i + 1 is formatted to three digits, and i = 2
            ' targets suffix 003. Without pagination TargetA stays varArquivo, and the same file
            ' is printed once per iteration.
            For i = paginaDE - 1 To paginaATE - 1

                If varPaginado = True Then TargetA = ArquivoPagina(varArquivo, Format(i + 1, "000"))
                WebKitBrowser1.Navigate("file:///" + TargetA.Replace("\", "/").Replace(" ", "%20"))
                WebKitBrowser1.Refresh()
                Application.DoEvents()
                ' Navigate returns before the page is loaded: a fixed 2000 ms wait lets it load
                ' before Print, and the report's extra pause follows before the next page loads.
                AFuncoes.TempoMilisec(2000, True)
                WebKitBrowser1.Print()
                AFuncoes.TempoMilisec(lblTempoPaginas.Text, True)
            Next i
        End If
    End Sub

    Private Sub picNada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picNada.Click
        ' Reloads whatever address is in txtURL, which activation fills with the current report's
        ' WebKit URL.
        WebKitBrowser1.Navigate(txtURL.Text)
    End Sub

    Private Sub PN_BotaoFlat1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PN_BotaoFlat1.Click
        Imprimir()
    End Sub

    Private Sub vsPagina_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsPagina.Scroll

    End Sub

    Private Sub vsPagina_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles vsPagina.ValueChanged
        ' No Mono o ajuste de Minimum no InitializeComponent já dispara este evento, antes de haver arquivo.
        If IsNothing(varArquivo) Then Exit Sub
        LblPagina.Text = vsPagina.Value
        Dim TargetA As String = varArquivo
        TargetA = ArquivoPagina(varArquivo, Format(LblPagina.Text * 1, "000"))
        ' Viewing a page presets the range from that page to the last, so choosing the Pages
        ' option prints from the page on screen onward.
        txtPaginas.Text = LblPagina.Text & "-" & LblPaginas.Text
        webPrint.Url = New Uri("file://" + TargetA)
        WebKitBrowser1.Navigate("file:///" + TargetA.Replace("\", "/").Replace(" ", "%20"))
    End Sub

    Private Sub optTudo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTudo.CheckedChanged
        ' Only disables the box; its text is kept but ignored, because Imprimir reads it only when
        ' optPaginas is checked.
        If optTudo.Checked = True Then
            txtPaginas.Enabled = False
        End If
    End Sub

    Private Sub optPaginas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPaginas.CheckedChanged
        If optPaginas.Checked = True Then
            txtPaginas.Enabled = True
            txtPaginas.Select()
        End If
    End Sub
End Class
