Imports System.IO
Imports System.Xml
Imports MySql.Data.MySqlClient

Partial Public Class f_NotasFiscais
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Formats the date as four-digit year, two-digit month and two-digit day joined by hyphens,
    ''' the text form MySQL accepts for DATE values; the time part is dropped.
    ''' </summary>
    Private Function DataMySQL(ByVal varData As Date) As String
        Return Format(varData, "yyyy-MM-dd")
    End Function

    '##########################################################################################################################################
    '#  GERAL                                                                                                                                 #
    '##########################################################################################################################################

    Private Sub cboTipoNF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoNF.SelectedIndexChanged
        ' O Load escolhe o índice antes de conferir o acesso; a lista só é lida depois da tela aberta.
        If varShow = True Then Exit Sub
        Processa_VendasG()
    End Sub

    Private Sub grdDet_SelectionChanged(sender As Object, e As EventArgs) Handles grdDet.SelectionChanged
        ' CurrentRow is Nothing when the grid is empty or has just been rebound, so the cells
        ' below are not read in that case.
        If IsNothing(grdDet.CurrentRow) Then Exit Sub
        Dim r As DataGridViewRow = grdDet.CurrentRow
        lblChave.Text = r.Cells("DocChave").FormattedValue.ToString
        ' O cancelamento interno vale para operações não canceladas e não autorizadas pela SEFAZ.
        Dim varCancelaLocal As Boolean = r.Cells("Situacao").FormattedValue.ToString <> "2" And r.Cells("RetornoSefaz").FormattedValue.ToString <> "100"
        ' The button and its label always share one visibility. For example, Situacao "1" with
        ' return "204" shows both, while Situacao "2" or return "100" hides both.
        cmdCancelExtra.Visible = varCancelaLocal
        LblCancelLocal.Visible = varCancelaLocal
        ' Reimpressão e contabilidade valem para a linha com documento fiscal; o e-mail, quando o cliente tem e-mail.
        Dim varDocumento As Boolean = r.Cells("NFe").FormattedValue.ToString <> "" Or r.Cells("CupomFiscal").FormattedValue.ToString <> "" Or r.Cells("RPS").FormattedValue.ToString <> ""
        cmdImprimir.Visible = varDocumento
        ' The e-mail button only needs a non-blank address here; cmdEmail_Click checks that the
        ' address is valid before sending.
        cmdEmail.Visible = varDocumento And r.Cells("Email").FormattedValue.ToString <> ""
        cmdContabilidade.Visible = varDocumento
    End Sub

    Private Sub grdDet_Sorted(sender As Object, e As EventArgs) Handles grdDet.Sorted
        ' A ordenação refaz as linhas, então ícones e cores são pintados de novo.
        PintaGrd()
    End Sub

    Private Sub grdDet_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdDet.CellContentClick
        ' A click on the header row arrives with RowIndex -1, which has no document to open.
        If e.RowIndex < 0 Then Exit Sub
        ' Columns are matched by name, so moving them in the designer does not change which action
        ' runs.
        Dim varColuna As String = grdDet.Columns(e.ColumnIndex).Name
        If varColuna = "PDF" Then Abre_Arquivo_Doc(e.RowIndex, "pdf")
        If varColuna = "XML" Then Abre_Arquivo_Doc(e.RowIndex, "xml")
        If varColuna = "colSite" Then
            ' A chave vai para a área de transferência para ser colada na consulta do portal.
            Dim varChave As String = Somente_Numero(grdDet.Rows(e.RowIndex).Cells("DocChave").FormattedValue.ToString)
            ' Clipboard.SetText throws on an empty string, so a row with no key neither copies
            ' anything nor opens the portal.
            If varChave = "" Then Exit Sub
            Clipboard.SetText(varChave)
            Process.Start("https://www.nfe.fazenda.gov.br/portal/consultaRecaptcha.aspx")
        End If
    End Sub

    ''' <summary>
    ''' Cópia guardada do documento da linha: &lt;NFe-PatchSave&gt;\yyyy-MM\&lt;tipo&gt;\&lt;tipo&gt;-&lt;número&gt;-*.ext,
    ''' o nome dado pelas rotinas que guardam as cópias. Devolve "" quando não há cópia.
    ''' </summary>
    Private Function Arquivo_Doc(ByVal varLinha As Integer, ByVal varExtensao As String) As String
        Dim r As DataGridViewRow = grdDet.Rows(varLinha)
        ' Coupon is the fallback. An NFe number wins over an RPS, and an RPS wins over a coupon,
        ' so a row with both NFe and coupon is looked up under NFe.
        Dim varTipo As String = "NFCe"
        Dim varNumero As String = r.Cells("CupomFiscal").FormattedValue.ToString
        If r.Cells("NFe").FormattedValue.ToString <> "" Then
            varTipo = "NFe"
            varNumero = r.Cells("NFe").FormattedValue.ToString
        ElseIf r.Cells("RPS").FormattedValue.ToString <> "" Then
            varTipo = "NFSe"
            varNumero = r.Cells("RPS").FormattedValue.ToString
        End If
        ' Both checks are needed before the conversions below: varNumero * 1 and CDate fail on
        ' non-numeric or non-date text.
        If Not IsNumeric(varNumero) Or Not IsDate(r.Cells("Data").FormattedValue) Then Return ""

        ' The folder is the configured root, then the month of the row's Data, then the document
        ' type, the same layout cmdConfereNFe and cmdEnviar read.
        Dim varPasta As String = Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "") & "\" & Format(CDate(r.Cells("Data").FormattedValue), "yyyy-MM") & "\" & varTipo
        If Not Directory.Exists(Path_Local(varPasta)) Then Return ""
        ' As telas de venda guardam o PDF como .PDF: a extensão é comparada sem distinguir maiúsculas.
        For Each varArquivo As String In Directory.GetFiles(Path_Local(varPasta), varTipo & "-" & Format(varNumero * 1, "000000") & "-*")
            ' GetExtension includes the dot, so ".PDF" becomes ".pdf" and matches the "pdf"
            ' request.
            If LCase(Path.GetExtension(varArquivo)) = "." & varExtensao Then Return varArquivo
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Shared by the PDF/XML grid columns and the print button. A missing copy only shows a notice,
    ''' and nothing is opened.
    ''' </summary>
    Private Sub Abre_Arquivo_Doc(ByVal varLinha As Integer, ByVal varExtensao As String)
        Dim varArquivo As String = Arquivo_Doc(varLinha, varExtensao)
        If varArquivo = "" Then
            MsgBox("Cópia do documento não encontrada.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        If varExtensao = "pdf" Then
            PDF_Open(varArquivo)
        Else
            Abre_Documento(varArquivo)
        End If
    End Sub

    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click
        If IsNothing(grdDet.CurrentRow) Then Exit Sub
        ' Uses the same lookup as the PDF column, so printing means opening the saved PDF copy of
        ' the current row.
        Abre_Arquivo_Doc(grdDet.CurrentRow.Index, "pdf")
    End Sub

    Private Sub cmdImprimirG_Click(sender As Object, e As EventArgs) Handles cmdImprimirG.Click
        ' Works on the form as a whole with the HTML template under the application folder, so it
        ' does not depend on the selected row.
        Af_PDF.GeraPDF(Me, App_Path() & "\Relatorios\Fiscal\PDF-NotasFiscais.html", True)
    End Sub

    Private Sub cmdEmail_Click(sender As Object, e As EventArgs) Handles cmdEmail.Click
        If IsNothing(grdDet.CurrentRow) Then Exit Sub
        Dim varEmail As String = grdDet.CurrentRow.Cells("Email").FormattedValue.ToString
        ' Visibility of this button only required a non-blank address, so malformed addresses are
        ' caught here.
        If Verifica_Email(varEmail) = False Then
            MsgBox("E-mail do cliente inválido.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        ' The XML is required and the PDF is optional. Without an XML nothing is sent, even if a
        ' PDF exists.
        Dim varXML As String = Arquivo_Doc(grdDet.CurrentRow.Index, "xml")
        If varXML = "" Then
            MsgBox("Cópia do documento não encontrada.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        Dim varAnexos As String = varXML
        Dim varPDF As String = Arquivo_Doc(grdDet.CurrentRow.Index, "pdf")
        ' Attachments go as one string separated by ";", the same form cmdEnviar_Click builds with
        ' String.Join.
        If varPDF <> "" Then varAnexos &= ";" & varPDF

        LblStatus.Text = "Enviando e-mail ..."
        ' Lets the status label repaint before the send call blocks the UI thread.
        Application.DoEvents()
        If Email_EnviarGmail(varEmail, "Documento fiscal - " & varVG_Empresa.NomeFantasia, "Segue o documento fiscal emitido por " & varVG_Empresa.NomeFantasia & ".", varAnexos) Then
            LblStatus.Text = "E-mail enviado. " & Date.Now
        Else
            LblStatus.Text = "Não foi possível enviar o e-mail."
        End If
    End Sub

    Private Sub cmdOperacaoFind_Click(sender As Object, e As EventArgs) Handles cmdOperacaoFind.Click
        ' Show comes first, then varTela is set, so the search form can tell which screen to
        ' return its choice to.
        f_Operacoes_Find.Show()
        f_Operacoes_Find.varTela = "NotasEmitidas"
        f_Operacoes_Find.Select()
    End Sub

    Public Sub Procura_Operacao()
        lblOperacao.Text = ""
        ' An empty code clears the operation filter: the list is reloaded with no lookup.
        If lblCodigoOperacao.Text = "" Then Processa_VendasG() : Exit Sub
        ' Numeric codes are padded to three digits, so "7" becomes "007" before the query.
        ' Non-numeric text is searched as typed.
        If IsNumeric(lblCodigoOperacao.Text) Then lblCodigoOperacao.Text = Format(lblCodigoOperacao.Text * 1, "000")

        Dim comMR As New MySqlDataAdapter("Select * from operacoes Where Codigo = @Codigo;", ADOCom)
        comMR.SelectCommand.Parameters.AddWithValue("@Codigo", lblCodigoOperacao.Text)
        Dim tbMR As New DataTable
        comMR.Fill(tbMR)
        ' With no matching operation the description stays blank, but the list is still reloaded
        ' with the code as typed.
        If tbMR.Rows.Count > 0 Then lblOperacao.Text = tbMR.Rows(0)("Descricao").ToString

        Processa_VendasG()
    End Sub

    '##########################################################################################################################################
    '#  BAIXAR / CONFERIR                                                                                                                     #
    '##########################################################################################################################################

    Private Sub cboTipoB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoB.SelectedIndexChanged
        ' "por Mês" pede o mês de referência; os demais tipos, a numeração.
        If cboTipoB.Text = "por Mês" Then
            ' Tab 1 holds the month picker and tab 0 the number fields.
            tabTipoConsulta.SelectedIndex = 1
        Else
            tabTipoConsulta.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Baixa o retorno da SEFAZ de cada NF-e / NFC-e do mês (yyyyMM) ainda sem autorização gravada.
    ''' </summary>
    Private Sub Baixar_Notas_Mes(ByVal varAnoMes As String)
        ' DataIND is compared by its first six characters, so a yyyyMMdd value matches when it
        ' starts with varAnoMes. The "is null" branch is needed because "<> '100'" is never true
        ' for NULL codes.
        Dim varSQL As String = "Select Id_Chave, N_NFe, N_CupomFiscal, NumeroSerie from VendaC Where CodigoLoja = @CodigoLoja and mid(DataIND, 1, 6) = @AnoMes" _
            & " and (N_NFe <> '' or N_CupomFiscal <> '') and (CodigoRetornoSefaz <> '100' or CodigoRetornoSefaz is null) Order by DataIND, HoraTXT"
        Dim da As New MySqlDataAdapter(varSQL, ADOCom)
        ' Appending "" turns a Nothing store code into an empty string for the parameter.
        da.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja & "")
        da.SelectCommand.Parameters.AddWithValue("@AnoMes", varAnoMes)
        Dim dt As New DataTable
        da.Fill(dt)

        ' Before each Baixa_Nuvem call, the type combo and number box are set from the sale. NF-e
        ' uses the plain number and NFC-e uses "coupon.series", for example "000123.1".
        For Each r As DataRow In dt.Rows
            If r("N_NFe").ToString <> "" Then
                cboTipoB.SelectedIndex = 0
                txtNumeroIni.Text = r("N_NFe").ToString
            Else
                cboTipoB.SelectedIndex = 1
                txtNumeroIni.Text = r("N_CupomFiscal").ToString & "." & r("NumeroSerie").ToString
            End If
            Baixa_Nuvem(r("Id_Chave").ToString, False)
        Next
    End Sub

    ''' <summary>
    ''' Confere as cópias guardadas do mês contra as vendas: cada XML de &lt;NFe-PatchSave&gt;\yyyy-MM\NFe e
    ''' \NFCe atualiza a venda que já existe, sem incluir documentos novos.
    ''' </summary>
    Private Sub cmdConfereNFe_Click(sender As Object, e As EventArgs) Handles cmdConfereNFe.Click
        ' An empty root folder means copies are not being saved, so there is nothing to compare.
        Dim varPasta As String = Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        If varPasta = "" Then
            MsgBox("Seu sistema não está configurado para guardar os XMLs.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        For Each varTipo As String In {"NFe", "NFCe"}
            ' The month comes from cmdMesAno, and the NFe and NFCe folders are scanned in turn. A
            ' missing folder is skipped rather than treated as an error.
            Dim varDir As String = varPasta & "\" & Format(cmdMesAno.Value, "yyyy-MM") & "\" & varTipo
            If Not Directory.Exists(Path_Local(varDir)) Then Continue For
            For Each varArquivo As String In Directory.GetFiles(Path_Local(varDir), "*.xml")
                Verifica_XML_BD(varArquivo, False, False)
            Next
        Next
        LblStatus.Text = "Conferência realizada. " & Date.Now
    End Sub

    ''' <summary>
    ''' Lê uma NFS-e (leiaute ABRASF) guardada e grava na venda do RPS o número da nota, o código
    ''' de verificação e a situação; arquivos de cancelamento marcam a venda como cancelada.
    ''' </summary>
    Private Sub Verifica_XMLNFSe_BD(ByVal varArquivoXML As String)
        Dim xmlDoc As New XmlDocument
        xmlDoc.Load(varArquivoXML)
        ' local-name() ignores namespaces, so the same paths work whether or not the file declares
        ' the ABRASF namespace or prefixes.
        Dim nodeNFSe As XmlNode = xmlDoc.SelectSingleNode("//*[local-name()='InfNfse']")
        If IsNothing(nodeNFSe) Then Exit Sub
        Dim nodeNumero As XmlNode = nodeNFSe.SelectSingleNode("*[local-name()='Numero']")
        Dim nodeCodigo As XmlNode = nodeNFSe.SelectSingleNode("*[local-name()='CodigoVerificacao']")
        Dim nodeRPS As XmlNode = nodeNFSe.SelectSingleNode(".//*[local-name()='IdentificacaoRps']/*[local-name()='Numero']")
        ' The note number and the RPS number are both required, and the RPS must be numeric for
        ' the * 1 padding below.
        If IsNothing(nodeNumero) Or IsNothing(nodeRPS) Then Exit Sub
        If Not IsNumeric(nodeRPS.InnerText) Then Exit Sub

        Dim varSituacaoNF As String = "00"
        ' Cancellation is detected only from the file name. Any path containing "cancel" in any
        ' case sets "02".
        If InStr(LCase(varArquivoXML), "cancel") Then varSituacaoNF = "02"

        ' The return code is set to 100 for both issued and cancelled notes. Situacao changes to
        ' '2' only for cancellations. Every VendaC row with that N_RPS is updated, with no store
        ' filter.
        Dim comando As New MySqlCommand("Update VendaC set N_NFServico = @NFServico, NProtocoloSEFAZ = @Codigo, SituacaoNF = @SituacaoNF, Situacao = if(@SituacaoNF = '02', '2', Situacao), CodigoRetornoSefaz = '100', DataRetornoSefaz = @Data Where N_RPS = @RPS", ADOCom)
        comando.Parameters.AddWithValue("@NFServico", nodeNumero.InnerText)
        comando.Parameters.AddWithValue("@Codigo", If(IsNothing(nodeCodigo), "", nodeCodigo.InnerText))
        comando.Parameters.AddWithValue("@SituacaoNF", varSituacaoNF)
        comando.Parameters.AddWithValue("@Data", Date.Now)
        ' The RPS is padded to six digits, for example "45" to "000045", so only N_RPS values
        ' stored in that form are matched.
        comando.Parameters.AddWithValue("@RPS", Format(nodeRPS.InnerText * 1, "000000"))
        comando.ExecuteNonQuery()
    End Sub

    '##########################################################################################################################################
    '#  CONTABILIDADE                                                                                                                         #
    '##########################################################################################################################################

    Private Sub cmdContabilidade_Click(sender As Object, e As EventArgs) Handles cmdContabilidade.Click
        ' Tab 3 is the accounting page and tabIC tab 0 its sending view. Tab 1 is the settings
        ' view opened by cmdConfig.
        tab1.SelectedIndex = 3
        tabIC.SelectedIndex = 0
    End Sub

    Private Sub cmdConfig_Click(sender As Object, e As EventArgs) Handles cmdConfig.Click
        ' Loads the stored values each time the settings view opens, so unsaved edits from a
        ' previous visit are discarded.
        txtEmailEC.Text = Config_VeltaTia("Email-Contador", "", False, False, "*", "")
        LblCaminhoNFe.Text = Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        tabIC.SelectedIndex = 1
    End Sub

    Private Sub cmdFindFolder_Click(sender As Object, e As EventArgs) Handles cmdFindFolder.Click
        ' Cancelling the dialog keeps the current path.
        If fbd.ShowDialog() = Windows.Forms.DialogResult.OK Then LblCaminhoNFe.Text = fbd.SelectedPath
    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles cmdGravar.Click
        ' A blank address is accepted and saved, which clears the accountant e-mail. Only
        ' non-blank text must be valid.
        If txtEmailEC.Text <> "" And Verifica_Email(txtEmailEC.Text) = False Then
            MsgBox("E-mail do escritório contábil inválido.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        ' Writes pass the value with the fourth argument True, while the reads in this form pass
        ' "" with False.
        Config_VeltaTia("Email-Contador", txtEmailEC.Text, False, True, "*", "")
        Config_VeltaTia("NFe-PatchSave", LblCaminhoNFe.Text, False, True, "*", "")
        tabIC.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Envia ao escritório contábil os XMLs guardados no mês de referência.
    ''' </summary>
    Private Sub cmdEnviar_Click(sender As Object, e As EventArgs) Handles cmdEnviar.Click
        Dim varEmail As String = Config_VeltaTia("Email-Contador", "", False, False, "*", "")
        ' A blank or invalid stored address sends the user to the settings view instead of
        ' sending.
        If Verifica_Email(varEmail) = False Then
            MsgBox("Configure o e-mail do escritório contábil.", MsgBoxStyle.Information, "Aviso")
            tabIC.SelectedIndex = 1
            Exit Sub
        End If
        ' Ends with a backslash so "NFe" or "NFCe" can be appended for each checked type.
        Dim varPasta As String = Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "") & "\" & Format(cmdDataIC.Value, "yyyy-MM") & "\"
        Dim varAnexos As New List(Of String)
        ' Only XML files are attached. A checked type whose month folder does not exist adds
        ' nothing.
        If chkNFeEmitidas.Checked And Directory.Exists(Path_Local(varPasta & "NFe")) Then varAnexos.AddRange(Directory.GetFiles(Path_Local(varPasta & "NFe"), "*.xml"))
        If chkNFCeEmitidas.Checked And Directory.Exists(Path_Local(varPasta & "NFCe")) Then varAnexos.AddRange(Directory.GetFiles(Path_Local(varPasta & "NFCe"), "*.xml"))
        If varAnexos.Count = 0 Then
            MsgBox("Nenhum documento encontrado para o mês de referência.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        LblStatus.Text = "Enviando documentos para contabilidade ..."
        Application.DoEvents()
        ' Subject and body carry the reference month as MM/yyyy, and the files go as one
        ' ";"-separated attachment string.
        If Email_EnviarGmail(varEmail, "Documentos fiscais " & Format(cmdDataIC.Value, "MM/yyyy") & " - " & varVG_Empresa.NomeFantasia, "Documentos fiscais emitidos em " & Format(cmdDataIC.Value, "MM/yyyy") & ".", String.Join(";", varAnexos)) Then
            LblStatus.Text = "Documentos enviados. " & Date.Now
        Else
            LblStatus.Text = "Não foi possível enviar os documentos."
        End If
    End Sub

    '##########################################################################################################################################
    '#  MANIFESTO                                                                                                                             #
    '##########################################################################################################################################

    Private Sub cmdManifestoNFe_Click(sender As Object, e As EventArgs) Handles cmdManifestoNFe.Click
        ' An NF-e access key has 44 digits, so the digit count of the typed key is checked. The
        ' raw text box value is what gets passed on.
        If Len(Somente_Numero(txtChaveNFe.Text)) <> 44 Then
            MsgBox("Chave da NF-e inválida.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        Fiscal_NFe.Gera_Manifesto_NFe(varVG_Empresa.CNPJ, txtNFe.Text, txtSerie.Text, txtChaveNFe.Text)
        LblStatus.Text = "Manifesto enviado : " & txtNFe.Text & "  " & Date.Now
    End Sub

    '##########################################################################################################################################
    '#  REDUÇÃO Z                                                                                                                             #
    '##########################################################################################################################################

    ''' <summary>
    ''' Consulta os documentos emitidos por frações de tempo, a partir de cmdDataZ, até o dia de
    ''' cmdDataZFim, no máximo LblProximos frações por vez, e importa o retorno. cmdDataZ avança a
    ''' cada fração, assim um novo clique continua de onde parou.
    ''' </summary>
    Private Sub cmdZ_Click(sender As Object, e As EventArgs) Handles cmdZ.Click
        ' Val reads the leading number of the combo text, so "15 min" gives 15. Text with no
        ' leading number gives 0, and then nothing runs.
        Dim varMinutos As Integer = Val(cboFracao.Text)
        If varMinutos <= 0 Then Exit Sub
        ' Clears any stop left from a previous run. The button is then disabled so DoEvents cannot
        ' start a second loop.
        varInterromperZ = False
        cmdZ.Enabled = False

        ' LblProximos caps how many fractions one click processes. For example, 4 fractions of 30
        ' minutes from 10:00 end with cmdDataZ at 12:00.
        For varFracao As Integer = 1 To LblProximos.Text * 1
            ' The stop flag is set by cmdPararZ while DoEvents runs and is checked only here, so
            ' the current fraction finishes both types. Only dates are compared, so fractions run
            ' until cmdDataZ passes midnight of the end day.
            If varInterromperZ Or cmdDataZ.Value.Date > cmdDataZFim.Value.Date Then Exit For
            For Each varTipo As String In {"NFe", "NFCe"}
                If varTipo = "NFe" And Not chkZNFe.Checked Then Continue For
                If varTipo = "NFCe" And Not chkZNFCe.Checked Then Continue For

                LblStatus.Text = "Consultando " & varTipo & " : " & Format(cmdDataZ.Value, "dd/MM/yyyy HH:mm")
                Application.DoEvents()
                ' Clears the working files before each query so an older reply is not read as this
                ' one.
                Fiscal_NFe.Limpa_Migrate(True, True)
                Fiscal_NFe.Gera_Consulta_DataHora(cmdDataZ.Value, varMinutos, varTipo)

                Dim varNumero As String = ""
                ' The reply file name carries the fraction start to the second, so each fraction
                ' and type expects its own name.
                Dim varXML As String = "Consulta-" & Format(cmdDataZ.Value, "yyyyMMddHHmmss") & ".xml"
                Dim varArquivo As String = ""
                ' The reply is imported only when the check succeeds and the returned file exists;
                ' otherwise the fraction is simply passed over.
                If Fiscal_NFe.Verifica_Retorno(varNumero, 30, varXML, "nuvem", varNFeCodigoRetorno, varArquivo, False) = True Then
                    If varArquivo <> "" AndAlso File.Exists(Path_Local(varArquivo)) Then Verifica_XML_BD(varArquivo, True, False)
                End If
            Next
            ' cmdDataZ advances once per fraction even when both types are unchecked or the query
            ' failed, so a new click resumes after it.
            cmdDataZ.Value = cmdDataZ.Value.AddMinutes(varMinutos)
        Next

        cmdZ.Enabled = True
        LblStatus.Text = "Redução Z : " & Format(cmdDataZ.Value, "dd/MM/yyyy HH:mm")
    End Sub

    Private Sub cmdPararZ_Click(sender As Object, e As EventArgs) Handles cmdPararZ.Click
        ' Only sets the flag; cmdZ_Click sees it at the start of its next fraction.
        varInterromperZ = True
    End Sub

    '##########################################################################################################################################
    '#  CONTINGÊNCIAS                                                                                                                         #
    '##########################################################################################################################################

    ''' <summary>
    ''' Lista as NFC-e emitidas em contingência no período; "Incluir autorizados" traz também as já
    ''' autorizadas.
    ''' </summary>
    Private Sub cmdAtualizaGeral_Click(sender As Object, e As EventArgs) Handles cmdAtualizaGeral.Click
        Dim varSQL As String = "Select VendaC.*, VendaC.MotivoCancelamento as MotivoCancelamento2 from VendaC Where CodigoLoja = @CodigoLoja and N_CupomFiscal <> ''" _
            & " and DataIND >= @DataIni and DataIND <= @DataFim"
        If chkContAutorizadas.Checked Then
            ' 'Contigencia' is matched with that exact spelling, the same literal used in the
            ' extract import.
            varSQL &= " and (SituacaoNF = 'CT' or N_ChaveNFCe = 'Contigencia' or CodigoRetornoSefaz = '100')"
        Else
            varSQL &= " and (SituacaoNF = 'CT' or N_ChaveNFCe = 'Contigencia') and (CodigoRetornoSefaz <> '100' or CodigoRetornoSefaz is null)"
        End If
        varSQL &= " Order by DataIND, HoraTXT"
        Dim da As New MySqlDataAdapter(varSQL, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja & "")
        ' Dates go as yyyyMMdd text, and fixed-width text compares in date order against DataIND.
        da.SelectCommand.Parameters.AddWithValue("@DataIni", Format(cmdContDataINI.Value, "yyyyMMdd"))
        da.SelectCommand.Parameters.AddWithValue("@DataFim", Format(cmdContDataFIM.Value, "yyyyMMdd"))
        Dim dt As New DataTable
        da.Fill(dt)
        grdContig.AutoGenerateColumns = False
        grdContig.DataSource = dt
        grdContig.Refresh()
        LblLoteStatus.Text = dt.Rows.Count & " documento(s)"
        ' Transmission is enabled only when the list has rows.
        cmdNotasLote50.Enabled = dt.Rows.Count > 0
    End Sub

    ''' <summary>
    ''' Transmite as contingências marcadas, no máximo 50 por vez.
    ''' </summary>
    Private Sub cmdNotasLote50_Click(sender As Object, e As EventArgs) Handles cmdNotasLote50.Click
        ' Both buttons stay disabled during the loop, because DoEvents would otherwise allow
        ' rebinding the grid or starting a second batch.
        cmdNotasLote50.Enabled = False
        cmdAtualizaGeral.Enabled = False
        Dim varEnviadas As Integer = 0
        For nLin As Integer = 0 To grdContig.Rows.Count - 1
            ' Every attempt counts toward the 50 limit, whether it succeeds or fails, so failures
            ' also use up the batch.
            If varEnviadas >= 50 Then Exit For
            If Not CBool(grdContig.Rows(nLin).Cells("Seleciona").FormattedValue) Then Continue For

            Dim varNumero As String = grdContig.Rows(nLin).Cells("N_CupomFiscal").FormattedValue.ToString
            Dim varSerie As String = grdContig.Rows(nLin).Cells("NumeroSerie").FormattedValue.ToString
            ' The number box gets the "coupon.series" form, as in the other NFC-e queries.
            txtNumeroIni.Text = varNumero & "." & varSerie
            LblLoteStatus.Text = "Transmitindo : " & txtNumeroIni.Text
            Application.DoEvents()

            Dim varRetornoCont As String = ""
            If Envia_Contigencia(varNumero, varSerie, varRetornoCont) Then
                ' A success is marked "100" and unchecked, so the next click moves on to the
                ' remaining checked rows.
                grdContig.Rows(nLin).Cells("Retorno").Value = "100"
                grdContig.Rows(nLin).Cells("Seleciona").Value = False
            Else
                ' A failure stays checked and shows its message in CtMensagem, so the next batch
                ' retries it.
                grdContig.Rows(nLin).Cells("CtMensagem").Value = varRetornoCont
            End If
            varEnviadas += 1
        Next
        LblLoteStatus.Text = "Lote transmitido : " & varEnviadas & "  " & Date.Now
        cmdNotasLote50.Enabled = True
        cmdAtualizaGeral.Enabled = True
    End Sub

End Class
