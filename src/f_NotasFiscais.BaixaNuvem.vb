' Downloads fiscal documents (NFe, NFCe, NFS-e) from the cloud service for this form, records
' their SEFAZ status and opens their PDFs. It also covers window chrome: minimizing, dragging by
' the title bar and a fade-in on activation. On load it sets up the pickers and the cash-register
' list, and it closes the form for users without consulting access. A download flows from
' cmdBaixar or the public Baixa_NuvemExec into Baixa_Nuvem. Baixa_Nuvem builds a query file name,
' waits on Verifica_Retorno, then writes the result to the shared varSEFAZ_* fields before each
' Grava_Atualizacao_SEFAZ call.
Imports MySql.Data.MySqlClient
Imports System.Xml
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography

Partial Public Class f_NotasFiscais
    Inherits System.Windows.Forms.Form

    Private Sub cmdMinimizar_Click(sender As System.Object, e As System.EventArgs) Handles cmdMinimizar.Click
        ' Hands the minimize to the shared Efect_Form helper rather than setting WindowState here.
        Efect_Form(Me, "Minimize", "D")
    End Sub

    Private Sub barTitulo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles barTitulo.MouseDown
        drag = True
        ' Stores the cursor offset from the form's top-left corner so MouseMove can keep that
        ' offset while dragging; drag stays True until MouseUp.
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub barTitulo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles barTitulo.MouseMove
        If drag Then
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub barTitulo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles barTitulo.MouseUp
        drag = False
    End Sub

    Private Sub f_NotasFiscais_Activated(sender As System.Object, e As System.EventArgs) Handles Me.Activated
        ' The fade-in runs on the first activation after varShow is set, or whenever the height
        ' differs from the expected value, and varShow is then reset.
        If varShow = True Or Me.Height <> 505 Then
            If varSistemaVersao <> "cusco" Then Efect_Form(Me, "OpacyON", "D")
            varShow = False
        End If

        ' The daily total label shows only for users with the CancelDocFiscal access right,
        ' checked again on every activation.
        LblTotalDia.Visible = Usuario_Acesso("CancelDocFiscal", 1, varSNO.N, "")
    End Sub

    Private Sub f_NotasFiscais_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If varVeltaTiaLocal Then
            chkContAutorizadas.Visible = True
        End If

        Skin_Form(Me, 4)

        ' One-pixel tab headers hide the tab strips, so pages are switched only in code, as
        ' cmdTabBaixar_Click does.
        Me.tab1.ItemSize = New Size(1, 1)
        Me.tabTipoConsulta.ItemSize = New Size(1, 1)
        Me.tabIC.ItemSize = New Size(1, 1)

        ' In test mode the company tax identifiers are replaced with fixed test values before any
        ' query is built.
        If f_Sobre.LblModo.Text = "Testes" Then
            varVG_Empresa.CNPJ = "11.222.333/0001-81"
            varVG_Empresa.InscricaoEstadual = "000/0000001"
        End If

        cboTipoNF.SelectedIndex = 0
        cboTipoB.SelectedIndex = 0

        cmdDataIC.Format = DateTimePickerFormat.Custom
        cmdDataIC.CustomFormat = "MMMM/yyyy"
        cmdDataIC.ShowUpDown = True
        ' The contingency start date defaults to three days before today.
        cmdContDataINI.Value = DateTime.Now.AddDays(-3)

        cmdMesAno.Format = DateTimePickerFormat.Custom
        cmdMesAno.CustomFormat = "MMMM/yyyy"
        cmdMesAno.ShowUpDown = True

        cmdDataPC.Format = DateTimePickerFormat.Custom
        cmdDataPC.CustomFormat = "MMMM/yyyy"
        cmdDataPC.ShowUpDown = True

        cboFracao.SelectedIndex = 1
        ' Shows the last used NFe number, one below the next one: a configured next number of
        ' "124" displays "000123".
        txtNumeroIni.Text = Format((Config_VeltaTia("NFe-ProximoNumero", "1", False, False, varVG_Empresa.CodigoLoja, "") * 1) - 1, "000000")
        LblCaminhoNFe.Text = Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")

        Me.ToolTip1.SetToolTip(Me.cmdAtualizaSefaz, "Verifica situação na Sefaz.")

        Carrega_Caixas()

        ' Users without ConsultaDocFiscais access get the form disposed; sales are only loaded
        ' when access is granted.
        If Usuario_Acesso("ConsultaDocFiscais", 1, varSNO.S, "") = False Then
            Me.Dispose()
        Else
            Processa_VendasG()
        End If

        ' The two extra document types are appended after the existing items, so index-based
        ' selections of the earlier items are unchanged.
        If Config_VeltaTia("EmiteFiscal-3s", "0", False, False, "*", "") = "1" Then
            cboTipoNF.Items.Add("Site Fazenda")
            cboTipoNF.Items.Add("Emissão 3ºs")
        End If
    End Sub

    Private Sub Carrega_Caixas()
        Dim SQL As String = ""
        SQL = "SELECT PDV FROM vendac" _
            & " WHERE dataoperacao > '" & DataMySQL(Date.Now.AddDays(-10)) & "'" _
            & " GROUP BY pdv ORDER BY pdv"
        Dim vTable = vgADOComLoc.FillTable(SQL)

        Me.cboCaixa.Items.Clear()

        cCombobox.AddItem(Me.cboCaixa, "(Todos)", "")

        For i As Integer = 0 To vTable.Rows.Count - 1
            cCombobox.AddItem(Me.cboCaixa, vTable.Rows(i)("PDV").ToString, vTable.Rows(i)("PDV").ToString)
        Next

        Dim vCaixa As String
        vCaixa = Config_VeltaTia("PDV-Caixa", "001", True, False, "*", "")

        cCombobox.SetIndex(Me.cboCaixa, vCaixa, 0)
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub Limpa_Tela()
        LimpaForm(Me, True, True, True, True)
    End Sub

    Private Sub cmdTabBaixar_Click(sender As Object, e As EventArgs) Handles cmdTabBaixar.Click
        ' Page 2 holds the download controls; the tab headers are hidden, so this button is the
        ' way to reach it.
        Me.tab1.SelectedIndex = 2
    End Sub

    Private Sub cmdBaixar_Click(sender As Object, e As EventArgs) Handles cmdBaixar.Click
        ' Passes no sale id, so the cancellation steps in Baixa_Nuvem get an empty id.
        Baixa_Nuvem("")
    End Sub

    ''' <summary>
    ''' Public entry for other forms: it sets the combos by index and the number field, then
    ''' downloads with printing off. For NFCe the series is appended after a dot, as "123.2", which
    ''' Baixa_Nuvem later splits into number and batch.
    ''' </summary>
    Public Sub Baixa_NuvemExec(varTipoDoc As String, varNumeroDoc As String, varSerie As String)
        If varTipoDoc = "NFCe" Then
            cboTipoNF.SelectedIndex = 0
            cboTipoB.SelectedIndex = 1
            txtNumeroIni.Text = varNumeroDoc
            txtNumeroIni.Text &= "." & varSerie
        End If

        If varTipoDoc = "NFe" Then
            cboTipoNF.SelectedIndex = 1
            cboTipoB.SelectedIndex = 0
            txtNumeroIni.Text = varNumeroDoc
        End If

        Baixa_Nuvem("", False)
    End Sub

    ''' <summary>
    ''' Resets the shared SEFAZ fields, checks that an XML folder is configured and normalizes the
    ''' typed number to six digits. It then builds the query file for the chosen type and waits for
    ''' the cloud return. After that it records the SEFAZ status, opens the PDF when varImprimir is
    ''' True and stores a copy of the XML.
    ''' </summary>
    Private Sub Baixa_Nuvem(varIdVencaC As String, Optional varImprimir As Boolean = True)
        ' These shared fields are set again below before each Grava_Atualizacao_SEFAZ call, which
        ' takes no arguments, so stale values from an earlier download would otherwise be kept.
        varSEFAZ_TipoDoc = ""
        varSEFAZ_Retorno = ""              '100, 101...
        varSEFAZ_Situacao = ""
        varSEFAZ_Mensagem = ""     'SEFAZ-1     Uso indevido.
        varSEFAZ_cNF = ""
        varSEFAZ_DataAutorizacao = ""
        varSEFAZ_chaveDFe = ""

        Dim varPathXMLs As String
        varPathXMLs = Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        ' Without a save folder nothing is downloaded, not even in month mode.
        If varPathXMLs = "" Then
            MsgBox("Seu sistema não está configurado para guardar os XMLs.", vbInformation, "Aviso")
            Exit Sub
        End If

        LblStatus.Text = "Baixando XML ... " & txtNumeroIni.Text
        Application.DoEvents()

        Limpa_Migrate(True, True)

        Dim varNumeroPadrao As String
        varNumeroPadrao = txtNumeroIni.Text
        ' A number with a series, as "123.2", keeps only the part before the dot, so it becomes
        ' "000123". Outside month mode, text that is not numeric or is empty makes the "* 1"
        ' conversion throw.
        If cboTipoB.Text <> "por Mês" AndAlso InStr(varNumeroPadrao, ".") Then varNumeroPadrao = Format((Mid(varNumeroPadrao, 1, InStr(varNumeroPadrao, ".") - 1) * 1), "000000")
        ' A plain number is padded the same way: "45" becomes "000045".
        If cboTipoB.Text <> "por Mês" Then varNumeroPadrao = Format((varNumeroPadrao * 1), "000000")

        Dim varXML As String
        Dim varArquivoPDF As String

        If cboTipoB.Text = "por Nota Fiscal" Then
            varXML = "Consulta-" & varNumeroPadrao & ".xml"

            Dim varChave As String
            Dim varCodigoNF As String
            Dim varData As String
            varChave = ""
            varCodigoNF = ""
            varData = ""
            If Me.tab1.SelectedIndex = 0 Then
                ' The current grid row must exist here; its key, code and date go into the query,
                ' and on other tabs they stay empty.
                varChave = Somente_Numero(Me.grdDet.Rows(Me.grdDet.CurrentRow.Index).Cells("DocChave").FormattedValue)
                varCodigoNF = Somente_Numero(Me.grdDet.Rows(Me.grdDet.CurrentRow.Index).Cells("DocCodigoNF").FormattedValue)
                varData = Me.grdDet.Rows(Me.grdDet.CurrentRow.Index).Cells("Data").FormattedValue
            End If
            Gera_Consulta_NFeNum(varNumeroPadrao, varCodigoNF, varData, varChave)

            Dim varLote As String
            varLote = "1"

            ' NFe always uses batch "1", so number 123 waits on "Cons-NFe-000123-1.xml".
            varXML = "Cons-NFe-" & varNumeroPadrao & "-" & varLote & ".xml"
        End If

        If cboTipoB.Text = "por Cupom Fiscal" Then
            varXML = "Consulta-" & varNumeroPadrao & ".xml"

            ' Left-pads the stored receipt numbers shorter than six digits, as "45" to "000045";
            ' longer values stay as they are. Quotes and backslashes in the typed number are doubled,
            ' so it cannot break the SQL string.
            Comando_SQL("update vendaC set n_Cupomfiscal = RIGHT(concat('000000',n_Cupomfiscal),6) where LENGTH(n_Cupomfiscal) < 6 and vendaC.n_Cupomfiscal like '" & Split(txtNumeroIni.Text, ".")(0).Replace("\", "\\").Replace("'", "''") & "%' ", False)

            Dim varChave As String
            Dim varCodigoNF As String
            Dim varData As String
            varChave = ""
            varCodigoNF = ""
            varData = ""
            ' As in the NFe branch, this reads the current grid row only on tab 0.
            If Me.tab1.SelectedIndex = 0 Then
                varChave = Somente_Numero(Me.grdDet.Rows(Me.grdDet.CurrentRow.Index).Cells("DocChave").FormattedValue)
                varCodigoNF = Somente_Numero(Me.grdDet.Rows(Me.grdDet.CurrentRow.Index).Cells("DocCodigoNF").FormattedValue)
                varData = Me.grdDet.Rows(Me.grdDet.CurrentRow.Index).Cells("Data").FormattedValue
            End If
            ' Unlike the NFe call, this passes the raw typed text, series included, and gives the
            ' key before the code.
            Gera_Consulta_NFCeNum(txtNumeroIni.Text, varChave, varCodigoNF, varData)

            Dim varLote As String
            varLote = "1"
            ' The batch is up to five characters after the dot: "123.2" gives batch "2" and the
            ' file "Cons-NFCe-000123-2.xml".
            If InStr(txtNumeroIni.Text, ".") Then varLote = Mid(txtNumeroIni.Text, InStr(txtNumeroIni.Text, ".") + 1, 5)

            varXML = "Cons-NFCe-" & varNumeroPadrao & "-" & varLote & ".xml"
        End If

        If cboTipoB.Text = "por NF Serviços" Then
            varXML = "Consulta-" & txtNumeroIni.Text & ".xml"

            Gera_Consulta_NFSeNum(txtNumeroIni.Text)
        End If


        ' Month mode hands off to Baixar_Notas_Mes with a "yyyyMM" value and returns before any
        ' status or log is written.
        If cboTipoB.Text = "por Mês" Then
            Baixar_Notas_Mes(Format(cmdMesAno.Value, "yyyyMM"))
            LblStatus.Text = "OK. Notas processadas."
            Exit Sub
        End If

        Dim varTipoDoc As String
        varTipoDoc = ""
        varSEFAZ_TipoDoc = ""
        If cboTipoB.Text = "por Nota Fiscal" Then
            varTipoDoc = "NFe"
            varSEFAZ_TipoDoc = "NFe"
        End If
        If cboTipoB.Text = "por Cupom Fiscal" Then
            varTipoDoc = "NFCe"
            varSEFAZ_TipoDoc = "NFCe"
        End If
        If cboTipoB.Text = "por NF Serviços" Then
            varTipoDoc = "NFSe"
            varSEFAZ_TipoDoc = "NFSe"
        End If

        ' The attempt is logged before any wait, so a log entry exists even if no return arrives.
        Grava_Log_M("Nuvem-Baixar", varTipoDoc, txtNumeroIni.Text, "Enviando..")

        If varTipoDoc <> "" Then
            Dim varFileZip As String
            Dim varFileXML As String
            varFileZip = ""

            Dim varIntervalo As Integer
            Dim varMigrate As String
            Dim varMensagem As String
            Dim varVenData As Date
            Dim varNumeroNS As String
            Dim varCodigoVerificacao As String


            varIntervalo = 30
            varMigrate = "nuvem"
            varMensagem = ""

            ' Waits on the return with interval 30 in "nuvem" mode; the return code comes back in
            ' varNFeCodigoRetorno and the file in varFileZip.
            If Verifica_Retorno(varNumeroPadrao, varIntervalo, varXML, varMigrate, varNFeCodigoRetorno, varFileZip, False, varMensagem, varSEFAZ_chaveDFe) = True Then
                varSEFAZ_Retorno = varNFeCodigoRetorno

                ' Only codes 100 and 110 count as accepted; any other code deletes the returned
                ' file, records status "09" (or "02" plus sale cancellation for 101) and stops.
                If varNFeCodigoRetorno <> "100" And varNFeCodigoRetorno <> "110" Then
                    LogNFeTXT("Nuvem-Erro", txtNumeroIni.Text, varNFeCodigoRetorno)

                    ' A failed delete shows its message for five seconds and the rejection is
                    ' still recorded.
                    Try
                        MigrateExcluirArquivo(varFileZip)
                    Catch ex As Exception
                        LblStatus.Text = ex.Message
                        TempoMilisec(5000, True)
                    End Try

                    LblStatus.Text = "Não autorizada : " & varMensagem & "  " & Date.Now

                    varSEFAZ_Situacao = "09"
                    If varMensagem <> "" Then varSEFAZ_Mensagem = varMensagem

                    If varNFeCodigoRetorno = "101" Then
                        varSEFAZ_Situacao = "02"
                        Cancela_Venda(varIdVencaC)
                    End If

                    If varNFeCodigoRetorno = "110" Then
                        varSEFAZ_Situacao = "04"
                        Cancela_Venda(varIdVencaC)
                    End If

                    Grava_Atualizacao_SEFAZ()

                    If varImprimir Then MsgBox(varMensagem, MsgBoxStyle.Critical, "Aviso de rejeição")

                    Exit Sub
                End If

                ' Accepted documents get status "00", or "04" when the code is 110, and the
                ' message is cleared.
                varSEFAZ_Situacao = "00"
                If varNFeCodigoRetorno = "110" Then varSEFAZ_Situacao = "04"
                varSEFAZ_Mensagem = ""

                If varTipoDoc <> "NFSe" Then
                    Dim varChaveNFe As String
                    XML_DadosNF(varFileZip, varSEFAZ_DataAutorizacao, "", "", varChaveNFe, "", "", "", "", "", "", varSEFAZ_cNF, "")
                    If cboTipoB.Text = "por Cupom Fiscal" Then lblChave.Text = "NFCe-" & varChaveNFe
                    If cboTipoB.Text = "por Nota Fiscal" Then lblChave.Text = "NFe-" & varChaveNFe
                Else
                    varArquivoPDF = "C:\Migrate\Arquivos\PDF\" & Somente_Numero(varFileZip) & ".PDF"

                    lblChave.Text = varNumeroPadrao
                End If

                Grava_Atualizacao_SEFAZ()


                Dim VarComputador As String
                VarComputador = "PN"

                If VarComputador = "PN" Then
                    ' The PDF name comes from the query file name: "Cons-NFe-000123-1.xml" gives
                    ' "cons-nfe-000123-1-1.pdf" under the Migrate PDF folder.
                    varArquivoPDF = varVGPastaMigrate & "Arquivos\PDF\" & LCase(varXML).Replace(".xml", "-1.pdf")
                Else
                    MigrateCaminhoArquivos(varFileZip, varArquivoPDF, varFileXML)
                End If

                If cboTipoB.Text = "por Nota Fiscal" And varImprimir = True Then
                    PDF_Open(varArquivoPDF)         'direto do PDF
                End If

                If cboTipoB.Text = "por Cupom Fiscal" And varImprimir = True Then
                    If VarComputador = "PN" Then
                        PDF_Open(varArquivoPDF)
                    Else
                        Imprime_NFCe_HTML(varFileXML, True)
                    End If
                End If

                If cboTipoB.Text = "por NF Serviços" And varImprimir = True Then
                    PDF_Open(varArquivoPDF)
                End If

            Else
                LblStatus.Text = "Retorno não processado. " & txtNumeroIni.Text & "  " & Date.Now
                ' Both spellings of code 117 are stored as "117" with status "NT"; any other
                ' failed wait only updates the label.
                If varNFeCodigoRetorno = "Erro-117" Or varNFeCodigoRetorno = "117" Then
                    varSEFAZ_Retorno = "117"
                    varSEFAZ_Situacao = "NT"
                    varSEFAZ_Mensagem = varMensagem
                    Grava_Atualizacao_SEFAZ()
                    LblStatus.Text = varMensagem
                End If
                Exit Sub
            End If

            If cboTipoB.Text = "por NF Serviços" Then
                XML_DadosNFSe(varXML, varVenData, varNumeroNS, varCodigoVerificacao, "", "", "", "", "")
                ' An NFS-e without a service number ends here, so no copy is stored.
                If varNumeroNS = "" Then
                    MsgBox("Não foi possível atualizar a NFS-e, tente novamente mais tarde.", MsgBoxStyle.Information, "Aviso")
                    Exit Sub
                End If
            Else
                XML_DadosNF(varFileZip, varVenData, varNumeroNS, varCodigoVerificacao, "", "", "", "", "", "", "", "", "")
            End If

            LblStatus.Text = "Guardando cópia de sua NF-e ..."
            Application.DoEvents()

            ' The copy is named from type, number and verification code, as
            ' "NFe-<number>-<code>.xml".
            Guarda_Copia_XML(Date.Now, varTipoDoc, varFileZip, varTipoDoc & "-" & varNumeroNS & "-" & varCodigoVerificacao & ".xml", "")
        End If

        LblStatus.Text = "Processo realizado. " & Date.Now
    End Sub

End Class
