' Shows an HTML report from a file in two browser controls and prints it, either as one file or
' one page file at a time. Activated loads the first page into webPrint and WebKitBrowser1. The
' vsPagina scroll bar switches the page being viewed. Imprimir prints through webPrint, or through
' WebKitBrowser1 over a page range when lblWkit reads "Wkit". varArquivo, varPaginado and the page
' count in LblPaginas are read on activation, so they are expected to be set before the form is
' shown.
Imports System.IO

Public Class f_Relatorio
    ''' <summary>
    ''' Stays True until the first activation, so the report is loaded once rather than on every
    ''' focus change.
    ''' </summary>
    Dim varShow As Boolean = True
    ''' <summary>
    ''' Path of the report. In paged mode it is the base name from which each page file name is
    ''' built.
    ''' </summary>
    Public varArquivo As String
    Public varPaginado As Boolean = True


    Private Sub f_Relatorio_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' After the first pass, activation reloads only when the form width is not 1350.
        If varShow Or (Me.Width <> 1350) Then
            Dim varArquivoLocal As String
            FuncoesForm.Efect_Form(Me, "OpacyON", "C") : varShow = False

            varArquivoLocal = varArquivo
            If varPaginado = True Then
                ' Paged reports are stored one file per page: "C:\rel\vendas.htm" becomes
                ' "C:\rel\vendas-P001.htm". Only the dot before the extension gets the suffix.
                varArquivoLocal = ArquivoPagina(varArquivo, "001")

                LblPagina.Text = "01"
                ' LblPaginas must already hold a numeric page count, because its text is converted
                ' implicitly to the scroll bar's Maximum.
                vsPagina.Maximum = LblPaginas.Text
                If LblPagina.Text = "0" Then LblPagina.Text = "1"
                If LblPaginas.Text = "0" Then LblPaginas.Text = "1"
            End If

            ' webPrint gets a plain file URI. WebKitBrowser1 gets forward slashes with spaces
            ' encoded as %20. txtURL keeps that same URL so picNada can load it again.
            webPrint.Url = New Uri("file://" & varArquivoLocal)
            WebKitBrowser1.Navigate("file:///" & varArquivoLocal.Replace("\", "/").Replace(" ", "%20"))
            txtURL.Text = "file:///" & varArquivoLocal.Replace("\", "/").Replace(" ", "%20")


        End If
    End Sub
    Private Sub f_Relatorio_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        FuncoesForm.Skin_Form(Me, 10)
    End Sub


    Private Sub barTitulo_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles barTitulo.MouseMove
        ' Static locals keep the grab point between events. While no button is down they track the
        ' cursor. While dragging, the form moves by the cursor's offset from that point: grabbed
        ' at X=100 and moved to X=110 shifts Left by 10.
        Static varMouseX As Single
        Static varMouseY As Single
        If e.Button = MouseButtons.None Then
            varMouseX = e.X
            varMouseY = e.Y
        Else
            Me.Left = Me.Left + (e.X - varMouseX)
            Me.Top = Me.Top + (e.Y - varMouseY)
        End If
    End Sub
    Private Sub cmdSair_Click(sender As Object, e As System.EventArgs) Handles cmdSair.Click
        FuncoesForm.Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdImprimir_Click(sender As Object, e As System.EventArgs) Handles cmdImprimir.Click
        Imprimir()
    End Sub
    ' Devolve False quando a impressão não pôde ser feita (sem impressora), para quem chama parar ali.
    Function Imprimir() As Boolean
        Dim varArquivoLocal As String
        varArquivoLocal = varArquivo
        ' lblWkit selects the print engine: "Wkit" uses WebKitBrowser1, and any other text uses
        ' webPrint.
        If lblWkit.Text <> "Wkit" Then


            RegistryIE(False)

            webPrint.Navigate("file:///" & varArquivoLocal.Replace("\", "/").Replace(" ", "%20"))
            ' Navigate returns before the page has loaded, so the TempoMilisec calls separate
            ' loading from printing.
            TempoMilisec(2000, True)
            ' Sem impressora (ou sem o motor do navegador, como no Mono) o trabalho para aqui, com o aviso.
            Try
                webPrint.Print()
            Catch ex As Exception
                MsgBox("Não foi possível imprimir : " & ex.Message, MsgBoxStyle.Information, "Aviso")
                Return False
            End Try

            TempoMilisec(2000, True)

        Else
            Dim varLeitura As String
            lblTempoPaginas.Text = "0"


            ' The file is read with the system default encoding. If it carries a numeric
            ' "#tempoentrepaginas" value, that value becomes the extra delay used between pages.
            ' Otherwise the delay stays 0.
            varLeitura = File.ReadAllText(varArquivoLocal, System.Text.Encoding.Default)
            If IsNumeric(HTML_GetValue(varLeitura, "#tempoentrepaginas")) Then lblTempoPaginas.Text = HTML_GetValue(varLeitura, "#tempoentrepaginas")


            WebKitBrowser1.PageSettings.Margins.Top = lblMTop.Text
            WebKitBrowser1.PageSettings.Margins.Left = lblMLeft.Text
            WebKitBrowser1.PageSettings.Margins.Right = lblMRight.Text
            WebKitBrowser1.PageSettings.Margins.Bottom = lblMBottom.Text


            ' With the default range and zero pages, the loop below runs from 0 to -1 and does
            ' nothing, so only this single print happens.
            If LblPaginas.Text * 1 = 0 Then
                '' Impressão de arquivo sem paginação
                WebKitBrowser1.Navigate("file:///" & varArquivoLocal.Replace("\", "/").Replace(" ", "%20"))
                WebKitBrowser1.Refresh()
                TempoMilisec(2000, True)

                WebKitBrowser1.Print()
                TempoMilisec(2000, True)

            End If

            '' Impressão de arquivo PAGINADO
            Dim varPaginaInicio As Integer = 1
            ' The end page defaults to the page count, so "all pages" needs no parsing.
            Dim varPaginaFim As Integer = LblPaginas.Text
            Dim i As Integer

            ' A range such as "a-b" is parsed, the start is clamped to 1..page count and the end
            ' to 0..page count, and an end below the start is raised to it. With 10 pages, "3-99"
            ' gives 3..10 and "5-2" gives 5..5. Text without "-" prints every page.
            If optPaginas.Checked = True Then
                If InStr(txtPaginas.Text, "-") <> 0 Then
                    If IsNumeric(Mid(txtPaginas.Text, 1, InStr(txtPaginas.Text, "-") - 1)) Then
                        varPaginaInicio = Mid(txtPaginas.Text, 1, InStr(txtPaginas.Text, "-") - 1)

                        If varPaginaInicio < 1 Then varPaginaInicio = 1
                        If varPaginaInicio > LblPaginas.Text * 1 Then varPaginaInicio = LblPaginas.Text
                    End If
                    If IsNumeric(Mid(txtPaginas.Text, InStr(txtPaginas.Text, "-") + 1, 999)) Then
                        varPaginaFim = Mid(txtPaginas.Text, InStr(txtPaginas.Text, "-") + 1, 999)

                        If varPaginaFim < 0 Then varPaginaFim = 0
                        If varPaginaFim > LblPaginas.Text * 1 Then varPaginaFim = LblPaginas.Text
                    End If

                    If varPaginaFim < varPaginaInicio Then varPaginaFim = varPaginaInicio
                End If
            End If

            ' i is zero-based, and the page file uses i+1 padded to three digits, so i=6 prints
            ' the "007" page.
            For i = varPaginaInicio - 1 To varPaginaFim - 1
                If varPaginado = True Then
                    varArquivoLocal = ArquivoPagina(varArquivo, Format((i + 1), "000"))
                End If

                WebKitBrowser1.Navigate("file:///" & varArquivoLocal.Replace("\", "/").Replace(" ", "%20"))
                WebKitBrowser1.Refresh()
                TempoMilisec(2000, True)
                WebKitBrowser1.Print()
                TempoMilisec(2000, True)
                ' Extra pause taken from the report's own "#tempoentrepaginas" value, 0 when it is
                ' absent.
                TempoMilisec(lblTempoPaginas.Text, True)
            Next


        End If
        ' True is returned on the WebKit path and after a successful webPrint print. Only a print
        ' exception returns False.
        Return True
    End Function

    Private Sub picNada_Click(sender As Object, e As System.EventArgs) Handles picNada.Click
        ' Loads whatever URL is currently typed in txtURL.
        WebKitBrowser1.Navigate(txtURL.Text)
    End Sub

    Private Sub PN_BotaoFlat1_Click(sender As Object, e As System.EventArgs) Handles PN_BotaoFlat1.Click
        Imprimir()
    End Sub

    Private Sub vsPagina_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles vsPagina.Scroll

    End Sub

    Private Sub vsPagina_ValueChanged(sender As Object, e As System.EventArgs) Handles vsPagina.ValueChanged
        ' No Mono o ajuste de Minimum no InitializeComponent já dispara este evento, antes de haver arquivo.
        If IsNothing(varArquivo) Then Exit Sub
        Dim varArquivoLocal As String
        ' The scroll bar value is the page number being viewed.
        LblPagina.Text = vsPagina.Value

        varArquivoLocal = varArquivo
        varArquivoLocal = ArquivoPagina(varArquivo, Format((LblPagina.Text * 1), "000"))
        ' Prefills the print range from the viewed page to the last one: viewing page 4 of 12
        ' gives "4-12".
        txtPaginas.Text = LblPagina.Text & "-" & LblPaginas.Text

        '' atualizando visualização
        webPrint.Url = New Uri("file://" & varArquivoLocal)
        WebKitBrowser1.Navigate("file:///" & varArquivoLocal.Replace("\", "/").Replace(" ", "%20"))
    End Sub

    Private Sub optTudo_CheckedChanged(sender As Object, e As System.EventArgs) Handles optTudo.CheckedChanged
        If optTudo.Checked Then
            ' The range box is usable only while optPaginas is checked.
            txtPaginas.Enabled = False
        End If
    End Sub

    Private Sub optPaginas_CheckedChanged(sender As Object, e As System.EventArgs) Handles optPaginas.CheckedChanged
        If optPaginas.Checked Then
            txtPaginas.Enabled = True
            ' Focus moves to the range box so the user can type the pages right away.
            txtPaginas.Select()
        End If
    End Sub
End Class
