' Issues an NF-e for the sale on this form and handles what follows. The sale is validated and
' saved, the XML is generated, and the function waits for the tax authority's answer. It then
' either reports the rejection, or advances the numbering, opens or prints the PDF, e-mails the
' customer and files copies. Confere_Saida reads an answer file and checks that it belongs to this
' sale, and Trata_Duplicidade consults SEFAZ about a number already used and brings the stored
' sale in line with the answer. Every step shares the form's labels and varSEFAZ_ fields as state,
' and LogNFeTXT records each step in a text log.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.IO.Ports
Imports System.Management
Partial Public Class f_Vendas_Add
    Inherits System.Windows.Forms.Form

#Region "Variaveis Vendas"
    'Retorno SEFAZ-NFC-e

#End Region

#Region "Emissão de NF-e"

    ''' <summary>
    ''' Returns True only on the authorised path (codes 100 or 204). A failed check, a failed save,
    ''' a failed XML generation or any other answer code leaves it False. DoEvents calls between the
    ''' long waits keep the form repainting while it blocks.
    ''' </summary>
    Private Function Imprime_NFe() As Boolean
        Dim varTimeRetorno As Integer = BancoDados.Config_VeltaTia("NFe-TimeOut", "60", False, False, "*", "")
        Dim varTimeInicio As Date
        Dim varNumeroNF As String
        Dim varChaveDoc As String
        Dim varChaveNF As String

        Dim varRetornoEnvio As String
        Dim varRetornoMSG As String
        Dim varSEFAZ_PathArquivo As String
        Dim varDocMigrate As String
        Dim varNomeArquivo As String

        Dim varNomeArquivoRetorno As String
        Dim varNomeArquivoRetornoArquivo As String

        Dim varNumeroT As Integer = 0

        Dim varImprime As Boolean

        Dim varVGPadraoNFe As String = "PN"
        Dim varTipoDoc As String
        Dim varNumeroDoc As String
        Dim varNumeroProt As String
        Dim varDataAut As String
        Dim varSituacao As String
        Dim varCodigoRet As String
        Dim varNomeRetorno As String

        Dim varFormCabecalho As NFe_VeltaTia.TipoCabechalhoNFCe

        Imprime_NFe = False
        varSEFAZ_TipoDoc = "NFe"
        ' Stops before any file work if the sale data fail validation or the sale cannot be saved.
        If Confere_Dados("NF") = False Then Exit Function
        ' A troca (f_Troca) chama a emissão sem gravar: a venda é gravada antes, como cmdImprimir faz.
        If Grava_Registro("") = False Then Exit Function

        ' Empty payment and freight choices fall back to the first entry, so the generated XML has
        ' a value for both.
        If cboPagamento.SelectedIndex = -1 Then
            cboPagamento.SelectedIndex = 0
        End If
        If cboFrete.SelectedIndex = -1 Then
            cboFrete.SelectedIndex = 0
        End If

        ' Uma venda já gravada sem NF-e (o lote de f_Vendas_ConsE) leva o próximo número, como a venda nova.
        If Not IsNumeric(LblNumeroDoc.Text) Then LblNumeroDoc.Text = LblProximaNFe.Text
        ' The number chosen here names the files of this emission. For example, 123 gives
        ' NFe-123.xml, and later the PDF nfe-123-1.pdf.
        varNumeroNF = LblNumeroDoc.Text

        LblStatus.Text = "Gerando XML da NF-e..."
        System.Windows.Forms.Application.DoEvents()
        varNomeArquivo = "NFe-" & varNumeroNF & ".xml"

        ' Old answer files in the Migrate Saida folder are deleted before sending, so the wait
        ' below reads only the answer to this note. A file that cannot be deleted is left in place
        ' without notice.
        Dim dirInfo As New System.IO.DirectoryInfo(Path_Local(Fiscal_NFe.varVGPastaMigrate & "Saida"))

        For Each tmpFile As System.IO.FileInfo In dirInfo.GetFiles("*.xml")
            If varVGPadraoNFe = "PN" Then
                Try
                    Kill(tmpFile.FullName)
                Catch ex As Exception

                End Try
            Else
                If Confere_Saida(tmpFile.FullName) = True Then GoTo Verifica_Retorno
                Try
                    Kill(tmpFile.FullName)
                Catch ex As Exception

                End Try
            End If
        Next tmpFile

        varChaveDoc = lblcNF.Text
        LogNFeTXT("Enviando", varNumeroNF, Date.Now)
        Fiscal_NFe.Limpa_Migrate(True, True)

        ' If the request XML cannot be generated the function ends here with False and nothing is
        ' sent.
        If Fiscal_NFe.Gera_NFe4_XML(varNumeroNF, varChaveDoc) = False Then Exit Function

        Dim objSQLWeb As System.Xml.XmlDocument

        Dim varDoc As String
        Dim varCodigoRetorno As String

        varNumeroT = 0

Verifica_Retorno:

        varDoc = varNomeArquivo

        varNomeArquivo = "NFe-" & varNumeroNF & ".xml"

        ' Waits for the answer to this number, passing 30 as the limit, and fills in the return
        ' code, the answer file path and the message. A False result with no message means nothing
        ' came back, so the sale status becomes NT and the operator sees a connection warning for
        ' two seconds.
        If Fiscal_NFe.Verifica_Retorno(varNumeroNF, 30, varDoc, "venda3", varCodigoRetorno, varNomeArquivoRetornoArquivo, False, varNomeRetorno, "") = False Then
            If varNomeRetorno = "" Then
                LblStatus.Text = "** Sem retorno, verificar conector / internet..."
                varNomeRetorno = "** Sem comunicação"
                varSEFAZ_Retorno = "NT"
                AFuncoes.TempoMilisec(2000, True)
            End If
        End If

        ' A code that did arrive replaces the status kept for the sale.
        If varCodigoRetorno <> "" Then
            varSEFAZ_Retorno = varCodigoRetorno
        End If

        LogNFeTXT("Retorno", varNumeroNF, Date.Now)
        objSQLWeb = New System.Xml.XmlDocument()

        ' Only codes 100 and 204 count as success. Any other code, including an empty one, takes
        ' this error path and the function returns False.
        If varCodigoRetorno <> "100" And varCodigoRetorno <> "204" Then

            ' NOK
            varSEFAZ_Situacao = "-"
            If varNomeRetorno <> "" Then varSEFAZ_Mensagem = varNomeRetorno

            Dim varMsgTratado As Boolean = False
            ' Mensagem_Retorno reports whether it already showed its own message; if it did not,
            ' the answer text is shown in a message box further down.
            varMsgTratado = Fiscal_NFe.Mensagem_Retorno(varCodigoRetorno, False)

            ' Duplicity (539) shows vsNFe and lets Trata_Duplicidade align the stored sale with
            ' SEFAZ, then tries a reprint. Only if the reprint fails is a short notice shown
            ' instead of the generic message.
            If varCodigoRetorno = "204" Or varCodigoRetorno = "539" Then

                vsNFe.Visible = True
                LogNFeTXT("Duplicidade-" & varCodigoRetorno, varNumeroNF, "0")
                Trata_Duplicidade(varNumeroNF)

                If Re_ImprimeNFe(varNumeroNF) = False Then
                    MsgBox("Retorno " & varCodigoRetorno & " -Duplicidade na emissão da NF-e.", vbInformation, "Aviso")
                End If
                varMsgTratado = True
            End If

            If varMsgTratado = False Then MsgBox(varNomeRetorno, vbCritical + vbOKOnly, "Aviso")

            ' Both the request XML and the answer file are filed under erros with O- and R-
            ' prefixes, e.g. O-NFe-123.xml and R-NFe-123.xml.
            Fiscal_NFe.Guarda_Copia_XML(Date.Now, "erros", "C:\PNXML\NFe.xml", "O-NFe-" & varNumeroNF & ".xml", "")
            Fiscal_NFe.Guarda_Copia_XML(Date.Now, "erros", varNomeArquivoRetornoArquivo, "R-NFe-" & varNumeroNF & ".xml", "")
            LblStatus.Text = ""
            Exit Function

        Else
            'oficializar o próximo ... (como a NFC-e, pela mesma configuração que a numeração lê)
            LblProximaNFe.Text = Format(BancoDados.Config_VeltaTia("NFe-ProximoNumero", varNumeroNF * 1 + 1, False, True, BancoDados.varVG_Empresa.CodigoLoja, "") * 1, "000000")
Re_Imprime_PDF:

            varNumeroT = varNumeroT + 1

            LblStatus.Text = "Inicio impressao A ..."
            System.Windows.Forms.Application.DoEvents()

            varNomeArquivoRetorno = LCase(varDoc).Replace("xml", "pdf")

            If varVGPadraoNFe = "PN" Then
                LblStatus.Text = "Inicio impressao B ..."
                System.Windows.Forms.Application.DoEvents()

                ' The connector's PDF for number 123 is expected at Arquivos\PDF\nfe-123-1.pdf
                ' under the Migrate folder. The loop below polls for it for about ten seconds,
                ' showing the elapsed seconds, and moves on whether or not it appeared.
                varNomeArquivoRetorno = Fiscal_NFe.varVGPastaMigrate & "Arquivos\PDF\" & LCase(varNomeArquivo).Replace(".xml", "-1.pdf")
                varTimeInicio = Date.Now

                'Aguarda algum arquivo crescer no resultado
Aguarda_CriarPDF:

                If System.IO.File.Exists(Path_Local(varNomeArquivoRetorno)) Then
                    LblStatus.Text = "PDF encontrado  ..."
                    ' A one-second pause after the file appears gives its writer time to finish
                    ' it.
                    AFuncoes.TempoMilisec(1000, True)
                Else
                    LblStatus.Text = "Aguardando PDF ... " & CInt(DateDiff(DateInterval.Second, varTimeInicio, Date.Now)) & "  " & LCase(varNomeArquivo).Replace(".xml", "-1.pdf")
                    System.Windows.Forms.Application.DoEvents()

                    If CInt(DateDiff(DateInterval.Second, varTimeInicio, Date.Now)) > 10 Then GoTo Fim_AguardaPDF

                    GoTo Aguarda_CriarPDF
                End If
Fim_AguardaPDF:
            Else

                Fiscal_NFe.MigrateCaminhoArquivos(varNomeArquivoRetornoArquivo, varDocMigrate, varSEFAZ_PathArquivo)
                varNomeArquivoRetorno = varDocMigrate
            End If

            'Abre ou imprime a NF-e
            LblStatus.Text = "Inicio impressao D ..."
            System.Windows.Forms.Application.DoEvents()

            varImprime = True
ImprimirNF:
            If varImprime = True Then

                LblStatus.Text = "Imprimindo NF-e..."
                System.Windows.Forms.Application.DoEvents()

                Dim varImprimeDireta As String
                ' NFe-ImpressaoDireta set to 1 or 2 builds the PDF here from the authorised XML.
                ' With 2, the Relatorios\Fiscal\Nfe-M1.pdf path is passed to GeraNFePDF2. Any
                ' other value opens the connector's PDF located above.
                varImprimeDireta = BancoDados.Config_VeltaTia("NFe-ImpressaoDireta", "0", False, False, "*", "")

                If varImprimeDireta = "1" Or varImprimeDireta = "2" Then

                    LblStatus.Text = "Imprimindo NF-e...+"
                    AFuncoes.TempoMilisec(1000, True)

                    Dim acbrNF As NFe_VeltaTia
                    acbrNF = New NFe_VeltaTia

                    ' varDoc is the answer's CaminhoXML when it names its folder; a bare name
                    ' (NFe-123.xml) becomes nfe-123-1.xml in the connector XML folder.
                    acbrNF.Conector.Path_DocumentoXML = IIf(InStr(varDoc, "\") <> 0, varDoc, "C:\VeltaTia\Conector\Arquivos\XML\" & varDoc.ToLower.Replace(".xml", "-1.xml"))
                    Dim i As Integer = 1

                    ' The XML is re-read once a second until it yields products, at most five
                    ' reads, since the file may still be being written. After the fifth empty read
                    ' the PDF is built anyway.
                    Do
                        acbrNF.LeiaXML(acbrNF.Conector.Path_DocumentoXML)
                        If acbrNF.NFeProdutos.Count > 0 Then Exit Do
                        AFuncoes.TempoMilisec(1000, True)
                        i = i + 1
                        If i > 5 Then
                            Exit Do
                        End If

                    Loop

                    ' Logo files are checked in turn, and a later one overrides an earlier one:
                    ' Rel-NFCe.jpg (left), then Rel-NFCeC.jpg (centred), then Logo-NFe.jpg (left).
                    If System.IO.File.Exists(Path_Local(AFuncoes.App_Path & "\Relatorios\imagens\Rel-NFCe.jpg")) = True Then
                        acbrNF.PathLogoCliente = AFuncoes.App_Path & "\Relatorios\imagens\Rel-NFCe.jpg"
                        varFormCabecalho = NFe_VeltaTia.TipoCabechalhoNFCe.LogoEsquerdo
                    End If
                    If System.IO.File.Exists(Path_Local(AFuncoes.App_Path & "\Relatorios\imagens\Rel-NFCeC.jpg")) = True Then
                        acbrNF.PathLogoCliente = AFuncoes.App_Path & "\Relatorios\imagens\Rel-NFCeC.jpg"
                        varFormCabecalho = NFe_VeltaTia.TipoCabechalhoNFCe.LogoCenter
                    End If
                    If System.IO.File.Exists(Path_Local(AFuncoes.App_Path & "\Relatorios\imagens\Logo-NFe.jpg")) = True Then
                        acbrNF.PathLogoCliente = AFuncoes.App_Path & "\Relatorios\imagens\Logo-NFe.jpg"
                        varFormCabecalho = NFe_VeltaTia.TipoCabechalhoNFCe.LogoEsquerdo
                    Else
                        ' When Logo-NFe.jpg is missing it is created, either from the logo picked
                        ' above or, with none, as a blank white 144x84 image. Later emissions then
                        ' find it.
                        Dim b As Bitmap
                        b = New Bitmap(144, 84)
                        Dim g As Graphics
                        g = Graphics.FromImage(b)
                        g.Clear(Color.White)

                        If acbrNF.PathLogoCliente <> "" Then b = New Bitmap(Path_Local(acbrNF.PathLogoCliente))
                        System.IO.Directory.CreateDirectory(Path_Local(AFuncoes.App_Path & "\Relatorios\imagens"))
                        b.Save(Path_Local(AFuncoes.App_Path & "\Relatorios\imagens\Logo-NFe.jpg"))
                    End If

                    If varImprimeDireta = "2" Then
                        acbrNF.GeraNFePDF2(AFuncoes.App_Path & "\Relatorios\Fiscal\Nfe-M1.pdf")
                    Else
                        acbrNF.GeraNFePDF()
                    End If
                    ' The locally built PDF's path replaces the connector's, so the e-mail and
                    ' filing below use this file.
                    AFuncoes.PDF_Open(acbrNF.Conector.Path_DocumentoPDF)
                    varNomeArquivoRetorno = acbrNF.Conector.Path_DocumentoPDF
                Else
                    AFuncoes.PDF_Open(varNomeArquivoRetorno)
                End If

            Else

                LogNFeTXT("PDF não encontrado", varNumeroNF, varNumeroT)

                If varNumeroT < 4 Then

                    LogNFeTXT("PDF não encontrado - Tentando Novamente", varNumeroNF, varNumeroT)

                    ' Consultar PDF Novamente

                    LblStatus.Text = "Aguardando PDF ..." & CStr(varNumeroT)
                    System.Windows.Forms.Application.DoEvents()
                    AFuncoes.TempoMilisec(2000, True)

                    Fiscal_NFe.Gera_Consulta_NFeNum(varNumeroNF, "", "", "")

                    AFuncoes.TempoMilisec(3000, True)
                    Try
                        AFuncoes.Email_EnviarGmail("suporte@empresa.example", "NF-e PDF tentativa : " & CStr(varNumeroT) & BancoDados.varVG_Empresa.NomeFantasia, "PDF não encontrado : " & varNumeroNF, "")
                    Catch ex As Exception

                    End Try

                    GoTo Re_Imprime_PDF
                Else

                    varNomeArquivo = varNomeArquivoRetorno.Replace("PDF", "XML").Replace("pdf", "xml")
                    LogNFeTXT("Impressao por XML", varNumeroNF & " " & varNomeArquivo, 0)

                    LogNFeTXT("Impressao por XML Narq", varNumeroNF & " " & varDoc, 0)

                    Try
                        Fiscal_NFe.Imprime_XML_NFe(varDoc, True)
                        AFuncoes.Email_EnviarGmail("suporte@empresa.example", "NF-e imprimiu XML : " & BancoDados.varVG_Empresa.NomeFantasia, "PDF não encontrado : " & varNumeroNF, "")
                    Catch ex As Exception
                        LogNFeTXT("Err Impressao por XML", varNumeroNF & " " & ex.Message, 0)
                        MsgBox(ex.Message)
                    End Try

                End If

            End If

            Imprime_NFe = True
        End If

        ' The answer's CaminhoXML (a path with its folder) is the authorised XML itself.
        If varVGPadraoNFe = "PN" And InStr(varDoc, "\") = 0 Then
            varDoc = Fiscal_NFe.varVGPastaMigrate & "Arquivos\XML\" & varNomeArquivo
        End If
        ' If the file is missing, the lower-case -1 variant is tried, e.g. ...\NFe-123.xml becomes
        ' ...\nfe-123-1.xml. A miss there is only logged, and the data read below may stay empty.
        If System.IO.File.Exists(Path_Local(varDoc)) = False Then

            varDoc = LCase(varDoc).Replace(".xml", "-1.xml")
            If System.IO.File.Exists(Path_Local(varDoc)) = False Then
                LogNFeTXT("Erro ao localizar arquivo : " & varDoc, varNumeroNF, "")
            End If
        End If

        ' Fills the sale's authorisation date, protocol and access key from the authorised XML;
        ' the key is shown as NFe- followed by the key.
        Fiscal_NFe.XML_DadosNF(varDoc, varSEFAZ_DataAutorizacao, varNumeroNF, "", varChaveNF, "", "", "", "", "", "", "", varSEFAZ_NProtocolo)
        lblChave.Text = "NFe-" & varChaveNF

        varSEFAZ_TipoDoc = "NFe"
        varSEFAZ_Situacao = "00"
ENVIAR_EMAIL_NFE:

        ' The XML attachment is the PDF path in lower case with pdf replaced by xml.
        varNomeArquivo = varNomeArquivoRetorno.ToLower.Replace("pdf", "xml")
        'E-mail PARA O CLIENTE
        If varTyCliente.E_mail <> "" And (varCodigoRetorno = "100" Or varCodigoRetorno = "204") And f_Sobre.LblModo.Text <> "Testes" And varImprime = True Then
            LblStatus.Text = "Enviando e-mail para o destinatário ..."
            System.Windows.Forms.Application.DoEvents()

            Dim varTimeeE As Date = Date.Now
Re_ConferirPosCriacao:

            ' Waits up to about five seconds for that XML to exist, without DoEvents, and then
            ' sends anyway with both files joined by a semicolon.
            If System.IO.File.Exists(Path_Local(varNomeArquivo)) = False Then
                If CInt(DateDiff(DateInterval.Second, varTimeeE, Date.Now)) > 5 Then GoTo Fim_Email
                GoTo Re_ConferirPosCriacao
            End If
Fim_Email:

            LogNFeTXT("Enviando Email : ", varNumeroNF, varNomeArquivo & " : " & varDoc & " : " & varNomeArquivoRetorno)

            ' The [DataEmissao] placeholder in the e-mail text becomes today's date. A failed send
            ' shows a status for one second and does not change the result.
            If AFuncoes.Email_EnviarGmail(varTyCliente.E_mail & "", "NF-e", Fiscal_NFe.Texto_Email.Replace("[DataEmissao]", Date.Now.Date), varNomeArquivoRetorno & ";" & varNomeArquivo) = True Then
                LblStatus.Text = ""
            Else
                LblStatus.Text = "Erro ao enviar e-mail para destinatário."
                System.Windows.Forms.Application.DoEvents()
                AFuncoes.TempoMilisec(1000, True)
            End If
        End If

        ' When the company has a storage path set, the XML and PDF are filed as NFe-123-1.xml and
        ' NFe-123-1.PDF.
        If LblCaminhoNFe.Text <> "" And (varCodigoRetorno = "100" Or varCodigoRetorno = "204") Then
            'Guardar  a NF-e
            LblStatus.Text = "Guardando cópia de sua NF-e ..."
            System.Windows.Forms.Application.DoEvents()

            'Copia XML no local definido no cadastro da empresa
            Fiscal_NFe.Guarda_Copia_XML(Date.Now, "NFe", varDoc, "NFe-" & varNumeroNF & "-1.xml", "")

            'Copia o PDF no local definido no cadastro da empresa
            Fiscal_NFe.Guarda_Copia_XML(Date.Now, "NFe", varNomeArquivoRetorno, "NFe-" & varNumeroNF & "-1.PDF", "")
            LogNFeTXT("Guardando Cópia : ", varNumeroNF, varDoc & " " & LblCaminhoNFe.Text)
            AFuncoes.TempoMilisec(500, True)

        End If
        LblStatus.Text = ""
    End Function


    ''' <summary>
    ''' Returns True only when the answer file reports code 100 and its authorised XML carries this
    ''' sale's number and a CNPJ whose digits equal those of txtCPF. Every other code, a missing
    ''' Situacao node or a file that never loads returns False.
    ''' </summary>
    Private Function Confere_Saida(varArquivoXML As String) As Boolean
        Dim varNumeroERP As String
        Dim varCNPJ As String
        Dim varDoc As String
        Dim varDataHora As Date
        Dim varChaveNF As String
        Dim varChaveNFe As String
        Dim varArquivo_XML As String


        Dim varTiporeListagem As String = "PN"
        Dim objSQLWeb As New System.Xml.XmlDocument()
        Dim varNoItemRet As System.Xml.XmlNode
        Dim varSitCodigo As String
        Dim varSitDescrisao As String
        Dim varSitErro As String

        Dim vaii As Integer

        ' The file may still be locked by its writer, so loading is tried up to six times, half a
        ' second apart. If every attempt fails, the document stays empty and the node lookup below
        ' finds nothing.
        For vaii = 0 To 5
            Try
                objSQLWeb.Load(varArquivoXML)
            Catch ex As Exception
                System.Windows.Forms.Application.DoEvents()
                System.Threading.Thread.Sleep(500)
                GoTo Continua
            End Try
            Exit For
Continua:
        Next

        varNoItemRet = objSQLWeb.SelectSingleNode("/Documento/Situacao")

        If IsNothing(varNoItemRet) Then
            Return False
        End If

        varSitCodigo = varNoItemRet.Item("SitCodigo").InnerText
        varSitDescrisao = varNoItemRet.Item("SitDescricao").InnerText
        varSitErro = ""

        If varSitCodigo <> "100" Then
            Dim varExcluir As Boolean = False
            ' Codes 105 (pending) and 108 or 109 (contingency) hold the operator for about six
            ' seconds with a status message, then return False like the other codes.
            If varSitCodigo = "105" Then
                'cStat = 105 - Com certeza o retorno devera ficar aguardando com STATUS = 5
                varExcluir = True
                For vaii = 0 To 5
                    LblStatus.Text = "Documento pendente ... " & CStr(Date.Now)
                    AFuncoes.TempoMilisec(1000, False)
                    System.Windows.Forms.Application.DoEvents()
                Next
            End If

            If varSitCodigo = "108" Or varSitCodigo = "109" Then
                varExcluir = True
                For vaii = 0 To 5
                    LblStatus.Text = "Fazenda em contigência ... " & CStr(Date.Now)
                    AFuncoes.TempoMilisec(1000, False)
                    System.Windows.Forms.Application.DoEvents()
                Next
            End If

            If varSitCodigo = "204" Then
                varExcluir = True
            End If

            If varSitCodigo = "205" Then
                varExcluir = True
            End If

            If varSitCodigo = "539" Then
                vsNFe.Visible = True
                varExcluir = True
            End If


            LblStatus.Text = ""
            Return False


        Else
            'Documento OK
            'tRETORNO DO WEB SERVICE
            If varTiporeListagem = "5" Then
                varNoItemRet = objSQLWeb.SelectSingleNode("/Documento/CaminhoArquivos")
            Else
                varNoItemRet = objSQLWeb.SelectSingleNode("/Documento")
            End If

            varSitErro = varNoItemRet.Item("CaminhoXML").InnerText
            varArquivo_XML = varSitErro

            Fiscal_NFe.XML_DadosNF(varArquivo_XML, varDataHora, varNumeroERP, varChaveNF, varChaveNFe, "", varDoc, varCNPJ, "", "", "", "", "")

            ' Both sides are reduced to digits, and the numbers are compared as numbers, so 000123
            ' matches 123.
            If AFuncoes.Somente_Numero(varCNPJ) = AFuncoes.Somente_Numero(txtCPF.Text) And varNumeroERP * 1 = LblNumeroDoc.Text * 1 Then
                Return True
            Else
                Return False
            End If
        End If


    End Function

    ''' <summary>
    ''' Consults SEFAZ about a number reported as duplicated and files the answer under the
    ''' NFe-PatchSave folder. When the answer matches this sale, it also updates the number, key and
    ''' status of the stored VendaC row.
    ''' </summary>
    Private Sub Trata_Duplicidade(varNumeroNFDp As String)
        Dim varVGPastaOfflineXML As String = BancoDados.Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")

        Dim varXMLSigla As String = "NFe"

        Dim varArquivoConsultaXML As String = "Consulta-" & varNumeroNFDp & ".xml"

        LogNFeTXT("Duplicidade-539-Gerar Consulta (Nuvem)", varNumeroNFDp, "0")
        Fiscal_NFe.Gera_Consulta_NFeNum(varNumeroNFDp, "", "", "")

        Dim varTime As Integer = 30
        Dim varDataInicio As Date
        Dim varRetornoxError As Boolean


Verifica_Retorno:

        ' Waits for the consultation answer with a limit of 30. Only codes 100, 101 and 110 go on;
        ' any other code, or no answer, leaves everything untouched.
        If Fiscal_NFe.Verifica_Retorno(varNumeroNFDp, varTime, varArquivoConsultaXML, "", Fiscal_NFe.varNFeCodigoRetorno, "", True, "", "") = True Then

            LogNFeTXT("Duplicidade-539-Retorno : " & Fiscal_NFe.varNFeCodigoRetorno, varNumeroNFDp, "0")
            If Fiscal_NFe.varNFeCodigoRetorno <> "100" And Fiscal_NFe.varNFeCodigoRetorno <> "101" And Fiscal_NFe.varNFeCodigoRetorno <> "110" Then
                Exit Sub
            End If

        Else

            Exit Sub
        End If

        Dim varNumeroERP As String
        Dim varDoc As String
        Dim varChaveNFe As String

        Dim varNomeArquivo As String = varArquivoConsultaXML
        Dim varArquivoConsultaXML2 As String = varDataInicio
        Dim varProtocolo As String
        Dim varSefazChaveAut As String

        Fiscal_NFe.XML_DadosNF(varNomeArquivo, varArquivoConsultaXML2, varNumeroERP, varDoc, varChaveNFe, "", varSefazChaveAut, varProtocolo, "", "", "", "", "")
        varDataInicio = varArquivoConsultaXML2


        LblStatus.Text = "Guardando cópia de sua NF-e ..."
        System.Windows.Forms.Application.DoEvents()

        Try
            ' Folders follow the yyyy-MM pattern of the answer's date, then the NFe type. MkDir
            ' failures, such as a folder that already exists, are ignored.
            MkDir(Path_Local(varVGPastaOfflineXML & "\" & Format(varDataInicio, "yyyy-MM")))
        Catch ex As Exception

        End Try
        Try
            MkDir(Path_Local(varVGPastaOfflineXML & "\" & Format(varDataInicio, "yyyy-MM") & "\" & varXMLSigla))
        Catch ex As Exception

        End Try


        Try

            Dim varXMLName As String
            ' The number is padded to six digits, so 123 gives NFe-000123- plus the document value
            ' plus .xml. Code 101 turns the prefix into Cancel and 110 into CancelD. A failed copy
            ' is reported, but the database step still runs.
            varXMLName = varXMLSigla & "-" & Format(varNumeroERP * 1, "000000") & "-" & varDoc & ".xml"

            If Fiscal_NFe.varNFeCodigoRetorno = "101" Then
                varXMLName = varXMLName.Replace(varXMLSigla, "Cancel")
            End If
            If Fiscal_NFe.varNFeCodigoRetorno = "110" Then
                varXMLName = varXMLName.Replace(varXMLSigla, "CancelD")
            End If

            FileCopy(varArquivoConsultaXML, varVGPastaOfflineXML & "\" & Format(varDataInicio, "yyyy-MM") & "\" & varXMLSigla & "\" & varXMLName)

        Catch ex As Exception
            MsgBox("Não foi possível copiar os arquivos desta NF-e para o caminho." & vbCrLf & varVGPastaOfflineXML & vbCrLf & ex.Message, vbCritical, "Aviso")
        End Try

        ' The stored sale changes only when the digits of the two values read from the answer
        ' equal those of txtCPF and lblTotalFinal. Otherwise a log line records the mismatch.
        If AFuncoes.Somente_Numero(varProtocolo) = AFuncoes.Somente_Numero(txtCPF.Text) And AFuncoes.Somente_Numero(varSefazChaveAut) = AFuncoes.Somente_Numero(lblTotalFinal.Text) Then

            LogNFeTXT("Duplicidade-539-Comparou = " & varProtocolo, varNumeroNFDp, "0")

            Dim varNF As String
            ' The lookup uses the number padded to six digits, so 123 becomes 000123. The command
            ' builder supplies the UPDATE that saves the first matching row.
            varNF = Format(varNumeroNFDp * 1, "000000")


            Dim vSQL As String = "Select * from VendaC Where N_NFe = @N_NFe;"
            Dim cmd As New MySql.Data.MySqlClient.MySqlDataAdapter(vSQL, BancoDados.ADOCom)
            cmd.SelectCommand.Parameters.AddWithValue("@N_NFe", varNF)
            Dim dttb As New DataTable
            Dim DALCommands As New MySql.Data.MySqlClient.MySqlCommandBuilder(cmd)
            cmd.Fill(dttb)

            If dttb.Rows.Count > 0 Then

                LogNFeTXT("Duplicidade-539-Encontrou VendaC : OK", varNumeroNFDp, "0")
                Dim row As DataRow = dttb.Rows(0)

                ' The number is written back as received, and the key from the answer replaces the
                ' stored one.
                row("N_NFe") = varNumeroNFDp

                row("N_ChaveNFe") = varChaveNFe
                ' 110 (uso denegado) marks the sale denied and 101 cancelled; only 100 marks it
                ' authorised.
                If Fiscal_NFe.varNFeCodigoRetorno = "110" Then
                    row("Situacao") = "5"
                ElseIf Fiscal_NFe.varNFeCodigoRetorno = "101" Then
                    row("Situacao") = "2"
                Else

                    row("Situacao") = "1"

                End If

                DALCommands.GetUpdateCommand()
                cmd.Update(dttb)

            Else
                LogNFeTXT("Duplicidade-539-Nao encontrou vendaC Original", varNumeroNFDp, "0")
            End If

        Else
            LogNFeTXT("Duplicidade-539-Comparou <> " & varProtocolo, varNumeroNFDp, "0")

        End If

    End Sub


    ''' <summary>
    ''' Appends one line, made of time, step, number and extra joined by dashes, to Nfe-Log.TXT in
    ''' the application folder. The file is opened, flushed and closed on each call, so each line is
    ''' on disk when the call returns.
    ''' </summary>
    Private Sub LogNFeTXT(varEtapa As String, varNFe As String, varTempoEspera As String)

        Dim varArquivoLogTXT As String = AFuncoes.App_Path & "\Nfe-Log.TXT"

        Dim wSW As System.IO.StreamWriter = System.IO.File.AppendText(varArquivoLogTXT)
        Dim varLinha As String = Date.Now & " - " & varEtapa & " - " & varNFe & " - " & varTempoEspera

        wSW.Write(varLinha & vbCrLf)

        wSW.Flush()
        wSW.Close()
    End Sub

#End Region


End Class
