' Fills an HTML label template with product data from the grid rows and sends it to f_Relatorio
' for printing, one batch of labels at a time. The template is copied to a working file, and
' numbered placeholders are filled for each label position until the column count read from the
' template is reached. The batch is then written out, printed, and the working copy is rebuilt
' from the template before the next batch. A barcode image is saved per position, and any labels
' left over after the grid loop are printed as a final partial batch.
Imports System.IO
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports MessagingToolkit.QRCode

Partial Public Class f_ProdutosInventarios
    Inherits System.Windows.Forms.Form

    Private Sub ImprimeEtiquetaHTML(Optional ByVal varWK As Boolean = False)
        ' The default template and working paths sit under docs\Etiquetas, and "Html - A4"
        ' switches both to the A4 report folder, while barcode images stay under docs\Etiquetas.
        Dim fEtq As String = App_Path() & "\docs\Etiquetas\Modelo.html"
        Dim fEtq2 As String = App_Path() & "\docs\Etiquetas\Modelo2.html"
        If cboEtiqueta.Text = "Html - A4" Then
            fEtq = App_Path() & "\Relatorios\Produtos\Etiquetas\ModeloA4.Html"
            fEtq2 = App_Path() & "\Relatorios\Produtos\Etiquetas\Rel-ModeloA4.Html"
        End If

        Try
            ' The old working file is deleted before copying. An error is only shown and the
            ' routine carries on, so the next line reads whatever working file exists.
            If File.Exists(fEtq2) Then
                Kill(fEtq2)
            End If
            FileCopy(fEtq, fEtq2)
        Catch ex1 As System.Exception
            MsgBox("Erro : " & ex1.Message)
        End Try
        Dim html_Modelo As String = System.IO.File.ReadAllText(fEtq2, System.Text.Encoding.Default)
        ' Both settings default to "0", which means no cash discount and, below, no division of
        ' the installment value.
        Dim VendaDescMaxDin As Double = Config_VeltaTia("VendaDescMaxDin", "0", False, False, "*", "")
        Dim CR_Parcelamento As Integer = Config_VeltaTia("CR-ParcelamentoPadrao", "0", False, False, "*", "")

        Dim qtdeColunas As Integer = 1
        Dim qtdeLinhas As Integer = 100
        ' Values read from the template override the defaults of 1 column and 100 for the pause;
        ' non-numeric values keep the defaults.
        If IsNumeric(Af_html.HTML_GetValue(html_Modelo, "#colunas")) Then qtdeColunas = Af_html.HTML_GetValue(html_Modelo, "#colunas")
        If IsNumeric(Af_html.HTML_GetValue(html_Modelo, "#tempoentrelinhas")) Then qtdeLinhas = Af_html.HTML_GetValue(html_Modelo, "#tempoentrelinhas")

        ' A zero column count would never match contLinha, which starts at 1, so no batch would
        ' print until the end.
        If qtdeColunas = 0 Then qtdeColunas = 1

        Dim contLinha As Integer = 1
        Dim NMostrarAviso As Boolean = False
        For i As Integer = 0 To grdEtiquetas.Rows.Count - 1
            If grdEtiquetas.Rows(i).Cells("EtqDescricao").FormattedValue <> "" Then
                Dim etq_Qde As Long
                ' A quantity that is not numeric becomes 0, so the row produces no labels.
                If IsNumeric(grdEtiquetas.Rows(i).Cells("EtqQuantidade").FormattedValue) Then etq_Qde = grdEtiquetas.Rows(i).Cells("EtqQuantidade").FormattedValue Else etq_Qde = 0
                ' Gondola label types print one label per row, whatever the quantity.
                If InStr(LCase(cboEtiqueta.Text), "gondola") <> 0 Then etq_Qde = 1

                For t As Long = 1 To etq_Qde
                    NMostrarAviso = True

                    Dim etq_CodigoProduto As String = grdEtiquetas.Rows(i).Cells("EtqCodigoProduto").FormattedValue
                    ' A barcode is generated from the digits of the product code in four formats,
                    ' named by the position within the batch. If the code fails this test, no
                    ' image is written and files from earlier labels stay in place.
                    If IsNumeric(Somente_Numero(etq_CodigoProduto)) Then
                        Dim cod As BarcodeLib.Barcode = New BarcodeLib.Barcode
                        cod.Encode(BarcodeLib.TYPE.Interleaved2of5, Somente_Numero(etq_CodigoProduto), 400, 50)
                        cod.SaveImage(App_Path() & "\docs\Etiquetas\CBarras" & contLinha & ".jpg", BarcodeLib.SaveTypes.JPG)
                        cod.SaveImage(App_Path() & "\docs\Etiquetas\CBarras" & contLinha & ".bmp", BarcodeLib.SaveTypes.BMP)
                        cod.SaveImage(App_Path() & "\docs\Etiquetas\CBarras" & contLinha & ".gif", BarcodeLib.SaveTypes.GIF)
                        cod.SaveImage(App_Path() & "\docs\Etiquetas\CBarras" & contLinha & ".png", BarcodeLib.SaveTypes.PNG)
                        TempoMilisec(100, True)
                        Application.DoEvents()
                    End If

                    Dim etq_Descricao As String = grdEtiquetas.Rows(i).Cells("EtqDescricao").FormattedValue
                    Dim etq_Referencia As String = LeftPN(grdEtiquetas.Rows(i).Cells("Referencia").FormattedValue, 25)
                    ' The value read from Referencia is replaced by the barcode cell without its
                    ' first character, cut before any "|". For example, "X789123|A" becomes
                    ' "789123" before LeftPN limits it to 13.
                    etq_Referencia = Mid(grdEtiquetas.Rows(i).Cells("EtqCodigoBarras").FormattedValue, 2, 100)
                    If InStr(etq_Referencia, "|") <> 0 Then etq_Referencia = Mid(etq_Referencia, 1, InStr(etq_Referencia, "|") - 1)
                    etq_Referencia = LeftPN(etq_Referencia, 13)

                    ' The price text is used in arithmetic through implicit conversion, so a
                    ' non-numeric price raises an error here.
                    Dim etq_ValorVista As String = " " & grdEtiquetas.Rows(i).Cells("EtqPrecoVenda").FormattedValue
                    Dim etq_ValorVista_D As String = etq_ValorVista.Replace("R$ ", "")
                    ' The cash price is reduced by VendaDescMaxDin percent. For example, 100.00
                    ' with 10 gives 90.00.
                    etq_ValorVista_D = Format((etq_ValorVista_D - ((etq_ValorVista_D * VendaDescMaxDin) / 100) * 1), "#,##0.00")
                    Dim etq_ValorPrazo_D As String = etq_ValorVista.Replace("R$ ", "")
                    ' Price divided by CR_Parcelamento, taken as 1 when it is 0. For example,
                    ' 100.00 / 4 gives 25.00.
                    etq_ValorPrazo_D = Format((etq_ValorPrazo_D / If(CR_Parcelamento = 0, 1, CR_Parcelamento)) * 1, "#,##0.00")

                    ' The term price is the undiscounted price, reformatted.
                    Dim etq_ValorPrazo As String = Format((Trim(etq_ValorVista.Replace("R$", ""))) * 1, "#,##0.00")
                    Dim etq_ValorPromo As String = grdEtiquetas.Rows(i).Cells("EtqPromocao").FormattedValue.Replace("R$", "")

                    html_Modelo = HTMLSetValue(html_Modelo, "CodigoInterno-" & contLinha, etq_CodigoProduto)
                    html_Modelo = HTMLSetValue(html_Modelo, "Descricao-" & contLinha, etq_Descricao)
                    html_Modelo = HTMLSetValue(html_Modelo, "Referencia-" & contLinha, etq_Referencia)
                    html_Modelo = HTMLSetValue(html_Modelo, "PrecoVista-" & contLinha, etq_ValorVista_D)
                    html_Modelo = HTMLSetValue(html_Modelo, "PrecoPrazo-" & contLinha, etq_ValorPrazo)
                    html_Modelo = HTMLSetValue(html_Modelo, "Promocao-" & contLinha, etq_ValorPromo)
                    html_Modelo = HTMLSetValue(html_Modelo, "ValorParcela-" & contLinha, etq_ValorPrazo_D)
                    ' The title shows the raw setting, so it reads "0 x" when no installment count
                    ' is configured.
                    html_Modelo = HTMLSetValue(html_Modelo, "TituloParcela-" & contLinha, CR_Parcelamento & " x")

                    ' With 3 columns, contLinha runs 1, 2, 3. At 3 it prints, is set to 0, and the
                    ' increment below brings it back to 1.
                    If contLinha = qtdeColunas Then
                        contLinha = 0
                        Try
                            If File.Exists(fEtq2) Then
                                Kill(fEtq2)
                            End If
                            File.WriteAllText(fEtq2, html_Modelo)
                        Catch ex1 As System.Exception
                            MsgBox("Erro : " & ex1.Message)
                        End Try

                        f_Relatorio.lblWkit.Text = If(varWK, "Wkit", "0")
                        f_Relatorio.varPaginado = False
                        f_Relatorio.varArquivo = fEtq2
                        f_Relatorio.Show()
                        f_Relatorio.Select()
                        ' A failed print ends the routine, skipping remaining rows and leaving the
                        ' working file.
                        If Not f_Relatorio.Imprimir() Then Exit Sub

                        ' Waits the template's pause value before closing the report.
                        TempoMilisec(qtdeLinhas, True)

                        Try
                            f_Relatorio.Close()
                            If File.Exists(fEtq2) Then Kill(fEtq2)
                            ' Positions 1 to 3 of the bitmap barcodes are overwritten with
                            ' picNada's image before the next batch.
                            picNada.Image.Save(Path_Local(App_Path() & "\docs\Etiquetas\CBarras1.bmp"))
                            picNada.Image.Save(Path_Local(App_Path() & "\docs\Etiquetas\CBarras2.bmp"))
                            picNada.Image.Save(Path_Local(App_Path() & "\docs\Etiquetas\CBarras3.bmp"))

                            ' A fresh copy restores unfilled placeholders so the next batch does
                            ' not reuse this one's values.
                            FileCopy(fEtq, fEtq2)
                            html_Modelo = System.IO.File.ReadAllText(fEtq2, System.Text.Encoding.Default)
                            html_Modelo = html_Modelo.Replace("#Titulo#", "Etq-" & Randomize(1, 9999))
                        Catch ex1 As System.Exception
                            MsgBox("Erro : " & ex1.Message)
                        End Try

                        ' The flag is cleared after a full batch and set again by any later label.
                        NMostrarAviso = False
                    End If
                    contLinha += 1

                Next
            End If
        Next

        ' Prints the leftover labels. When the label count is an exact multiple of the columns,
        ' nothing is left and this is skipped.
        If NMostrarAviso Then
            Try
                If File.Exists(fEtq2) Then
                    Kill(fEtq2)
                End If
                File.WriteAllText(fEtq2, html_Modelo)
            Catch ex1 As System.Exception
                MsgBox("Erro : " & ex1.Message)
            End Try

            f_Relatorio.lblWkit.Text = If(varWK, "Wkit", "0")
            f_Relatorio.varPaginado = False
            f_Relatorio.varArquivo = fEtq2
            f_Relatorio.Show()
            f_Relatorio.Select()
            If Not f_Relatorio.Imprimir() Then Exit Sub
        End If

    End Sub

End Class
