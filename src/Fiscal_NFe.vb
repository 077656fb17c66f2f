' Builds XML request files for an external connector that collects them from the Entrada subfolder
' of varVGPastaMigrate: NFe and NFCe lookups by number or key, a lookup by emission time window, a
' manifest event, a cancel event, and Fechar, LogEnviar and Versao requests. Each writer first
' builds a fixed staging file with XmlTextWriter and closes it, then copies it into Entrada under
' a name made from the request, trying up to six times. The writers share varVG_Empresa for the
' CNPJ and store code, and varVeltaTiaLocal overwrites those company fields in place, so every
' later call in the session sees the replaced values. The text of f_Sobre.LblModo picks the
' environment for the time-window and manifest requests, while the number lookups and the cancel
' follow varVeltaTiaLocal. Pesquisa_ArqXML checks whether an XML named from the CNPJ and note
' number exists under Arquivos\XML, and logs the check.
Imports ZenteVio.BancoDados
Imports System
Imports System.IO
Imports System.IO.Compression
Imports System.Net.Mail
Imports System.Xml

Partial Module Fiscal_NFe

    ''' <summary>
    ''' Root folder shared by every request writer and by Pesquisa_ArqXML. Paths are built by plain
    ''' concatenation, so the trailing backslash must stay.
    ''' </summary>
    Public varVGPastaMigrate As String = "C:\VeltaTia\Conector\"
    Dim varPatchXML As String
    Public varNFeCodigoRetorno As String
    Public varNFeDescricaoRetorno As String


    Public Function Pesquisa_ArqXML(varNumeroNF) As Boolean
        ' Multiplying by 1 forces a numeric conversion, so both "123" and 123 become "000123".
        ' Non-numeric text throws here. Numbers longer than six digits keep all their digits.
        varNumeroNF = Format(varNumeroNF * 1, "000000")
        Dim varResult As Boolean
        ' The name is the CNPJ digits, "000", the six-digit number and a fixed tail. For CNPJ
        ' 12.345.678/0001-90 and note 123 this gives 123456780001900000001230000100000000.xml.
        Dim varArqXML As String = Somente_Numero(varVG_Empresa.CNPJ) & "000" & varNumeroNF & "0000100000000.xml"
        Dim varArquivo As String = varVGPastaMigrate & "Arquivos\XML\" & varArqXML
        ' A missing folder or file both give False; no exception is raised here.
        varResult = File.Exists(Path_Local(varArquivo))

        ' One line is appended to the log beside the executable on every call, whether the file
        ' was found or not.
        Dim caminho As String = App_Path() & "\Nfe-Log.TXT"
        '' In cria um arquivo de log com o mesmo caminho do executável
        Dim sw As StreamWriter = File.AppendText(caminho)

        ' CType(Date.Now, String) uses the current culture, so the timestamp layout varies with
        ' machine settings. The Boolean appears as True or False.
        Dim ArquivoLog As String = (CType(Date.Now, String) & " - Erro - " & varNumeroNF & " - Pesquisa XML : " & varResult)


        '' In escreve a linha 
        sw.Write(ArquivoLog & vbNewLine)
        sw.Flush()
        '' In fecha o arquivo para salvar as alterações
        sw.Close()

        Pesquisa_ArqXML = varResult
    End Function

    ''' <summary>
    ''' The note number is written exactly as passed, with no padding, unlike Gera_Consulta_NFCeNum.
    ''' </summary>
    Public Function Gera_Consulta_NFeNum(varNumeroNFe As String, varCodigoNF As String, DataEnvio As String, Optional varChaveDocumento As String = "") As Boolean
        ' MkDir throws when the folder already exists, and the empty Catch lets the method go on
        ' in that case.
        Try
            MkDir(Path_Local("C:\PNXML"))
        Catch ex As Exception
        End Try

        ' Passing Nothing as the encoding makes XmlTextWriter use UTF-8. The same staging path is
        ' rewritten by Gera_Consulta_NFCeNum, so the two calls must not overlap.
        Dim xmlTW As XmlTextWriter = New XmlTextWriter("C:\PNXML\NFe-Consulta.xml", Nothing)
        xmlTW.WriteStartDocument()
        xmlTW.Formatting = Formatting.Indented
        xmlTW.WriteStartElement("Consultar")
        xmlTW.WriteElementString("ChaveParceiro", "YOUR_PARTNER_KEY")
        ' The access key is read per store through the store code, so it must be set for the
        ' current store.
        Dim varChaveAcesso As String = Config_VeltaTia("NFe-ChaveAcesso", "", , , varVG_Empresa.CodigoLoja)
        ' These assignments change the shared varVG_Empresa, not a copy. The CNPJ written below,
        ' and in any later request, is the replaced one.
        If varVeltaTiaLocal = True Then
            varChaveAcesso = "YOUR_LOCAL_ACCESS_KEY"
            varVG_Empresa.CNPJ = "00.000.000/0001-00"
            varVG_Empresa.InscricaoEstadual = "000/0000000"
            varVG_Empresa.CRT = "3"
        End If
        ' This label is what the date-range, manifest and cancel requests read to choose test
        ' mode, so a session in test mode stays in it after an NFe lookup.
        If f_Sobre.LblModo.Text <> "Testes" Then f_Sobre.LblModo.Text = "Producao"
        xmlTW.WriteElementString("ChaveAcesso", varChaveAcesso)
        xmlTW.WriteStartElement("Consulta")
        xmlTW.WriteElementString("ModeloDocumento", "NFe")
        xmlTW.WriteElementString("Versao", "4.00")

        ' The environment code follows varVeltaTiaLocal here, not the label: 2 when local, 1
        ' otherwise.
        If varVeltaTiaLocal = True Then
            xmlTW.WriteElementString("tpAmb", "2")
        Else
            xmlTW.WriteElementString("tpAmb", "1")
        End If

        xmlTW.WriteElementString("CnpjEmpresa", Somente_Numero(varVG_Empresa.CNPJ))
        xmlTW.WriteElementString("CnpjEmissor", Somente_Numero(varVG_Empresa.CNPJ))

        ' A document key, when given, takes the place of the cNF and DataEnvio pair. The two forms
        ' are never both written.
        If varChaveDocumento <> "" Then
            xmlTW.WriteElementString("DocChaAcesso", varChaveDocumento)
        Else
            xmlTW.WriteElementString("cNF", varCodigoNF)
            xmlTW.WriteElementString("DataEnvio", DataEnvio)
            '' VIEW GESTOR
        End If

        ' Start and end are the same number, so the range covers one note. The series is fixed at
        ' 1.
        xmlTW.WriteElementString("NumeroInicial", varNumeroNFe)
        xmlTW.WriteElementString("NumeroFinal", varNumeroNFe)
        xmlTW.WriteElementString("Serie", "1")
        xmlTW.WriteEndElement()
        xmlTW.WriteStartElement("ParametrosConsulta")
        xmlTW.WriteElementString("Situacao", "S")
        xmlTW.WriteElementString("XMLCompleto", "S")
        xmlTW.WriteElementString("XMLLink", "S")
        ' Only the exact text "veltatia - interno" turns off both PDF options. Any other value,
        ' including a different case, requests them.
        If varSistemaVersao <> "veltatia - interno" Then
            xmlTW.WriteElementString("PDFBase64", "S")
            xmlTW.WriteElementString("PDFLink", "S")
        Else
            xmlTW.WriteElementString("PDFBase64", "N")
            xmlTW.WriteElementString("PDFLink", "N")
        End If
        xmlTW.WriteElementString("Eventos", "S")
        xmlTW.WriteEndElement()
        ' Closes the Consultar root. The two WriteEndElement calls above closed Consulta and
        ' ParametrosConsulta.
        xmlTW.WriteFullEndElement()
        xmlTW.Close()

        Dim varNomeArq As String = "Consulta-" & varNumeroNFe & ".xml"
        ' This replaces the name from the previous line. Note 123 gives Cons-NFe-123-1.xml, and
        ' the series is always 1 in the name.
        varNomeArq = "Cons-NFe-" & varNumeroNFe & "-1.xml"

        ' 0 To 5 gives six attempts. A failed copy pumps UI messages, waits 500 ms and tries
        ' again, about three seconds at most. Success leaves the loop through Exit For. After six
        ' failures the method returns without raising anything.
        For i As Integer = 0 To 5
            Try
                Dim sourceFile As String = "C:\PNXML\NFe-Consulta.xml"
                Dim varArquivoDestino As String = varVGPastaMigrate & "Entrada\" & varNomeArq

                ' Overwrite is on, so a second request for the same note replaces one the
                ' connector has not yet collected.
                File.Copy(sourceFile, varArquivoDestino, True)
            Catch ex As Exception
                Application.DoEvents()
                Threading.Thread.Sleep(500)
                Continue For
            End Try
            Exit For
        Next
    End Function

    ''' <summary>
    ''' Sends a Fechar request carrying only today's date as yyyy-MM-dd.
    ''' </summary>
    Public Function PNConector_Fechar() As Boolean
        Try
            MkDir(Path_Local("C:\PNXML"))
        Catch ex As Exception
        End Try

        Dim xmlTW As XmlTextWriter = New XmlTextWriter("C:\PNXML\Fechar.xml", Nothing)
        xmlTW.WriteStartDocument()
        xmlTW.Formatting = Formatting.Indented
        xmlTW.WriteStartElement("Fechar")
        xmlTW.WriteElementString("Data", Format(Date.Now, "yyyy-MM-dd"))
        xmlTW.WriteFullEndElement()
        xmlTW.Close()

        ' The name comes from the current time, so it differs from call to call; a same-named file
        ' is overwritten.
        Dim varNomeArq As String = "Fechar-" & Somente_Numero(Date.Now) & ".xml"

        For i As Integer = 0 To 5
            Try
                Dim sourceFile As String = "C:\PNXML\Fechar.xml"
                Dim varArquivoDestino As String = varVGPastaMigrate & "Entrada\" & varNomeArq

                File.Copy(sourceFile, varArquivoDestino, True)
            Catch ex As Exception
                Application.DoEvents()
                Threading.Thread.Sleep(500)
                Continue For
            End Try
            Exit For
        Next
    End Function

    ''' <summary>
    ''' Sends a LogEnviar request with today's date and the company CNPJ.
    ''' </summary>
    Public Function PNConector_Log() As Boolean
        Try
            MkDir(Path_Local("C:\PNXML"))
        Catch ex As Exception
        End Try

        Dim xmlTW As XmlTextWriter = New XmlTextWriter("C:\PNXML\LogEnviar.xml", Nothing)
        xmlTW.WriteStartDocument()
        xmlTW.Formatting = Formatting.Indented
        xmlTW.WriteStartElement("LogEnviar")
        xmlTW.WriteElementString("Data", Format(Date.Now, "yyyy-MM-dd"))
        ' Unlike the other requests, the CNPJ goes out as stored, without Somente_Numero.
        xmlTW.WriteElementString("CNPJ_emit", varVG_Empresa.CNPJ)
        xmlTW.WriteFullEndElement()
        xmlTW.Close()

        Dim varNomeArq As String = "LogEnviar-" & Somente_Numero(Date.Now) & ".xml"

        For i As Integer = 0 To 5
            Try
                Dim sourceFile As String = "C:\PNXML\LogEnviar.xml"
                Dim varArquivoDestino As String = varVGPastaMigrate & "Entrada\" & varNomeArq

                File.Copy(sourceFile, varArquivoDestino, True)
            Catch ex As Exception
                Application.DoEvents()
                Threading.Thread.Sleep(500)
                Continue For
            End Try
            Exit For
        Next
    End Function

    ''' <summary>
    ''' Sends an empty Versao request.
    ''' </summary>
    Public Function PNConector_Versao() As Boolean
        Try
            ' Any exception from MkDir or Kill leaves the method through Exit Function before the
            ' request is built.
            MkDir(Path_Local("C:\PNXML"))
            Kill(Path_Local("C:\PNXML\Versao.xml"))
        Catch ex As Exception
            Exit Function
        End Try

        Dim xmlTW As XmlTextWriter = New XmlTextWriter("C:\PNXML\Versao.xml", Nothing)
        xmlTW.WriteStartDocument()
        xmlTW.Formatting = Formatting.Indented
        xmlTW.WriteStartElement("Versao")
        xmlTW.WriteFullEndElement()
        xmlTW.Close()

        Dim varNomeArq As String = "Versao-" & Somente_Numero(Date.Now) & ".xml"

        For i As Integer = 0 To 5
            Try
                ' Runs inside the retry, so it is called again on each attempt before the copy.
                MKDirSub(varVGPastaMigrate & "Entrada\")
                Dim sourceFile As String = "C:\PNXML\Versao.xml"
                Dim varArquivoDestino As String = varVGPastaMigrate & "Entrada\" & varNomeArq

                File.Copy(sourceFile, varArquivoDestino, True)
            Catch ex As Exception
                Application.DoEvents()
                Threading.Thread.Sleep(500)
                Continue For
            End Try
            Exit For
        Next
    End Function

    ''' <summary>
    ''' The note number may carry its series after a dot. The number is normalised to six digits
    ''' before use.
    ''' </summary>
    Public Function Gera_Consulta_NFCeNum(varNumeroNFe As String, varChaveNFCe As String, varCodigoNF As String, DataEnvio As String) As Boolean
        Dim varSerieNota As String = "1"
        ' For "123.2", the series becomes "2" and the number "000123". Mid takes at most five
        ' characters after the dot.
        If InStr(varNumeroNFe, ".") <> 0 Then
            varSerieNota = Mid(varNumeroNFe, InStr(varNumeroNFe, ".") + 1, 5)
            varNumeroNFe = Format(Mid(varNumeroNFe, 1, InStr(varNumeroNFe, ".") - 1) * 1, "000000")
        End If
        ' Runs whether or not a dot was found. "45" becomes "000045", and an already padded value
        ' stays the same.
        varNumeroNFe = Format(varNumeroNFe * 1, "000000")

        Try
            MkDir(Path_Local("C:\PNXML"))
        Catch ex As Exception
        End Try

        Dim xmlTW As XmlTextWriter = New XmlTextWriter("C:\PNXML\NFe-Consulta.xml", Nothing)
        xmlTW.WriteStartDocument()
        xmlTW.Formatting = Formatting.Indented
        xmlTW.WriteStartElement("Consultar")
        xmlTW.WriteElementString("ChaveParceiro", "YOUR_PARTNER_KEY")
        Dim varChaveAcesso As String = Config_VeltaTia("NFe-ChaveAcesso", "", , , varVG_Empresa.CodigoLoja)
        If varVeltaTiaLocal = True Then
            varChaveAcesso = "YOUR_LOCAL_ACCESS_KEY"
            varVG_Empresa.CNPJ = "00.000.000/0001-00"
            varVG_Empresa.InscricaoEstadual = "000/0000000"
            varVG_Empresa.CRT = "3"
        End If
        xmlTW.WriteElementString("ChaveAcesso", varChaveAcesso)
        xmlTW.WriteStartElement("Consulta")
        xmlTW.WriteElementString("ModeloDocumento", "NFCe")
        xmlTW.WriteElementString("Versao", "4.00")

        If varVeltaTiaLocal = True Then
            xmlTW.WriteElementString("tpAmb", "2")
        Else
            xmlTW.WriteElementString("tpAmb", "1")
        End If

        xmlTW.WriteElementString("CnpjEmpresa", Somente_Numero(varVG_Empresa.CNPJ))
        xmlTW.WriteElementString("CnpjEmissor", Somente_Numero(varVG_Empresa.CNPJ))
        xmlTW.WriteElementString("NumeroInicial", varNumeroNFe)
        xmlTW.WriteElementString("NumeroFinal", varNumeroNFe)
        ' The series is taken from the number text, or defaults to "1".
        xmlTW.WriteElementString("Serie", varSerieNota)

        If varChaveNFCe <> "" Then
            xmlTW.WriteElementString("DocChaAcesso", varChaveNFCe)
        Else
            xmlTW.WriteElementString("cNF", varCodigoNF)
            xmlTW.WriteElementString("DataEnvio", DataEnvio)
            '' VIEW GESTOR
        End If

        xmlTW.WriteEndElement()
        xmlTW.WriteStartElement("ParametrosConsulta")
        xmlTW.WriteElementString("Situacao", "S")
        xmlTW.WriteElementString("XMLCompleto", "S")
        xmlTW.WriteElementString("XMLLink", "S")
        ' These PDF flags are fixed for NFCe and do not depend on varSistemaVersao.
        xmlTW.WriteElementString("PDFBase64", "S")
        xmlTW.WriteElementString("PDFLink", "N")
        xmlTW.WriteElementString("Eventos", "S")
        xmlTW.WriteEndElement()
        xmlTW.WriteFullEndElement()
        xmlTW.Close()

        Dim varNomeArq As String = "Consulta-" & varNumeroNFe & ".xml"
        ' The series is in the name, so the same number in different series does not collide.
        ' "123.2" gives Cons-NFCe-000123-2.xml.
        varNomeArq = "Cons-NFCe-" & varNumeroNFe & "-" & varSerieNota & ".xml"

        For i As Integer = 0 To 5
            Try
                Dim sourceFile As String = "C:\PNXML\NFe-Consulta.xml"
                Dim varArquivoDestino As String = varVGPastaMigrate & "Entrada\" & varNomeArq

                File.Copy(sourceFile, varArquivoDestino, True)
            Catch ex As Exception
                Application.DoEvents()
                Threading.Thread.Sleep(500)
                Continue For
            End Try
            Exit For
        Next
    End Function

    ''' <summary>
    ''' Asks for every note of type varTipoNF issued from varDataHoraINI over the next varMinutos
    ''' minutes. The type text goes straight into ModeloDocumento.
    ''' </summary>
    Public Function Gera_Consulta_DataHora(varDataHoraINI As Date, varMinutos As Integer, varTipoNF As String) As Boolean
        ' The start is local time with no offset, shaped like ...T14:05:00.
        Dim varDataINI As String = Format(varDataHoraINI, "yyyy-MM-dd") & "T" & Format(varDataHoraINI, "HH:mm:ss")
        ' The end takes its date from the end time, so a window that passes midnight ends on the
        ' next day; 23:50 plus 20 minutes gives an end of T00:10:00 on the following date.
        Dim varDataFIM As String = Format(varDataHoraINI.AddMinutes(varMinutos), "yyyy-MM-dd") & "T" & Format(varDataHoraINI.AddMinutes(varMinutos), "HH:mm:ss")

        ' The staging file sits in the C: root, so no folder is created first. It is separate from
        ' the PNXML one used by the number lookups.
        Dim xmlTW As XmlTextWriter = New XmlTextWriter("C:\NFe-Consulta.xml", Nothing)
        xmlTW.WriteStartDocument()
        xmlTW.Formatting = Formatting.Indented
        xmlTW.WriteStartElement("Consultar")
        xmlTW.WriteElementString("ChaveParceiro", "YOUR_PARTNER_KEY")
        Dim varChaveAcesso As String = Config_VeltaTia("NFe-ChaveAcesso", "", , , varVG_Empresa.CodigoLoja)
        Dim varModoTeste As String = f_Sobre.LblModo.Text
        ' Test mode depends only on this label's text.
        If f_Sobre.LblModo.Text = "Testes" Then
            varChaveAcesso = "YOUR_TEST_ACCESS_KEY"
        End If
        xmlTW.WriteElementString("ChaveAcesso", varChaveAcesso)
        xmlTW.WriteStartElement("Consulta")
        xmlTW.WriteElementString("ModeloDocumento", varTipoNF)
        ' This request declares version 3.10, while the number lookups and the cancel declare
        ' 4.00.
        xmlTW.WriteElementString("Versao", "3.10")
        If f_Sobre.LblModo.Text = "Testes" Then
            xmlTW.WriteElementString("tpAmb", "2")
        Else
            xmlTW.WriteElementString("tpAmb", "1")
        End If
        xmlTW.WriteElementString("CnpjEmpresa", Somente_Numero(varVG_Empresa.CNPJ))
        xmlTW.WriteElementString("CnpjEmissor", Somente_Numero(varVG_Empresa.CNPJ))
        xmlTW.WriteElementString("DataEmissaoInicial", varDataINI)
        xmlTW.WriteElementString("DataEmissaoFinal", varDataFIM)
        xmlTW.WriteElementString("Serie", "1")
        xmlTW.WriteEndElement()
        xmlTW.WriteStartElement("ParametrosConsulta")
        xmlTW.WriteElementString("Situacao", "S")
        xmlTW.WriteElementString("XMLCompleto", "S")
        xmlTW.WriteElementString("XMLLink", "S")
        xmlTW.WriteElementString("PDFBase64", "N")
        xmlTW.WriteElementString("PDFLink", "N")
        xmlTW.WriteElementString("Eventos", "S")
        xmlTW.WriteEndElement()
        xmlTW.WriteFullEndElement()
        xmlTW.Close()

        For i As Integer = 0 To 5
            Try
                Dim sourceFile As String = "C:\NFe-Consulta.xml"
                ' The name depends only on the start time. Two requests with the same start but a
                ' different length or type land on the same file, and the later one replaces the
                ' earlier.
                Dim varArquivoDestino As String = varVGPastaMigrate & "Entrada\Consulta-" & Somente_Numero(varDataINI) & ".xml"

                File.Copy(sourceFile, varArquivoDestino, True)
            Catch ex As Exception
                Application.DoEvents()
                Threading.Thread.Sleep(500)
                Continue For
            End Try
            Exit For
        Next
    End Function

    ''' <summary>
    ''' Builds a manifest event for the key in varChaveNFe, with the company's own CNPJ as emitter.
    ''' </summary>
    Public Function Gera_Manifesto_NFe(varCNPJEmitente As String, varNotaFiscal As String, varSerie As String, varChaveNFe As String) As Boolean

        ' The key is passed through Somente_Numero before it is written to ChaAcesso.
        varChaveNFe = Somente_Numero(varChaveNFe)
        Dim xmlTW As XmlTextWriter = New XmlTextWriter("C:\NFe-Manifesto.xml", Nothing)
        xmlTW.WriteStartDocument()
        xmlTW.Formatting = Formatting.Indented
        xmlTW.WriteStartElement("EnvioEvento")
        xmlTW.WriteElementString("ModeloDocumento", "NFe")
        xmlTW.WriteElementString("Versao", "3.10")
        xmlTW.WriteElementString("ChaveParceiro", "YOUR_PARTNER_KEY")
        Dim varChaveAcesso As String = Config_VeltaTia("NFe-ChaveAcesso", "", , , varVG_Empresa.CodigoLoja)
        If f_Sobre.LblModo.Text = "Testes" Then
        End If

        xmlTW.WriteElementString("ChaveAcesso", varChaveAcesso)
        xmlTW.WriteStartElement("Evento")
        xmlTW.WriteElementString("NtfCnpjEmissor", Somente_Numero(varVG_Empresa.CNPJ))
        xmlTW.WriteElementString("NtfNumero", varNotaFiscal)
        xmlTW.WriteElementString("NtfSerie", varSerie)
        If f_Sobre.LblModo.Text = "Testes" Then
            xmlTW.WriteElementString("tpAmb", "2")
        Else
            xmlTW.WriteElementString("tpAmb", "1")
        End If
        xmlTW.WriteElementString("ChaAcesso", varChaveNFe)
        ' The date part is today's, and the time is set two minutes back from the current time of
        ' day.
        Dim varDataHora As String = Format(Date.Now, "yyyy-MM-dd") & "T" & Format(TimeOfDay.AddMinutes(-2), "HH:mm:ss")
        xmlTW.WriteStartElement("EveInf")
        xmlTW.WriteElementString("EveDh", varDataHora)
        ' The string literal is converted by CType under the current culture. After that point the
        ' offset is -03:00, before it -02:00.
        If Date.Now > CType("2017-02-18", Date) Then
            xmlTW.WriteElementString("EveFusoHorario", "-03:00")
        Else
            xmlTW.WriteElementString("EveFusoHorario", "-02:00")
        End If
        xmlTW.WriteElementString("EveTp", "210200")
        ' The sequence is fixed at 1 for every call.
        xmlTW.WriteElementString("EvenSeq", "1")
        xmlTW.WriteStartElement("Evedet")
        xmlTW.WriteElementString("EveDesc", "Confirmacao da Operacao")
        ' Closes Evedet, EveInf and Evento in that order; WriteFullEndElement then closes the
        ' EnvioEvento root.
        xmlTW.WriteEndElement()
        xmlTW.WriteEndElement()
        xmlTW.WriteEndElement()
        xmlTW.WriteFullEndElement()
        xmlTW.Close()

        For i As Integer = 0 To 5
            Try
                Dim sourceFile As String = "C:\NFe-Manifesto.xml"
                ' The name uses only the note number, so manifests for notes with the same number
                ' in different series overwrite each other.
                Dim varArquivoDestino As String = varVGPastaMigrate & "Entrada\Manifesto-" & varNotaFiscal & ".xml"

                File.Copy(sourceFile, varArquivoDestino, True)
            Catch ex As Exception
                Application.DoEvents()
                Threading.Thread.Sleep(500)
                Continue For
            End Try
            Exit For
        Next
    End Function

    ''' <summary>
    ''' Builds a cancel event in C:\PNXML\NFe-Cancel.xml. The default justification is used when the
    ''' caller passes none.
    ''' </summary>
    Public Function Gera_Cancelamento_NFe(varNotaFiscal As String, varChaveNFe As String, varNProtocolo As String, Optional varJustificativa As String = "estou cancelando este documento para testes") As Boolean
        Try
            MkDir(Path_Local("C:\PNXML"))
        Catch ex As Exception
        End Try

        Dim xmlTW As XmlTextWriter = New XmlTextWriter("C:\PNXML\NFe-Cancel.xml", Nothing)
        xmlTW.WriteStartDocument()
        xmlTW.Formatting = Formatting.Indented
        xmlTW.WriteStartElement("EnvioEvento")
        xmlTW.WriteElementString("ModeloDocumento", "NFe")
        xmlTW.WriteElementString("Versao", "4.00")
        xmlTW.WriteElementString("ChaveParceiro", "YOUR_PARTNER_KEY")
        Dim varChaveAcesso As String = Config_VeltaTia("NFe-ChaveAcesso", "", , , varVG_Empresa.CodigoLoja)
        If f_Sobre.LblModo.Text = "Testes" Then
        End If
        ' The same in-place replacement of company fields as in the number lookups. The
        ' environment code below also follows this flag, not the label.
        If varVeltaTiaLocal = True Then
            varChaveAcesso = "YOUR_LOCAL_ACCESS_KEY"
            varVG_Empresa.CNPJ = "00.000.000/0001-00"
            varVG_Empresa.InscricaoEstadual = "000/0000000"
            varVG_Empresa.CRT = "3"
        End If

        xmlTW.WriteElementString("ChaveAcesso", varChaveAcesso)
        xmlTW.WriteStartElement("Evento")
        xmlTW.WriteElementString("NtfCnpjEmissor", Somente_Numero(varVG_Empresa.CNPJ))
        xmlTW.WriteElementString("NtfNumero", varNotaFiscal)
        xmlTW.WriteElementString("NtfSerie", "1")
        ' The key element is written only when the key is not blank after Trim.
        If Trim(varChaveNFe) <> "" Then
            xmlTW.WriteElementString("DocChaAcesso", varChaveNFe)
        End If
        If varVeltaTiaLocal = True Then
            xmlTW.WriteElementString("tpAmb", "2")
        Else
            xmlTW.WriteElementString("tpAmb", "1")
        End If

        Dim varDataHora As String = Format(Date.Now, "yyyy-MM-dd") & "T" & Format(TimeOfDay.AddMinutes(-2), "HH:mm:ss")
        xmlTW.WriteStartElement("EveInf")
        xmlTW.WriteElementString("EveDh", varDataHora)
        ' Same offset rule as the manifest, but the cutoff is a different literal.
        If Date.Now > CType("2019-02-16", Date) Then
            xmlTW.WriteElementString("EveFusoHorario", "-03:00")
        Else
            xmlTW.WriteElementString("EveFusoHorario", "-02:00")
        End If
        xmlTW.WriteElementString("EveTp", "110111")
        xmlTW.WriteElementString("EvenSeq", "1")

        xmlTW.WriteStartElement("Evedet")
        xmlTW.WriteElementString("EveDesc", "Cancelamento")
        ' The protocol element is optional and written only when the protocol is not blank after
        ' Trim.
        If Trim(varNProtocolo) <> "" Then
            xmlTW.WriteElementString("EvenProt", varNProtocolo)
        End If
        ' The justification, including the default, is passed through ASCII_Puro before it is
        ' written.
        xmlTW.WriteElementString("EvexJust", ASCII_Puro(varJustificativa))
        xmlTW.WriteEndElement()

        ' Closes EveInf and Evento; WriteFullEndElement then closes the EnvioEvento root.
        xmlTW.WriteEndElement()
        xmlTW.WriteEndElement()
        xmlTW.WriteFullEndElement()
        xmlTW.Close()

    End Function

End Module
