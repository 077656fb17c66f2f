' Partial form logic for NFC-e contingency resending and for a monthly PIS/Cofins product report.
' Envia_Contigencia first queries the fiscal service for an existing document, then rebuilds and
' sends the NFC-e XML. It hands the return code to Grava_Atualizacao_SEFAZ through the shared
' varSEFAZ_* fields. On a pending return it can loop back to resend. The click handlers gate
' access to the contingency tab, toggle the selection grid, and fill grdProd2 from purchase or
' sale items.
Imports MySql.Data.MySqlClient
Imports System
Imports System.Security.Cryptography
Imports System.Xml
Imports BunifuAnimatorNS
Imports System.Data
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Data.OleDb
Imports System.Security.Permissions
Imports MessagingToolkit.QRCode.Codec
Imports System.Net.Mail

Partial Public Class f_NotasFiscais
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the send step yields code "100"; every other path returns False, and
    ''' varRetornoCont carries a reason back to the caller for codes 237 and 778.
    ''' </summary>
    Private Function Envia_Contigencia(ByVal varProximoNFCe As String, ByVal varSerie As String, ByRef varRetornoCont As String)

        Dim varXMLNFCeNome As String
        Dim varErroRetorno, varErroMsg, varENVIOXML As String
        Dim varChaveRetorno As String
        LblStatus.Text = "Gerando XML da NFC-e..."
        Application.DoEvents()
        varSEFAZ_TipoDoc = "NFCe"

        varGSerieNFCe = varSerie
        Dim varXMLEnvio As String

        varXMLEnvio = varXMLNFCeNome
        Fiscal_NFe.Limpa_Migrate(True, True)
        Fiscal_NFe.Gera_Consulta_NFCeNum(varProximoNFCe & "." & varSerie, "", "", "")

        ' Multiplying by 1 makes the number numeric before zero-padding, so number "42" with
        ' series "1" gives "Cons-NFCe-000042-1.xml". The send file built later is not padded.
        varXMLEnvio = "Cons-NFCe-" & Format(varProximoNFCe * 1, "000000") & "-" & varSerie & ".xml"
        ' A 237 on the query ends the attempt before any resend. A 778 only fills varRetornoCont
        ' and lets the resend go ahead.
        If Fiscal_NFe.Verifica_Retorno(varProximoNFCe, 30, varXMLEnvio, "nuvem", varNFeCodigoRetorno, varENVIOXML, False, varErroMsg, "") = True Then
            BancoDados.Grava_Log_M("ContigenciaLote", "Consulta", varProximoNFCe & "." & varSerie, "Retorno : " & varNFeCodigoRetorno)
            If varNFeCodigoRetorno = "237" Then
                varRetornoCont = "Retorno 237 - CPF do destinatário inválido"
                Return False
            ElseIf varNFeCodigoRetorno = "778" Then
                Dim varTeste As String
                varTeste = varErroMsg
                If InStr(varTeste, "[") <> 0 Then
                    ' The text after "[" plus six more characters, with "]" removed, is read as a
                    ' 1-based row of f_Vendas_Add.grdProd. A message ending "[abcdef12]" gives
                    ' "12", which maps to row index 11.
                    varTeste = Mid(varTeste, InStr(varTeste, "[") + 7, 100)
                    varTeste = varTeste.Replace("]", "")
                    varTeste = f_Vendas_Add.grdProd.Rows(varTeste * 1 - 1).Cells("CodigoProduto").FormattedValue.ToString & " - " & f_Vendas_Add.grdProd.Rows(varTeste * 1 - 1).Cells("Descricao").FormattedValue.ToString
                End If
                varRetornoCont = "Consulta - Ret.: 778 - " & varTeste
            End If
        End If

        ' This log entry is written on every call, even when the query step failed. In that case
        ' it records whatever varNFeCodigoRetorno already held.
        BancoDados.Grava_Log_M("ContigenciaLote", "Consulta2", varProximoNFCe & "." & varSerie, " : " & varNFeCodigoRetorno)

' Jump target for the code-105 retry. Each retry waits, clears state and regenerates the XML from
' scratch before sending again.
REENVIAR:
        TempoMilisec(5000, True)
        Fiscal_NFe.Limpa_Migrate(True, True)
        ' The XML is built from the number passed in and from the cNF shown on f_Vendas_Add, so
        ' that form must still hold the sale being sent.
        Fiscal_NFe.Gera_NFCe4_XML(varProximoNFCe, f_Vendas_Add.lblcNF.Text)
        varXMLNFCeNome = "NFCe-" & varProximoNFCe & "-" & varSerie & ".xml"
        varErroRetorno = ""
        varChaveRetorno = ""
        varXMLEnvio = varXMLNFCeNome
        Dim Verboso As Boolean = True
        ' In the "cusco" edition, Verboso is False. That silences the per-code message boxes and
        ' the verbose mode of Verifica_Retorno. The code-105 prompt is not affected.
        If varSistemaVersao = "cusco" Then
            Verboso = False
        End If
        ' A failed send returns at once, before varSEFAZ_Retorno is set and before either
        ' Grava_Atualizacao_SEFAZ call.
        If Fiscal_NFe.Verifica_Retorno(varProximoNFCe, 30, varXMLEnvio, "nuvem", varNFeCodigoRetorno,
                                       varENVIOXML, Verboso, varErroMsg, "") = False Then
            Return False
        End If

        ' Stored before branching, so both Grava_Atualizacao_SEFAZ calls below see the current
        ' code.
        varSEFAZ_Retorno = varNFeCodigoRetorno

        ' Any code other than "100" is treated as not authorized. Situation "-" is the default,
        ' which codes 101 and 395 override. The message is only replaced when the service returned
        ' error text.
        If varNFeCodigoRetorno <> "100" Then
            varSEFAZ_Situacao = "-"
            If varErroMsg <> "" Then
                varSEFAZ_Mensagem = varErroMsg
            End If
            If varNFeCodigoRetorno = "101" Then
                varSEFAZ_Situacao = "02"
            End If
            If varNFeCodigoRetorno = "395" Then
                varSEFAZ_Situacao = "09"
            End If

            ' The rejection is recorded before the interactive handling. A code-105 retry that
            ' ends in another rejection records again.
            Grava_Atualizacao_SEFAZ()
            Dim varOk As Boolean
            varOk = False
            ' Code 105 runs six one-second status updates, then asks the user. Answering Yes jumps
            ' back to REENVIAR with no limit on attempts; answering No falls through to return
            ' False.
            If varNFeCodigoRetorno = "105" Then
                varOk = True
                Dim J As Integer
                Dim H As MsgBoxResult
                For J = 0 To 5
                    LblStatus.Text = "Documento pendente ... " & Date.Now
                    TempoMilisec(1000, False)
                    Application.DoEvents()
                Next
                H = MsgBox("Retorno 105 - Documento pendente na fazenda (em processamento)." & vbCrLf &
                           "Tentar obter o retorno novamente ?", vbQuestion + vbYesNo, "Confirmação")
                If H = MsgBoxResult.Yes Then
                    GoTo REENVIAR
                End If
            End If

            If varNFeCodigoRetorno = "204" Or varNFeCodigoRetorno = "539" Then
            End If


            ' Codes 108 and 109 share the same notice.
            If varNFeCodigoRetorno = "108" Or varNFeCodigoRetorno = "109" Then
                varOk = True
                If Verboso = True Then MsgBox("Retorno 108 - Fazenda em contigência (SEFAZ - fora do ar).", vbInformation, "Aviso")
            End If
            If varNFeCodigoRetorno = "204" Then
                varOk = True
            End If

            If varNFeCodigoRetorno = "205" Then
                varOk = True
                If Verboso = True Then MsgBox("Retorno 205 -" & "Esta NF-e foi DENEGADA, em função de : " & vbCrLf _
                             & vbCrLf & "Irregularidade fiscal do destinatário.", vbInformation, "Aviso")
            End If
            If varNFeCodigoRetorno = "225" Then
                varOk = True
                If Verboso = True Then MsgBox("Retorno 225 - Falha no Schema XML do lote.", vbInformation, "Aviso")
            End If
            If varNFeCodigoRetorno = "237" Then
                varOk = True
                If Verboso = True Then MsgBox("Retorno 237 - CPF do destinatário inválido.", vbInformation, "Aviso")
            End If

            If varNFeCodigoRetorno = "373" Then
                varOk = True
                If Verboso = True Then MsgBox("Retorno 373 -" & "Esta NF-e foi DENEGADA, em função de : " & vbCrLf _
                            & vbCrLf, vbInformation, "Aviso")
            End If

            If varNFeCodigoRetorno = "539" Then
                varOk = True
            End If

            If varNFeCodigoRetorno = "707" Then
                varOk = True
                If Verboso = True Then MsgBox("Retorno 707 - operacao interestadual para documento estadual.", vbInformation, "Aviso")
            End If

            ' Same row lookup as in the query step. Here the full service message is kept in front
            ' of the product code and description.
            If varNFeCodigoRetorno = "778" Then
                varOk = True
                Dim varTeste As String
                LblStatus.Text = "Retorno 778 - Problemas com NCM de produto ..."
                TempoMilisec(50, True)
                varTeste = varErroMsg
                If InStr(varTeste, "[") <> 0 Then
                    varTeste = Mid(varTeste, InStr(varTeste, "[") + 7, 100)
                    varTeste = varTeste.Replace("]", "")
                    varTeste = f_Vendas_Add.grdProd.Rows(varTeste * 1 - 1).Cells("CodigoProduto").FormattedValue.ToString & " - " & f_Vendas_Add.grdProd.Rows(varTeste * 1 - 1).Cells("Descricao").FormattedValue.ToString
                End If
                varRetornoCont = varErroMsg & " " & varTeste
            End If

            ' varOk marks the codes handled above. Any other code gets a generic error box, except
            ' in the "cusco" edition.
            If varOk = False And varSistemaVersao <> "cusco" Then
                MsgBox("Erro retorno : " & varNFeCodigoRetorno, vbCritical, "Aviso")
            End If

            ' Both the file at C:\PNXML\NFCe.xml and the service response are copied to the
            ' "erros" store. The "O-" and "R-" prefixes tell them apart.
            Fiscal_NFe.Guarda_Copia_XML(Date.Now, "erros", "C:\PNXML\NFCe.xml", "O-NFCe-" & varProximoNFCe, "")
            Fiscal_NFe.Guarda_Copia_XML(Date.Now, "erros", varENVIOXML, "R-NFCe-" & varProximoNFCe, "")

            LblStatus.Text = ""
            Return False
        Else
            ' Success sets situation "00" and clears the message. XML_DadosNF then reads the
            ' authorization date, access key and cNF from the sent file into the shared fields,
            ' before they are recorded.
            varSEFAZ_Situacao = "00"
            If varNFeCodigoRetorno = "110" Then
                varSEFAZ_Situacao = "04"
            End If
            varSEFAZ_Mensagem = ""
            Fiscal_NFe.XML_DadosNF(varXMLEnvio, varSEFAZ_DataAutorizacao, "", "", varChaveRetorno, "", "", "", "", "", "", varSEFAZ_cNF, "")
            lblChave.Text = "NFCe-" & varChaveRetorno
            Grava_Atualizacao_SEFAZ()
            LblStatus.Text = ""
            Return True
        End If
    End Function

    ''' <summary>
    ''' Opens the contingency tab (index 7) only if Usuario_Acesso grants the "NFCeCont" right at
    ''' level 1.
    ''' </summary>
    Private Sub cmdContigencias_Click(sender As Object, e As EventArgs) Handles cmdContigencias.Click
        Dim varCod As String
        Dim varCodN As Integer
        varCod = "NFCeCont"
        varCodN = 1
        If Usuario_Acesso(varCod, varCodN, varSNO.S, "") = False Then Exit Sub
        tab1.SelectedIndex = 7
    End Sub

    ''' <summary>
    ''' Copies the header checkbox state to the Seleciona cell of every row in grdContig, selecting
    ''' or clearing all.
    ''' </summary>
    Private Sub chkTodas_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodas.CheckedChanged
        Dim I As Integer
        For I = 0 To grdContig.RowCount - 1
            grdContig.Rows(I).Cells("Seleciona").Value = chkTodas.Checked
        Next
    End Sub

    ''' <summary>
    ''' Shows the cancel button and opens tab 8. The "cusco" edition opens tab 10 instead and stops
    ''' there. Otherwise, when varVeltaTiaLocal is set, the form is exported to HTML and then to
    ''' PDF, using the BaixarDocs value from Veltatia.ini (default "0").
    ''' </summary>
    Private Sub picIcone_Click(sender As Object, e As EventArgs) Handles picIcone.Click
        cmdCancelarNFe.Visible = True
        tab1.SelectedIndex = 8
        If varSistemaVersao = "cusco" Then
            tab1.SelectedIndex = 10
            Exit Sub
        End If

        If varVeltaTiaLocal = True Then
            Af_html.ExpForm_to_HTML(Me)
            Af_PDF.GeraPDF(Me, App_Path() & "\Relatorios\Modelo.html", cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Gestor", "BaixarDocs", "0"))
        End If
    End Sub

    ''' <summary>
    ''' Before querying, IsentoPIS is rewritten from CST_PISs: 04, 05, 06 and 09 become SIM, and 01
    ''' and 02 become NAO. Products with any other CST keep their current flag, and that flag
    ''' decides which list they appear in.
    ''' </summary>
    Private Sub cmdProcessaPC_Click(sender As Object, e As EventArgs) Handles cmdProcessaPC.Click
        LblProcessando.Visible = True
        grdProd2.Visible = False
        Application.DoEvents()
        Comando_SQL("Update produtos set IsentoPIS = 'SIM' Where CST_PISs = '09' ", False)
        Comando_SQL("Update produtos set IsentoPIS = 'SIM' Where CST_PISs = '06' ", False)
        Comando_SQL("Update produtos set IsentoPIS = 'SIM' Where CST_PISs = '05' ", False)
        Comando_SQL("Update produtos set IsentoPIS = 'SIM' Where CST_PISs = '04' ", False)
        Comando_SQL("Update produtos set IsentoPIS = 'NAO' Where CST_PISs = '02' ", False)
        Comando_SQL("Update produtos set IsentoPIS = 'NAO' Where CST_PISs = '01' ", False)
        Dim Dt As New DataTable
        Dim DA As MySqlDataAdapter

        Dim varSqlx As String

        If optTipoC.Checked = True Then
            ' The month range is built as text from day 01 to day 31 of the chosen month, in
            ' "yyyy-MM-" form for purchases and "yyyyMM" form for sales.
            varSqlx = " Where DataEntrada >= '" & Format(cmdDataPC.Value, "yyyy-MM-") & "01' and DataEntrada <= '" & Format(cmdDataPC.Value, "yyyy-MM-") & "31'   "
            varSqlx = varSqlx & " and produtos.IsentoPIS = 'SIM' "
            ' The group filter is added only when lblGrupoFiscal has text, and its value is taken
            ' from txtGrupoFiscal. The parameter is added under the same condition, so the two
            ' stay paired.
            If lblGrupoFiscal.Text <> "" Then varSqlx = varSqlx & " and produtos.GrupoF = @GrupoF "
            ' Grouping per product with the sum ordered descending lists the products by largest
            ' total value first.
            varSqlx = varSqlx & " group by fiscali.codigoproduto order by sum(fiscali.Subtotal) desc"

            Dim varSqlDocAux As String
            varSqlDocAux = " left join produtos on fiscali.codigoproduto = produtos.codigoproduto "
            varSqlDocAux = varSqlDocAux & " LEFT JOIN fiscalc ON fiscali.id_referencia = concat('NFC-', fiscalc.id_Chave) "

            DA = New MySqlDataAdapter("select fiscali.*, produtos.descricao, produtos.isentopis, produtos.CST_PISs as PCST_PISs, sum(fiscali.Quantidade) as QuantidadePC, sum(fiscali.Subtotal) as subtotalPC from fiscali " & varSqlDocAux & varSqlx, ADOCom)
            If lblGrupoFiscal.Text <> "" Then DA.SelectCommand.Parameters.AddWithValue("@GrupoF", txtGrupoFiscal.Text)
            DA.Fill(Dt)
        Else
            varSqlx = " Where DataIND >= '" & Format(cmdDataPC.Value, "yyyyMM") & "01' and DataIND <= '" & Format(cmdDataPC.Value, "yyyyMM") & "31'   "
            ' Only in sales mode can the list be narrowed to products with no PIS CST recorded.
            ' This matches chkPC being shown only for that mode.
            If chkPC.Checked = True Then
                varSqlx = varSqlx & " and (produtos.CST_PISs is null or produtos.CST_PISs = '') "
            End If
            varSqlx = varSqlx & " and produtos.isentopis = 'NAO' "
            If lblGrupoFiscal.Text <> "" Then varSqlx = varSqlx & " and produtos.GrupoF = @GrupoF "
            varSqlx = varSqlx & " group by vendai.codigoproduto order by sum(vendai.Subtotal) desc"

            Dim varSqlDocAux As String
            varSqlDocAux = " left join produtos on vendai.codigoproduto = produtos.codigoproduto "
            varSqlDocAux = varSqlDocAux & " LEFT JOIN VendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "

            DA = New MySqlDataAdapter("select vendai.*, produtos.descricao, produtos.isentopis, produtos.CST_PISs as PCST_PISs, sum(vendai.Quantidade) as QuantidadePC, sum(vendai.Subtotal) as subtotalPC from vendai " & varSqlDocAux & varSqlx, ADOCom)
            If lblGrupoFiscal.Text <> "" Then DA.SelectCommand.Parameters.AddWithValue("@GrupoF", txtGrupoFiscal.Text)
            DA.Fill(Dt)
        End If

        ' With column generation off, the grid shows only the columns already defined on grdProd2,
        ' whichever query filled the table.
        grdProd2.AutoGenerateColumns = False
        grdProd2.DataSource = Dt
        LblProcessando.Visible = False
        grdProd2.Visible = True
    End Sub

    ''' <summary>
    ''' Purchase mode hides chkPC, because its filter applies only to the sales query.
    ''' </summary>
    Private Sub optTipoC_CheckedChanged(sender As Object, e As EventArgs) Handles optTipoC.CheckedChanged
        If sender.checked = True Then
            Label34.Text = "Produtos mais comprados isentos em PIS/Cofins"
            chkPC.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sales mode shows chkPC again and relabels the report as taxed items sold.
    ''' </summary>
    Private Sub optTipoV_CheckedChanged(sender As Object, e As EventArgs) Handles optTipoV.CheckedChanged
        If sender.checked = True Then
            Label34.Text = "Produtos mais vendidos tributados em PIS/Cofins"
            chkPC.Visible = True
        End If
    End Sub


End Class
