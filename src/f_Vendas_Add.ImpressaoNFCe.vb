' Issues and prints the NFC-e for the sale open in this form, and handles a few grid-editing and
' window events. Imprime_NFCe saves the sale, generates the XML, waits for the fiscal return
' through Fiscal_NFe, and then either leaves through a contingency path or advances the stored
' document counter and prints the DANFE. The print route depends on which template files exist
' under Relatorios\Fiscal. A 778 return rewrites the rejected item's NCM and jumps back to
' regenerate, once per item. Re_ImprimeNFe reprints a stored PDF found by its name prefix, and the
' grid handlers attach key filters column by column.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.IO

Partial Public Class f_Vendas_Add
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the return is 100 or 204 and the print stage has run. It returns
    ''' False when saving fails, when the contingency number is not numeric, or on 539; Exit
    ''' Function in the contingency branch also gives the default False. varImprimirContigencia is
    ''' ByRef: it is passed to Mensagem_Retorno and set to False on a 778 return.
    ''' </summary>
    Public Function Imprime_NFCe(Optional varNumeroContigencia As String = "", Optional ByRef varImprimirContigencia As Boolean = True) As Boolean
        Dim varRetorno As String, varMensagem As String, varXMLSaida_PDFNomeCompleto As String, varchaveID As String

        varSEFAZ_TipoDoc = "NFCe"
        ' A troca (f_Troca) chama a emissão sem gravar: a venda é gravada antes, como cmdImprimir faz.
        If Grava_Registro("") = False Then Return False

        ' This non-fiscal receipt is printed before any fiscal work, so it comes out even when the
        ' emission is later rejected.
        If BancoDados.Config_VeltaTia("VendaImprimeCompRetirada", "0", False, False, "*", "") = "1" Then Imprime_Doc_N_Fiscal_CompRetirada()

        ' An index of -1 means nothing is selected, so the first entry is forced for payment and
        ' freight before the XML is built.
        If cboPagamento.SelectedIndex = -1 Then cboPagamento.SelectedIndex = 0
        If cboFrete.SelectedIndex = -1 Then cboFrete.SelectedIndex = 0

        'prepara documento
        Dim varErroContador As Integer = 0, varNCMsError As String = ""

        ' The consumer-copy titles are set on every call; the contingency branch overwrites them.
        lblTituloNFCe.Text = "DANFE NFC-e Documento Auxiliar da Nota Fiscal"
        lblTituloNFCe2.Text = "de Consumidor Eletrônica - Via Consumidor"
        LblSituacaoNF.Text = "00"

        Dim varAutorizado As Boolean = False
        Dim varNumeroNFCe As String, varNrDoc As String, varXMLNomeArquivoFiscal As String

' Target of the 778 retry. Each pass re-reads the number and regenerates the XML, while
' varNCMsError keeps the items already corrected across passes.
LoopNFCe:

        varNumeroNFCe = LblNumeroDoc.Text
        ' A contingency number replaces the form's number and must be numeric: "000123" continues,
        ' while "12A" aborts before any XML is generated.
        If varNumeroContigencia <> "" Then
            varNumeroNFCe = varNumeroContigencia
            If Not IsNumeric(varNumeroNFCe) Then
                MsgBox("Erro na numeração da contigência.", MsgBoxStyle.Critical, "Aviso")
                Return False
            End If
        End If

        LblProximaNFCe.Text = varNumeroNFCe
        LblStatus.Text = "Gerando XML da NFC-e..."
        Application.DoEvents()

        ' With the offline box checked no XML is generated, but Verifica_Retorno still runs with a
        ' one-second wait.
        If chkOffLine.Checked = False Then
            Fiscal_NFe.Limpa_Migrate(True, True)
            Fiscal_NFe.Gera_NFCe4_XML(varNumeroNFCe, lblcNF.Text)
        End If

        ' In checkout mode the drawer opens before the return is known, so it opens even for a
        ' rejected document.
        If varCheckOut Then Fiscal_NFe.ECF_Abre_Gaveta()

        ' For number "000045" and series "1" this gives "NFCe-000045-1.xml". The same name is
        ' reused for the PN folder path and for the stored copies.
        varNrDoc = "NFCe-" & varNumeroNFCe & "-" & BancoDados.varGSerieNFCe & ".xml"
        varXMLNomeArquivoFiscal = varNrDoc

        'Aguardar mais tempo... v 2.0.0.174
        Dim varTempoEspera As Integer = 30

        ' The wait is 30 by default, 4 without internet and 1 when offline is checked; the offline
        ' check comes last, so it wins.
        If varInternetOn = False Then varTempoEspera = 4
        If chkOffLine.Checked = True Then varTempoEspera = 1

        ' When the check fails without a message, the stored return becomes "NT" after a short
        ' pause. varRetorno is left as it came back, so the flow continues into the contingency
        ' branch.
        If Fiscal_NFe.Verifica_Retorno(varNumeroNFCe, varTempoEspera, varXMLNomeArquivoFiscal, "venda3", varRetorno,
                                      varXMLSaida_PDFNomeCompleto, False, varMensagem, "") = False Then
            If varMensagem = "" Then
                LblStatus.Text = "** Sem retorno, verificar conector / internet..."
                varMensagem = "** Sem comunicação"
                Me.varSEFAZ_Retorno = "NT"
                AFuncoes.TempoMilisec(1000, True)
            End If

        End If

        ' Only a non-empty return overwrites the stored value, so the "NT" set above survives an
        ' empty return.
        If varRetorno <> "" Then
            Me.varSEFAZ_Retorno = varRetorno
        End If

        ' Any return other than 100 or 204 is handled as contingency: the titles change to the
        ' provisional receipt and the situation label is cleared.
        If varRetorno <> "100" And varRetorno <> "204" Then

            lblTituloNFCe.Text = "NFC-e em contigência"
            lblTituloNFCe2.Text = "Recibo provisório de NFC-e"
            LblSituacaoNF.Text = ""

            If varMensagem <> "" Then
                Me.varSEFAZ_Mensagem = varMensagem
            End If

            Dim varProcessado As Boolean = False

            ' On 539 the function stops with a message. Other codes go to Mensagem_Retorno, whose
            ' result decides whether the generic error status below is shown.
            If varRetorno = "204" Or varRetorno = "539" Then
                MsgBox("539 - Duplicidade com diferença de chave.")
                Return False
            Else
                varProcessado = Fiscal_NFe.Mensagem_Retorno(varRetorno, varImprimirContigencia)
            End If

            'fazer dois loops, tentando e confirmando gravação, acertando erro de campo NCM...
            If varRetorno = "778" Then

                ' On 778 the generic error status is suppressed and contingency printing is
                ' switched off for the caller through the ByRef flag.
                varImprimirContigencia = False
                varProcessado = True

                LblStatus.Text = "Retorno 778 - Problemas com NCM de produto ... "
                AFuncoes.TempoMilisec(1500, True)

                '778-rejeicao: Código NCM inválido

                Dim varMsg As String = varMensagem
                ' The item number is read from 7 characters after "[" up to "]", so "[xxxxxx3]"
                ' yields "3". Grid row = item - 1, so item 3 is row 2.
                If InStr(varMsg, "[") <> 0 Then
                    varMsg = Mid(varMsg, InStr(varMsg, "[") + 7, 100)
                    varMsg = varMsg.Replace("]", "")

                    ' The log line is built before the NCM cell is overwritten, so it records the
                    ' rejected code together with the product code and description.
                    Dim sNCMErr As String = grdProd.Rows(varMsg * 1 - 1).Cells("NCM").Value & " - " & Format(Date.Now, "dd/MM/yyyy hh:mm:ss") & " " & grdProd.Rows(varMsg * 1 - 1).Cells("CodigoProduto").Value & " - " & grdProd.Rows(varMsg * 1 - 1).Cells("Descricao").Value

                    ' A formatted NCM of length 10, such as "0000.00.00", is also flagged in
                    ' produtos_ncm. Single quotes are doubled before being placed in the SQL text.
                    If grdProd.Rows(varMsg * 1 - 1).Cells("NCM").FormattedValue.ToString().Length = "10" Then
                        BancoDados.Comando_SQL("update produtos_ncm set descricao = '**com erro**' where codigo = '" & grdProd.Rows(varMsg * 1 - 1).Cells("NCM").FormattedValue.ToString().Replace("'", "''") & "'", False)
                        sNCMErr = sNCMErr & " - ***com erro"
                    End If

                    ' The grid cell gets a fixed NCM, so the regenerated XML carries it for this
                    ' item.
                    grdProd.Rows(varMsg * 1 - 1).Cells("NCM").Value = "0805.10.00"

                    ' varNCMsError grows as "|3||5|". A second 778 for the same item skips the
                    ' retry and falls through to the contingency exit, so the loop cannot repeat
                    ' forever.
                    If InStr(varNCMsError, "|" & varMsg & "|") <> 0 Then
                        'item já corrigido, segue para a mensagem de erro

                    Else
                        'grava datalog ...
                        varNCMsError = varNCMsError & "|" & varMsg & "|"

                        'precisamos reimprimir, prosseguir o erro 
                        Try
                            AFuncoes.GravaLogTXT("Erro-NCMs.TXT", sNCMErr)
                            AFuncoes.GravaLogTXT(LblCaminhoNFe.Text & "\Erro-NCMs.TXT", sNCMErr)
                        Catch ex As Exception
                            'segue mesmo sem gravar o log
                        End Try

                        ' The working files are cleared with different flags from the first pass
                        ' before jumping back to LoopNFCe.
                        Fiscal_NFe.Limpa_Migrate(True, False)
                        GoTo LoopNFCe

                    End If

                End If

            End If

            ' When Mensagem_Retorno has not handled it, the code is shown for 1 s and then the
            ' message for 1.5 s.
            If varProcessado = False And varRetorno <> "" Then
                LblStatus.Text = "** Erro : Ret-" & varRetorno
                AFuncoes.TempoMilisec(1000, True)
                LblStatus.Text = "** Erro : " & varMensagem
                AFuncoes.TempoMilisec(1500, True)
            End If

            'Grava um xml alternativo com o retorno ...
            Fiscal_NFe.Guarda_Copia_XML(Date.Now, "erros", "C:\PNXML\NFCe.xml", "O-" & "NFCe-" & varNumeroNFCe & ".xml", "")
            ' The return file is kept in "erros" with an R- prefix, beside the O- copy of the sent
            ' XML.
            Fiscal_NFe.Guarda_Copia_XML(Date.Now, "erros", varXMLSaida_PDFNomeCompleto, "R-" & "NFCe-" & varNumeroNFCe & ".xml", "")

            LblStatus.Text = ""

            ' Leaving here returns False, and none of the print or copy steps below run for a
            ' non-authorized document.
            Exit Function

        Else 'nfe autorizada 
            ' A 204 is normalized to "100" here, so every later check sees an authorized return.
            varRetorno = "100"
            varSEFAZ_Situacao = "00"
            varAutorizado = True

            'oficializar o próximo ...
            If varAutorizado = True Then
                ' The next number is stored under the store code, or "store.series" when the
                ' series is above 1. For number "000045" the value written is 46, and it is shown
                ' as "000046".
                If BancoDados.varGSerieNFCe * 1 > 1 Then
                    LblNumeroDoc.Text = Format(BancoDados.Config_VeltaTia("NFCe-ProximoNumero", varNumeroNFCe * 1 + 1, False, True, BancoDados.varVG_Empresa.CodigoLoja & "." & BancoDados.varGSerieNFCe, "") * 1, "000000")
                Else
                    LblNumeroDoc.Text = Format(BancoDados.Config_VeltaTia("NFCe-ProximoNumero", varNumeroNFCe * 1 + 1, False, True, BancoDados.varVG_Empresa.CodigoLoja, "") * 1, "000000")
                End If
            End If
        End If

        LblStatus.Text = "impressão xml ... v1"
        Application.DoEvents()

        '===============================================
        'imprime xml
        '===============================================

        Dim varPastaXMLEmissao As String = "PN"
        ' The folder is always "PN", so the XML path is rebuilt under the migrate folder's
        ' Arquivos\XML.
        If varPastaXMLEmissao = "PN" Then varXMLNomeArquivoFiscal = Fiscal_NFe.varVGPastaMigrate & "Arquivos\XML\" + varNrDoc

        Dim varTipoDoc As String = "", varCnpj As String = "", varSituacao As String = ""
        Dim varClienteNome As String = "", varClienteEnder As String = "", varClienteCodigoMun As String = "", varClienteMunicipio As String = ""
        Dim varnValorTotal As String = ""

        ' The authorization date, access key and protocol are read back from the saved XML into
        ' form fields; the key then fills lblChave with an "NFCe-" prefix.
        Fiscal_NFe.XML_DadosNF(varXMLNomeArquivoFiscal, varSEFAZ_DataAutorizacao, varNumeroNFCe, varTipoDoc, varchaveID, varSituacao, varClienteNome, varClienteEnder, varClienteCodigoMun, varClienteMunicipio,
                               varnValorTotal, varCnpj, varSEFAZ_NProtocolo)
        lblChave.Text = "NFCe-" & varchaveID

        '=================================================================================================
        'inclusão do qrcode
        '=================================================================================================

        Dim varNFeQRCode As String
        ' The QR payload uses only the digits of the access key.
        varNFeQRCode = "https://www.sefaz.rs.gov.br/NFCE/NFCE-COM.aspx?&chNFe=" & AFuncoes.Somente_Numero(varchaveID) & "&nVersao=100&tpAmb=2"

        Dim ImgEncoder As New MessagingToolkit.QRCode.Codec.QRCodeEncoder()
        Dim bmpQRCode As Bitmap

        ' The bitmap is written to a fixed file name, replacing the previous sale's image on each
        ' call.
        bmpQRCode = ImgEncoder.Encode(varNFeQRCode)

        'salva imagem
        bmpQRCode.Save(Path_Local(AFuncoes.App_Path() & "\Relatorios\Fiscal\NFCe-QRCode.bmp"))


        LblStatus.Text = "impressão xml ... v2"
        Application.DoEvents()

        ' The number of copies comes from configuration. When any payment row is described "a
        ' Prazo", the separate credit setting is used instead, and the first match ends the
        ' search.
        Dim varNumeroVias As Integer = BancoDados.Config_VeltaTia("NFCe-NumeroVias", "1", False, False, "*", "")
        For i = 0 To f_Pagamentos.grdPgtos.Rows.Count - 1
            If f_Pagamentos.grdPgtos.Rows(i).Cells("Descricao").FormattedValue.ToString() = "a Prazo" Then
                varNumeroVias = BancoDados.Config_VeltaTia("NFCe-NumeroViasPrazo", "1", False, False, "*", "")
                Exit For
            End If
        Next

        Dim flgImprimirCupomFiscal = True

        ' Only contingency calls ask for confirmation; a normal emission always prints.
        If varNumeroContigencia <> "" Then
            Dim msg As MsgBoxResult = MsgBox("Deseja imprimir o cupom fiscal ?", MsgBoxStyle.Question + vbYesNo, "Confirmação de Impressão")
            If msg = vbNo Then
                flgImprimirCupomFiscal = False
            End If
        End If

        If flgImprimirCupomFiscal = True Then
            ' Print paths in order: the PDF-NFCe.html template, then NFCe.html, then NFe_VeltaTia.
            If File.Exists(Path_Local(AFuncoes.App_Path() & "\Relatorios\Fiscal\PDF-NFCe.html")) Then
                ' Every copy after the first waits 2 s with a status message. The PDF is copied
                ' once after all copies are printed, and a failed copy is ignored.
                For i = 1 To varNumeroVias
                    If i > 1 Then
                        LblStatus.Text = "Imprimindo via : " & i & "..."
                        AFuncoes.TempoMilisec(2000, True)
                    End If
                    Fiscal_NFe.Imprime_NFCe_PDF(True)
                Next

                Try
                    Dim varPastaCopia As String = "NFCe"
                    Fiscal_NFe.Guarda_Copia_XML(Date.Now, varPastaCopia, AFuncoes.App_Path() & "\Relatorios\Fiscal\PDF-NFCe.PDF", "NFCe-" & varNumeroNFCe & "-" & BancoDados.varGSerieNFCe & ".PDF", "")
                Catch ex As Exception
                    'segue mesmo sem guardar a cópia
                End Try

            Else


                'imprimir sem utilizar  recurso do danfevb.dll
                If File.Exists(Path_Local(AFuncoes.App_Path() & "\Relatorios\Fiscal\NFCe.html")) Then

                    LblStatus.Text = "gerando impressão html..."
                    AFuncoes.TempoMilisec(100, True)
                    ' The HTML is generated from the fiscal XML first and then printed by a
                    ' separate routine, each step shown in the status bar.
                    Fiscal_NFe.Imprime_NFCe_HTML(varXMLNomeArquivoFiscal, False)

                    LblStatus.Text = "imprimindo html..."
                    AFuncoes.TempoMilisec(100, True)
                    Imprime_NFCe_HtmlWkObject()

                Else

                    ' Fallback when neither HTML template exists: a component builds the PDF from
                    ' the XML, which is then printed.
                    Dim varImprimeNFCe As New ZenteVio.NFe_VeltaTia
                    Dim varTipoCabechalhoNFCE As NFe_VeltaTia.TipoCabechalhoNFCe

                    varImprimeNFCe.Conector.Path_DocumentoXML = varXMLNomeArquivoFiscal
                    varImprimeNFCe.LeiaXML("")
                    varImprimeNFCe.MargemEsquerda = BancoDados.Config_VeltaTia("NFCe-MargemEsquerda", "0", True, False, "*", "")

                    ' The centered logo is checked second, so it wins when both images exist. When
                    ' neither exists, the header type keeps its default enum value.
                    If File.Exists(Path_Local(AFuncoes.App_Path() & "\Relatorios\imagens\Rel-NFCe.jpg")) Then
                        varImprimeNFCe.PathLogoCliente = AFuncoes.App_Path() & "\Relatorios\imagens\Rel-NFCe.jpg"
                        varTipoCabechalhoNFCE = NFe_VeltaTia.TipoCabechalhoNFCe.LogoEsquerdo
                    End If

                    If File.Exists(Path_Local(AFuncoes.App_Path() & "\Relatorios\imagens\Rel-NFCeC.jpg")) Then
                        varImprimeNFCe.PathLogoCliente = AFuncoes.App_Path() & "\Relatorios\imagens\Rel-NFCeC.jpg"
                        varTipoCabechalhoNFCE = NFe_VeltaTia.TipoCabechalhoNFCe.LogoCenter
                    End If

                    varImprimeNFCe.NFeConfig.NFCe_ClienteTelefone = varTelefoneCliente

                    ' The recipient data is set after the XML is read, and comes from the form's
                    ' customer fields.
                    varImprimeNFCe.NFeDestinatario._Codigo = txtCliente.Text
                    varImprimeNFCe.NFeDestinatario.CPF = txtCPF.Text
                    varImprimeNFCe.NFeDestinatario.Nome = lblCliente.Text
                    varImprimeNFCe.NFeDestinatario.Logradouro = lblEndereco.Text
                    varImprimeNFCe.NFeDestinatario.Bairro = lblBairro.Text
                    varImprimeNFCe.NFeDestinatario.Municipio = lblMunicipio.Text

                    varImprimeNFCe.GeraNFCePDF(varTipoCabechalhoNFCE, False)

                    AFuncoes.PDF_Print2(varImprimeNFCe.Conector.Path_DocumentoPDF, "")

                    Try
                        Dim varPastaCopia As String = "NFCe"
                        'salva o pdf ...
                        Fiscal_NFe.Guarda_Copia_XML(Date.Now, varPastaCopia, varImprimeNFCe.Conector.Path_DocumentoPDF, "NFCe-" & varNumeroNFCe & "-" & BancoDados.varGSerieNFCe & ".PDF", "")
                    Catch ex As Exception
                        'segue mesmo sem guardar a cópia
                    End Try

                End If

            End If
        End If

        ' A copy of the XML is stored only when a copy path is set. Non-authorized returns have
        ' already left the function, so varRetorno is "100" here.
        If LblCaminhoNFe.Text <> "" And (varRetorno = "100" Or varRetorno = "204") Then
            LblStatus.Text = "Guardando cópia de sua NFC-e ..."
            Application.DoEvents()

            ' The XML copy is skipped when chkPDFCopia is checked.
            If chkPDFCopia.Checked = False Then
                Dim varPastaCopia As String = "NFCe"

                Fiscal_NFe.Guarda_Copia_XML(Date.Now, varPastaCopia, varXMLNomeArquivoFiscal, "NFCe-" & varNumeroNFCe & "-" & BancoDados.varGSerieNFCe & ".xml", "")

                AFuncoes.TempoMilisec(500, True)

            End If
        End If

        LblStatus.Text = ""

        Return True

    End Function


    ''' <summary>
    ''' Prints the first PDF whose name starts with the CNPJ digits, then "000", then the number:
    ''' CNPJ digits "111" and number "45" match "11100045*.pdf". Returns True only when a file was
    ''' found and sent to the printer.
    ''' </summary>
    Private Function Re_ImprimeNFe(ByVal varProximoNFe) As Boolean

        Dim varArqNFe As String = AFuncoes.Somente_Numero(BancoDados.varVG_Empresa.CNPJ) & "000" & varProximoNFe
        Dim FilePDF() As System.IO.FileInfo

        Re_ImprimeNFe = False

ReImprime:

        Dim FileStorePDF As New System.IO.DirectoryInfo(Path_Local(Fiscal_NFe.varVGPastaMigrate & "Arquivos\PDF\"))
        FilePDF = FileStorePDF.GetFiles(varArqNFe & "*.pdf")

        If FilePDF.Count > 0 Then
            varArqNFe = FilePDF(0).FullName
        Else
            GoTo Re_ImprimeFim
        End If

        AFuncoes.PDF_Print(varArqNFe)

        Re_ImprimeNFe = True

Re_ImprimeFim:

    End Function

    ''' <summary>
    ''' Shows the customer registration form and brings it to focus, without waiting for it to
    ''' close.
    ''' </summary>
    Private Sub cmdClientesAdd_Click(sender As System.Object, e As System.EventArgs) Handles cmdClientesAdd.Click
        ZenteVio.f_Clientes_Cad.Show()
        ZenteVio.f_Clientes_Cad.Select()
    End Sub

    ''' <summary>
    ''' The grid reuses its editing TextBox across cells, so each handler is removed before it is
    ''' added to avoid stacking, and the numeric filter is removed again on other columns.
    ''' </summary>
    Private Sub grdProd_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles grdProd.EditingControlShowing
        Dim IndexDoCampoAtual As Integer = grdProd.CurrentCell.ColumnIndex
        Dim campo As String = grdProd.Columns(IndexDoCampoAtual).Name

        'vamos limitar os eventos de somente numeros usando keydown e keypress deles

        If campo = "Quantidade" Or campo = "ValorUnitario" Or campo = "Desconto" Then
            Dim txt As TextBox = DirectCast(e.Control, TextBox)

            RemoveHandler txt.KeyPress, AddressOf txtEdit_Keypress 'remove o evento que executado o txtEdit_Keypress
            AddHandler txt.KeyPress, AddressOf txtEdit_Keypress  'atribui o evento
        Else
            Dim txt As TextBox = DirectCast(e.Control, TextBox)
            RemoveHandler txt.KeyPress, AddressOf txtEdit_Keypress
        End If

        ' Code columns get both the "*" quantity shortcut and the grid's KeyDown handling on the
        ' editing box.
        If campo = "CodigoProduto" Or campo = "CodBarras" Then
            Dim txt As TextBox = DirectCast(e.Control, TextBox)

            RemoveHandler txt.KeyPress, AddressOf txtEventosKey_Keypress
            AddHandler txt.KeyPress, AddressOf txtEventosKey_Keypress

            RemoveHandler txt.KeyDown, AddressOf grdProd_KeyDown
            AddHandler txt.KeyDown, AddressOf grdProd_KeyDown

        End If

    End Sub

    Private Sub txtEdit_Keypress(sender As Object, e As KeyPressEventArgs)

        ' Only digits, backspace, "." and "," pass. "." becomes ",", and a comma typed when the
        ' text already has one is blanked, so "1,5" stays with one separator.
        If IsNumeric(e.KeyChar.ToString) Or e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = "." Or e.KeyChar = "," Then

            If e.KeyChar = "." Then
                e.KeyChar = ","
            End If

            If InStr(sender.text, ",") <> 0 And e.KeyChar = "," Then
                e.KeyChar = ""
            End If

            e.Handled = False

        Else
            e.Handled = True
        End If

    End Sub

    Private Sub txtEventosKey_Keypress(sender As Object, e As KeyPressEventArgs)

        'keydown e keypress importante
        'é necessário keypress para poder usar e.handled

        'então grdProd_Keydown eventos so sera disparado quando presionado tecla que não seja numerica (codigo do produto)
        'para pesquisar/alterar digitado <enter> em um campo codigo de pesquisa para alterar

        'desviar o foco do primeiro código
        If e.KeyChar.ToString = "*" Then
            ' Typing "3*" moves 3 to the quantity, clears the barcode cell and the text, and
            ' swallows the "*". Text that is not numeric gives quantity 1.
            Dim varQUantidade As String = sender.text
            If Not IsNumeric(varQUantidade) Then varQUantidade = "1"
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varQUantidade
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = ""
            sender.text = ""
            e.Handled = True
        End If

    End Sub

    Private Sub cmdMinimizar_Click(sender As System.Object, e As System.EventArgs) Handles cmdMinimizar.Click
        Efect_Form(Me, "Minimize", "D")
    End Sub

    Private varMouseX As Single
    Private varMouseY As Single

    Private Sub barTitulo_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles barTitulo.MouseMove

        ' The window cannot be dragged in checkout mode. varMouseX/varMouseY hold the point where the
        ' button was pressed.
        If varCheckOut Then Exit Sub

        ' With no button held the position is only recorded. While dragging, the window moves by
        ' the offset from that point: pressed at X=100 and now at 110 moves it 10 pixels right.
        If e.Button = Windows.Forms.MouseButtons.None Then
            varMouseX = e.X
            varMouseY = e.Y
        Else
            Me.Left = Me.Left + (e.X - varMouseX)
            Me.Top = Me.Top + (e.Y - varMouseY)
        End If

    End Sub

    ''' <summary>
    ''' The button is disabled while saving to block double clicks and re-enabled whatever the
    ''' result; the form is cleared only after a successful save, and focus errors are ignored.
    ''' </summary>
    Private Sub cmdGravar_Click(sender As System.Object, e As System.EventArgs) Handles cmdGravar.Click
        cmdGravar.Enabled = False
        If Confere_Dados("G") Then
            If Grava_Registro("") Then Cancelar()
        End If
        cmdGravar.Enabled = True

        Try
            grdProd.Select()
        Catch ex As Exception

        End Try

    End Sub

End Class
