' Issues an NFC-e for the current sale, checks the authorization response, and prints the receipt,
' with retries when the number is reported as a duplicate or a product NCM is rejected.
' Imprime_NFCe takes the next number from LblNumeroDoc, or a contingency number, and hands
' generation and response polling to Fiscal_NFe. On acceptance it advances the stored next number,
' reads the access key and protocol back from the XML, renders a QR code image, and prints through
' one of three layouts. The remaining handlers reprint an existing PDF by number, open the
' customer form, and filter keystrokes in the product grid's editing TextBox.
Imports System.IO
Imports ZenteVio.NFe_VeltaTia

Partial Public Class f_VendasPI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the response is 100 or 204; every other response, including none at
    ''' all, returns False after saving copies of the sent and returned XML under "erros". Control
    ''' jumps back to l_NFCe_Loop for duplicate-number retries and NCM retries, so every step from
    ''' the number lookup onward can run several times. varImprimirContigencia is ByRef and is set
    ''' to False on the give-up paths.
    ''' </summary>
    Public Function Imprime_NFCe(Optional ByVal varNumeroContigencia As String = "",
                             Optional ByRef varImprimirContigencia As Boolean = True) As Boolean

        Dim varNewNFe As String
        Dim varInfo As String
        Dim varRetorno As String

        varSEFAZ_TipoDoc = "NFCe"

        ' The pickup receipt prints before any fiscal work, so it still comes out if authorization
        ' later fails.
        If Config_VeltaTia("VendaImprimeCompRetirada", "0", False, False, "*", "") = "1" Then Imprime_Doc_N_Fiscal_CompRetirada()

        Dim varLoop As Integer = 0
        Dim varNCMsERROS As String = ""

        LblSituacaoNF.Text = "00" '00=normal ; 01=NF complementar ; 02=NF de Ajuste

        Dim varSEFAZ_204 As Boolean = False

l_NFCe_Loop:
        '-------------------------------------------------------------------------------------
        'Numero Proximo NFCe
        '------------------------------
        varNewNFe = LblNumeroDoc.Text

        ' A contingency number replaces the number from LblNumeroDoc, and a non-numeric one aborts
        ' before any XML is generated.
        If varNumeroContigencia <> "" Then
            varNewNFe = varNumeroContigencia
            If IsNumeric(varNewNFe) = False Then
                MsgBox("Erro na numeração da contigência.", MsgBoxStyle.Critical, "Aviso")
                Return False
            End If
        End If

        LblProximaNFCe.Text = varNewNFe

        LblStatus.Text = "Gerando XML da NFC-e..."
        Application.DoEvents()

        ' In offline mode no XML is generated, but the response check below still runs with a
        ' one-unit wait.
        If chkOffLine.Checked = False Then
            Fiscal_NFe.Limpa_Migrate(True, True)
            Fiscal_NFe.Gera_NFCe4_XML(varNewNFe, lblcNF.Text)
        End If

        If varCheckOut = True Then
            Fiscal_NFe.ECF_Abre_Gaveta()
        End If

        ' For example, number "000124" with series "1" gives "NFCe-000124-1.xml".
        Dim varNome_XML_NFe As String = "NFCe-" + varNewNFe + "-" + varGSerieNFCe + ".xml"
        Dim varPath_NFCe_XML As String = varNome_XML_NFe
        Dim varNSRetorno As String
        Dim varTimeMax As Integer
        Dim varPathXMLRetorno As String

        '============================================================
        'Verificar retorno
        varTimeMax = 30 'Reduzir o tempo conforme for coloca em produção
        ' The wait is 30 by default, 4 without internet, and 1 when the offline box is checked;
        ' the later assignment wins.
        If varInternetOn = False Then varTimeMax = 4
        If chkOffLine.Checked Then varTimeMax = 1
        If Fiscal_NFe.Verifica_Retorno(varNewNFe, varTimeMax, varPath_NFCe_XML, "venda3",
                            varRetorno, varPathXMLRetorno, False, varInfo, "") = False Then
            If varInfo = "" Then
                LblStatus.Text = "** Sem retorno, verificar conector / internet..."
                varInfo = "** Sem comunicação"
                varSEFAZ_Retorno = "NT"
                TempoMilisec(1000, True)
            End If
        End If

        If varRetorno <> "" Then varSEFAZ_Retorno = varRetorno

        ' Both 100 and 204 count as accepted and go on to printing; anything else, including an
        ' empty response, ends in this failure block.
        If varRetorno <> "100" And varRetorno <> "204" Then
            LblSituacaoNF.Text = ("") '00=normal ; 01=NF complementar ; 02=NF de Ajuste
            If varInfo <> "" Then varSEFAZ_Mensagem = varInfo

            'Mensagem erros
            Dim varMostraErro As Boolean = False
            If varRetorno = "204" Or varRetorno = "539" Then
                varSEFAZ_204 = True
                ' The next-number key is the store code, with "." and the series appended only
                ' when the series is above 1; the success path uses the same key. For example,
                ' number 124 stores 125, which Format shows as "000125".
                If varGSerieNFCe * 1 > 1 Then
                    LblNumeroDoc.Text = Format(Config_VeltaTia("NFCe-ProximoNumero", CDbl(varNewNFe) * 1 + 1, False, True, varVG_Empresa.CodigoLoja + "." + varGSerieNFCe, "") * 1, "000000")
                Else
                    LblNumeroDoc.Text = Format(Config_VeltaTia("NFCe-ProximoNumero", CDbl(varNewNFe) * 1 + 1, False, True, varVG_Empresa.CodigoLoja, "") * 1, "000000")
                End If
                LogNFeTXT("NFC-e duplicidade-" & varRetorno, LblNumeroDoc.Text, "0")
                NumeroNFCe()
                Grava_NumeroDuplicidade()
                ' varLoop allows five retries with a new number, counting 1 to 5. The sixth
                ' duplicate response stops the loop, turns off contingency printing, and shows the
                ' message.
                If varLoop < 5 Then
                    varLoop += 1
                    LblStatus.Text = "Duplicidade no cupom fiscal : " & varNewNFe & ", tentativa : " & varLoop
                    TempoMilisec(1500, True)
                    GoTo l_NFCe_Loop
                Else
                    varImprimirContigencia = False
                    varMostraErro = True
                    MsgBox("Retorno 204 - Duplicidade no processamento do cupom fiscal.", MsgBoxStyle.Information, "Aviso")
                End If
            End If

            varMostraErro = Fiscal_NFe.Mensagem_Retorno(varRetorno, varImprimirContigencia)

            If varRetorno = "778" Then
                varImprimirContigencia = False
                varMostraErro = True
                LblStatus.Text = "Retorno 778 - Problemas com NCM de produto ... "
                TempoMilisec(1500, True)
                Dim varLinha As String = varInfo
                ' The row number is read from the text after "[". For example, if "[" is at
                ' position 10, Mid starts at 17, and the rest with "]" removed, say "3", selects
                ' grdProd row index 2. Non-numeric text there makes CDbl throw.
                If InStr(varLinha, "[", CompareMethod.Binary) <> 0 Then
                    varLinha = Mid(varLinha, InStr(varLinha, "[", CompareMethod.Binary) + 7, 100)
                    varLinha = varLinha.Replace("]", "")
                    Dim varNCM_Erro As String = grdProd.Rows(CDbl(varLinha) * 1 - 1).Cells("NCM").Value & " - " &
                                          Format(Date.Now, "dd/MM/yyyy hh:mm:ss") & " " &
                                          grdProd.Rows(CDbl(varLinha) * 1 - 1).Cells("CodigoProduto").Value & " - " &
                                          grdProd.Rows(CDbl(varLinha) * 1 - 1).Cells("Descricao").Value
                    ' Only a 10-character formatted NCM, such as the "0000.00.00" shape, is
                    ' flagged in produtos_ncm. Backslashes and quotes are escaped before they go
                    ' into the SQL text.
                    If grdProd.Rows(CDbl(varLinha) * 1 - 1).Cells("NCM").FormattedValue.ToString.Length = "10" Then
                        Comando_SQL("update produtos_ncm set descricao = '**com erro**' where codigo = '" +
                                    grdProd.Rows(CDbl(varLinha) * 1 - 1).Cells("NCM").FormattedValue.ToString.Replace("\", "\\").Replace("'", "''") + "'", False)
                        varNCM_Erro = varNCM_Erro + " - ***com erro"
                    End If
                    ' The rejected row's NCM is overwritten with a fixed code before the XML is
                    ' rebuilt.
                    grdProd.Rows(CDbl(varLinha) * 1 - 1).Cells("NCM").Value = "0805.10.00"
                    ' varNCMsERROS holds row numbers as "|n|" entries, so each row triggers only
                    ' one log entry and one resend. A second 778 on the same row falls through to
                    ' the failure return.
                    If InStr(varNCMsERROS, "|" + varLinha + "|", CompareMethod.Binary) = 0 Then
                        varNCMsERROS = varNCMsERROS + "|" + varLinha + "|"
                        Try
                            GravaLogTXT("Erro-NCMs.TXT", varNCM_Erro)
                        Catch ex As Exception
                        End Try
                        Fiscal_NFe.Limpa_Migrate(True, False)
                        GoTo l_NFCe_Loop
                    End If
                End If
            End If

            ' The status shows the code and then the message for a few seconds; it is skipped when
            ' Mensagem_Retorno reports that it already showed the error.
            If varMostraErro = False And varRetorno <> "" Then
                LblStatus.Text = "** Erro : Ret-" + varRetorno
                TempoMilisec(1000, True)
                LblStatus.Text = "** Erro : " + varInfo
                TempoMilisec(1500, True)
            End If
            Fiscal_NFe.Guarda_Copia_XML(Date.Now, "erros", "C:\PNXML\NFCe.xml", "O-NFCe-" + varNewNFe + ".xml", "")
            Fiscal_NFe.Guarda_Copia_XML(Date.Now, "erros", varPathXMLRetorno, "R-NFCe-" + varNewNFe + ".xml", "")
            LblStatus.Text = ""
            Return False

        End If

        varSEFAZ_Situacao = "00"

        ' After a success, the stored next number moves past the accepted one.
        If varGSerieNFCe * 1 > 1 Then
            LblNumeroDoc.Text = Format(Config_VeltaTia("NFCe-ProximoNumero", CDbl(varNewNFe) * 1 + 1, False, True, varVG_Empresa.CodigoLoja + "." + varGSerieNFCe, "") * 1, "000000")
        Else
            LblNumeroDoc.Text = Format(Config_VeltaTia("NFCe-ProximoNumero", CDbl(varNewNFe) * 1 + 1, False, True, varVG_Empresa.CodigoLoja, "") * 1, "000000")
        End If

        '----------------------------------------------------------------------------------------------------------------
        'Imprimir XML
        '----------------------------------------------------------------------------------------------------------------
        LblStatus.Text = "impressão xml ... v1"
        Application.DoEvents()

        ' Impressora is fixed to "PN" here, so printing reads the XML from varVGPastaMigrate's
        ' Arquivos\XML folder, not the bare file name.
        Dim Impressora As String = "PN"

        If Impressora = "PN" Then
            varPath_NFCe_XML = varVGPastaMigrate + "Arquivos\XML\" + varNome_XML_NFe
        End If

        ' Fills the authorization date, the access key in varNSRetorno, and the protocol number
        ' from the authorized XML. The key also goes into lblChave and the QR code.
        Fiscal_NFe.XML_DadosNF(varPath_NFCe_XML, varSEFAZ_DataAutorizacao, varNewNFe, "", varNSRetorno, "", "", "", "", "", "", "", varSEFAZ_NProtocolo)

        lblChave.Text = "NFCe-" + varNSRetorno

        '------------------------------------------------------------------------------------------------
        'QRCode
        Dim varQRCode_URL As String
        ' The QR query carries only the digits of the access key plus fixed version and
        ' environment values.
        varQRCode_URL = "https://www.sefaz.rs.gov.br/NFCE/NFCE-COM.aspx?&chNFe=" & Somente_Numero(varNSRetorno) &
                        "&nVersao=100&tpAmb=2"
        Dim varQRCode As New MessagingToolkit.QRCode.Codec.QRCodeEncoder
        Dim varQRCodeIMG As System.Drawing.Bitmap = varQRCode.Encode(varQRCode_URL)
        ' The image is saved under a fixed file name, so each sale replaces the previous one.
        varQRCodeIMG.Save(Path_Local(App_Path() + "\Relatorios\Fiscal\NFCe-QRCode.bmp"))

        '------------------------------------------------------------------
        LblStatus.Text = "impressão xml ... v2"
        Application.DoEvents()

        Dim varNumeroVias As Integer = Config_VeltaTia("NFCe-NumeroVias", "1", False, False, "*", "")
        ' A payment row described "a Prazo" switches to the credit copy count. The first match
        ' ends the search.
        For I As Integer = 0 To f_Pagamentos.grdPgtos.Rows.Count - 1 Step 1
            If f_Pagamentos.grdPgtos.Rows(I).Cells("Descricao").FormattedValue.ToString = "a Prazo" Then
                varNumeroVias = Config_VeltaTia("NFCe-NumeroViasPrazo", "1", False, False, "*", "")
                Exit For
            End If
        Next

        Dim varImprimir As Boolean = True
        ' A contingency print asks for confirmation; answering No still returns True, because
        ' authorization already succeeded.
        If varNumeroContigencia <> "" Then
            Dim varPerg As MsgBoxResult = MsgBox("Deseja imprimir o cupom fiscal ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmação de Impressão")
            If varPerg = MsgBoxResult.No Then varImprimir = False
        End If

        If varImprimir = True Then
            ' Layout priority: PDF-NFCe.html template, then NFCe.html, then the PDF built by
            ' NFe_VeltaTia.
            If IO.File.Exists(Path_Local(App_Path() + "\Relatorios\Fiscal\PDF-NFCe.html")) Then
                ' Only this layout prints varNumeroVias copies, with a two-second pause before
                ' each copy after the first. The other two branches print once.
                For I = 1 To varNumeroVias Step 1
                    If I > 1 Then
                        LblStatus.Text = "Imprimindo via : " & I & "..."
                        TempoMilisec(2000, True)
                    End If
                    Fiscal_NFe.Imprime_NFCe_PDF(True)
                Next
                ' Failing to archive the PDF copy is ignored, so it never turns a printed sale
                ' into a failure.
                Try
                    Fiscal_NFe.Guarda_Copia_XML(Now, "NFCe", App_Path() + "\Relatorios\Fiscal\PDF-NFCe.PDF", "NFCe-" & varNewNFe & "-" + varGSerieNFCe + ".PDF", "")
                Catch ex As Exception
                End Try
            ElseIf IO.File.Exists(Path_Local(App_Path() + "\Relatorios\Fiscal\NFCe.html")) Then
                LblStatus.Text = "gerando impressão html..."
                TempoMilisec(100, True)
                ' The HTML is built from the authorized XML first, then printed by
                ' Imprime_NFCe_HtmlWkObject.
                Fiscal_NFe.Imprime_NFCe_HTML(varPath_NFCe_XML, False)
                LblStatus.Text = "imprimindo html..."
                TempoMilisec(100, True)
                Imprime_NFCe_HtmlWkObject()
            Else
                ' Builds the PDF straight from the XML through NFe_VeltaTia, using customer
                ' details taken from the form's fields.
                Dim vNFE As New NFe_VeltaTia

                vNFE.Conector.Path_DocumentoXML = varPath_NFCe_XML
                vNFE.LeiaXML("")
                vNFE.MargemEsquerda = Config_VeltaTia("NFCe-MargemEsquerda", "0", True, False, "*", "")
                '--------------------------------------
                'logo marca
                Dim varLayoutCabecalho As TipoCabechalhoNFCe
                If IO.File.Exists(Path_Local(App_Path() + "\Relatorios\imagens\Rel-NFCe.jpg")) = True Then
                    vNFE.PathLogoCliente = App_Path() + "\Relatorios\imagens\Rel-NFCe.jpg"
                    varLayoutCabecalho = NFe_VeltaTia.TipoCabechalhoNFCe.LogoEsquerdo
                End If
                ' The centered logo is checked second, so it wins when both images exist. With
                ' neither image, varLayoutCabecalho keeps the enum's default value.
                If IO.File.Exists(Path_Local(App_Path() + "\Relatorios\imagens\Rel-NFCeC.jpg")) = True Then
                    vNFE.PathLogoCliente = App_Path() + "\Relatorios\imagens\Rel-NFCeC.jpg"
                    varLayoutCabecalho = NFe_VeltaTia.TipoCabechalhoNFCe.LogoCenter
                End If

                '--------------------------------------

                vNFE.NFeConfig.NFCe_ClienteTelefone = varTelefoneCliente

                vNFE.NFeDestinatario._Codigo = txtCliente.Text
                vNFE.NFeDestinatario.CPF = txtCPF.Text
                vNFE.NFeDestinatario.Nome = lblCliente.Text
                vNFE.NFeDestinatario.Logradouro = lblEndereco.Text
                vNFE.NFeDestinatario.Bairro = lblBairro.Text
                vNFE.NFeDestinatario.Municipio = lblMunicipio.Text

                vNFE.GeraNFCePDF(varLayoutCabecalho, False)

                PDF_Print2(vNFE.Conector.Path_DocumentoPDF, "")
                Try
                    Fiscal_NFe.Guarda_Copia_XML(Now, "NFCe", vNFE.Conector.Path_DocumentoPDF, "NFCe-" & varNewNFe & "-" + varGSerieNFCe + ".PDF", "")
                Catch ex As Exception
                End Try
            End If
        End If

        LblStatus.Text = ""
        Return True

    End Function

    ''' <summary>
    ''' Searches the PDF folder for a file named with the company CNPJ digits, then "000", then the
    ''' number. For example, "000123" gives the pattern "&lt;CNPJ digits&gt;000000123*.pdf". It
    ''' prints the first file returned and returns True, or returns False when none matches.
    ''' </summary>
    Private Function Re_ImprimeNFe(ByVal varProximoNFe) As Boolean

        Re_ImprimeNFe = False

        Dim varNome As String = Somente_Numero(varVG_Empresa.CNPJ) & "000" & varProximoNFe

        Dim varDir As DirectoryInfo
l_ImprimePDF01:
        varDir = New DirectoryInfo(Path_Local(varVGPastaMigrate & "Arquivos\PDF\"))
        Dim varFiles() As IO.FileInfo = varDir.GetFiles(varNome + "*.pdf")

        ' When no file matches, the jump skips printing, so the function keeps the False set at
        ' its start.
        If varFiles.Count > 0 Then
            varNome = varFiles(0).FullName
        Else
            GoTo l_ImprimePDF03
        End If
        PDF_Print(varNome)
        Re_ImprimeNFe = True
l_ImprimePDF03:

        Return Re_ImprimeNFe


    End Function

    ''' <summary>
    ''' Opens the customer registration form's default instance and gives it focus, without waiting
    ''' for it to close.
    ''' </summary>
    Private Sub cmdClientesAdd_Click(sender As Object, e As EventArgs) Handles cmdClientesAdd.Click

        f_Clientes_Cad.Show()
        f_Clientes_Cad.Select()

    End Sub

    ''' <summary>
    ''' The grid reuses one editing TextBox across cells, so each handler is removed before it is
    ''' added; otherwise handlers would pile up and run several times per key. Every editable column
    ''' is assumed to use a TextBox editor, since CType throws on any other control.
    ''' </summary>
    Private Sub grdProd_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles grdProd.EditingControlShowing
        Dim varColuna As Integer = grdProd.CurrentCell.ColumnIndex
        Dim varNomeColuna As String = grdProd.Columns.Item(varColuna).Name
        If varNomeColuna = "Quantidade" Or
            varNomeColuna = "ValorUnitario" Or
            varNomeColuna = "Desconto" Then
            Dim tb As TextBox = CType(e.Control, TextBox)
            RemoveHandler tb.KeyPress, AddressOf txtEdit_Keypress
            AddHandler tb.KeyPress, AddressOf txtEdit_Keypress
        Else
            ' Leaving a numeric column strips the numeric filter, so text columns accept any key.
            Dim tb As TextBox = CType(e.Control, TextBox)
            RemoveHandler tb.KeyPress, AddressOf txtEdit_Keypress
        End If

        If varNomeColuna = "CodigoProduto" Or
           varNomeColuna = "CodBarras" Then
            Dim tb As TextBox = CType(e.Control, TextBox)
            RemoveHandler tb.KeyPress, AddressOf txtEventosKey_Keypress
            AddHandler tb.KeyPress, AddressOf txtEventosKey_Keypress
            RemoveHandler tb.KeyDown, AddressOf grdProd_KeyDown
            AddHandler tb.KeyDown, AddressOf grdProd_KeyDown
        End If

    End Sub

    ''' <summary>
    ''' Lets through digits, backspace (code 8), "." and ",". A typed "." becomes ",", so "1.5" is
    ''' entered as "1,5".
    ''' </summary>
    Private Sub txtEdit_Keypress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If IsNumeric(e.KeyChar.ToString) = True Or AscW(e.KeyChar) = 8 Or e.KeyChar = "." Or e.KeyChar = "," Then
            If e.KeyChar = "." Then e.KeyChar = ","
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' "*" works as a quantity multiplier. Typing "3*" puts 3 in the current row's Quantidade,
    ''' clears CodBarras and the editor, and swallows the "*". Text before "*" that is not numeric
    ''' gives quantity 1. sender.text is late-bound, so the sender must expose a text property.
    ''' </summary>
    Private Sub txtEventosKey_Keypress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar.ToString = "*" Then
            Dim varMult As String = sender.text
            If IsNumeric(varMult) = False Then varMult = "1"
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varMult
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = ""
            sender.text = ""
            e.Handled = True
        End If
    End Sub

End Class
