Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml
Imports System.IO
Imports System.Data.Odbc
Imports System.Threading.Thread

''' <summary>
''' Builds NFS-e request files for a connector: a status query for one invoice number, a
''' cancellation event, and a batch of RPS issue requests taken from the grid on f_NFSeLote. Each
''' routine writes a fixed working file under C:\PNXML with XmlTextWriter, closes it, and then, for
''' the query and the batch, copies it into the Entrada subfolder of varVGPastaMigrate, retrying
''' when the copy fails. All of them read the access key through Config_VeltaTia for the store in
''' varVG_Empresa.CodigoLoja and write tpAmb from a mode flag. They also read company data from the
''' shared varVG_Empresa, which the query and the cancellation overwrite in test or local mode. The
''' working file names are fixed, so each file must be closed and copied before the same routine
''' writes the next one.
''' </summary>
Module Fiscal_NFSe
    ''' <summary>
    ''' Writes a query for a single service invoice, with the same number as first and last. It then
    ''' copies the file into the Entrada folder under varVGPastaMigrate.
    ''' </summary>
    Public Function Gera_Consulta_NFSeNum(ByVal varNumeroNFe As String) As Boolean
        ' A Nothing encoding makes XmlTextWriter write UTF-8. The element order below (keys, then
        ' Consulta, then ParametrosConsulta) is the order the writer emits.
        Dim xmlGravado_NFSe As System.Xml.XmlTextWriter
        ' C:\PNXML is created here if missing, as Gera_Cancelamento_NFSe also does.
        Directory.CreateDirectory(Path_Local("C:\PNXML"))
        ' The fixed working path is truncated and rewritten on every call. Only the copy in
        ' Entrada carries the invoice number.
        xmlGravado_NFSe = New XmlTextWriter("C:\PNXML\NFe-Consulta.xml", Nothing)
        xmlGravado_NFSe.WriteStartDocument()
        xmlGravado_NFSe.Formatting = Formatting.Indented
        ' Consultar is the root element and is closed by the WriteFullEndElement call after
        ' ParametrosConsulta.
        xmlGravado_NFSe.WriteStartElement("Consultar")

        xmlGravado_NFSe.WriteElementString("ChaveParceiro", "YOUR_PARTNER_KEY")
        Dim varCChaveAcesso As String
        ' The key is looked up per store code. In Testes mode it is replaced just below, before it
        ' is written.
        varCChaveAcesso = Config_VeltaTia("NFe-ChaveAcesso", "", False, False, varVG_Empresa.CodigoLoja, "")
        ' Test mode is read from the label on f_Sobre. It swaps the access key here and sets tpAmb
        ' 2 (homologation) instead of 1 (production) below.
        If f_Sobre.LblModo.Text = "Testes" Then
            varCChaveAcesso = "YOUR_TEST_ACCESS_KEY"
        End If
        xmlGravado_NFSe.WriteElementString("ChaveAcesso", varCChaveAcesso)
        xmlGravado_NFSe.WriteStartElement("Consulta")
        xmlGravado_NFSe.WriteElementString("ModeloDocumento", "NFSe")
        xmlGravado_NFSe.WriteElementString("Versao", "1.00")
        If f_Sobre.LblModo.Text = "Testes" Then
            xmlGravado_NFSe.WriteElementString("tpAmb", "2")
        Else
            xmlGravado_NFSe.WriteElementString("tpAmb", "1")
        End If
        ' Overwrites the shared company CNPJ. The second value wins and stays in varVG_Empresa
        ' after this call.
        If f_Sobre.LblModo.Text = "Testes" Then
            varVG_Empresa.CNPJ = "11.222.333/0001-44"
            varVG_Empresa.CNPJ = "22.333.444/0001-55"
        End If
        xmlGravado_NFSe.WriteElementString("CnpjEmissor", Somente_Numero(varVG_Empresa.CNPJ))
        xmlGravado_NFSe.WriteElementString("NumeroInicial", varNumeroNFe)
        xmlGravado_NFSe.WriteElementString("NumeroFinal", varNumeroNFe)
        xmlGravado_NFSe.WriteElementString("Serie", "1")
        xmlGravado_NFSe.WriteEndElement() 'CONSULTA
        xmlGravado_NFSe.WriteStartElement("ParametrosConsulta")
        xmlGravado_NFSe.WriteElementString("Situacao", "S")
        xmlGravado_NFSe.WriteElementString("XMLCompleto", "S")
        xmlGravado_NFSe.WriteElementString("XMLLink", "S")
        xmlGravado_NFSe.WriteElementString("PDFBase64", "S")
        xmlGravado_NFSe.WriteElementString("PDFLink", "S")
        xmlGravado_NFSe.WriteEndElement() 'PARAMETROSCONSULTA
        xmlGravado_NFSe.WriteFullEndElement()
        ' Close flushes and releases the working file, which must happen before File.Copy reads
        ' it.
        xmlGravado_NFSe.Close()
        ' Up to six copy attempts are made, 500 ms apart, while the UI keeps pumping. If all fail,
        ' no error is raised and False is returned. An existing file for the same number is overwritten.
        Dim contador As Integer = 0
        ' A successful copy reaches Exit Do and never touches the counter. A failure jumps to L0,
        ' so only failures advance contador. The sixth failure makes contador 6 and ends the loop
        ' with the result still False.
        Do
            Try
                ' varVGPastaMigrate is joined to the path as plain text, so it must already end
                ' with a separator. For number 125 the target is Entrada\Consulta-125.xml.
                File.Copy("C:\PNXML\NFe-Consulta.xml", varVGPastaMigrate & "Entrada\Consulta-" & varNumeroNFe & ".xml", True)
                Gera_Consulta_NFSeNum = True

            Catch ex As Exception
                Application.DoEvents()
                Sleep(500)
                GoTo L0
            End Try
            Exit Do
L0:
            contador = contador + 1
        Loop Until contador > 5
    End Function

    ''' <summary>
    ''' Writes C:\PNXML\NFSe-Cancel.xml only, replacing any earlier file. The justification is
    ''' passed through ASCII_Puro.
    ''' </summary>
    Public Function Gera_Cancelamento_NFSe(ByVal varNumeroNFSe As String, ByVal varSerie As String, Optional ByVal varJustificativa As String = "erro nos dados do documento") As Boolean
        Dim XmlNF1 As System.Xml.XmlTextWriter
        Dim varCChaveAcesso As String
        Try
            ' MkDir throws when the folder exists; the empty Catch lets that case carry on.
            MkDir(Path_Local("C:\PNXML"))
        Catch ex As Exception

        End Try

        ' The root EnvioEvento holds the model, version and keys, followed by one Evento block for
        ' the invoice and series given.
        XmlNF1 = New XmlTextWriter("C:\PNXML\NFSe-Cancel.xml", Nothing)
        XmlNF1.WriteStartDocument()
        XmlNF1.Formatting = Formatting.Indented
        XmlNF1.WriteStartElement("EnvioEvento")
        XmlNF1.WriteElementString("ModeloDocumento", "NFSe")
        XmlNF1.WriteElementString("Versao", "1")
        XmlNF1.WriteElementString("ChaveParceiro", "YOUR_PARTNER_KEY")

        ' The key comes from the store settings unless the varVeltaTiaLocal branch below replaces
        ' it.
        varCChaveAcesso = Config_VeltaTia("NFe-ChaveAcesso", "", False, False, varVG_Empresa.CodigoLoja, "")
        If f_Sobre.LblModo.Text = "Testes" Then

        End If

        ' Local mode swaps the access key and the company data in varVG_Empresa, and these stay
        ' changed after the call. It also selects tpAmb 2. Here the environment comes from
        ' varVeltaTiaLocal, not from the Testes label.
        If varVeltaTiaLocal Then
            varCChaveAcesso = "YOUR_LOCAL_ACCESS_KEY"
            varVG_Empresa.CNPJ = "33.444.555/0001-66"
            varVG_Empresa.InscricaoEstadual = "000/0000000"
            varVG_Empresa.CRT = "3"
        End If
        XmlNF1.WriteElementString("ChaveAcesso", varCChaveAcesso)
        XmlNF1.WriteStartElement("Evento")
        ' The CNPJ is read after the local-mode override, so in local mode the event carries the
        ' local company's CNPJ.
        XmlNF1.WriteElementString("CNPJ", Somente_Numero(varVG_Empresa.CNPJ))
        XmlNF1.WriteElementString("NFSeNumero", varNumeroNFSe)
        XmlNF1.WriteElementString("NtfSerie", varSerie)
        ' 110111 is the cancellation event type.
        XmlNF1.WriteElementString("EveTp", "110111")
        If varVeltaTiaLocal Then
            XmlNF1.WriteElementString("tpAmb", "2")
        Else
            XmlNF1.WriteElementString("tpAmb", "1")
        End If
        XmlNF1.WriteElementString("EveCodigo", "1")
        XmlNF1.WriteElementString("EveMotivo", ASCII_Puro(varJustificativa))

        ' The first WriteEndElement closes Evento, the second closes EnvioEvento, and Close writes
        ' the file to disk.
        XmlNF1.WriteEndElement() 'EVENTO


        XmlNF1.WriteEndElement() 'ENVIOEVENTO
        XmlNF1.Close()
    End Function

    ''' <summary>
    ''' Writes one RPS request per selected row of f_NFSeLote (rows already issued as NFS-e are
    ''' skipped) into the connector's Entrada as NFSe-number.xml. A row without RPS takes the next
    ''' number (NFSe-NumeroRPS) and is recorded by Atualiza_Situacao; a row sent again keeps its
    ''' number and is recorded by Grava_NumeroRPS. The answers are read later by the status queries.
    ''' </summary>
    Public Sub Gera_NFSeLote_XML()
        ' The key is read once and reused for every row of the batch. Testes mode swaps it for the
        ' whole run.
        Dim varChaveAcesso As String = Config_VeltaTia("NFe-ChaveAcesso", "", False, False, varVG_Empresa.CodigoLoja, "")
        If f_Sobre.LblModo.Text = "Testes" Then varChaveAcesso = "YOUR_TEST_ACCESS_KEY"
        Dim varAliquota As Double = 0
        ' The rate is a percentage typed in txtISSQN. Non-numeric text leaves it at 0, so every
        ' row gets ValorIss 0.00 and Aliquota 0.0000.
        If IsNumeric(f_NFSeLote.txtISSQN.Text) Then varAliquota = CDbl(f_NFSeLote.txtISSQN.Text)

        Try
            MkDir(Path_Local("C:\PNXML"))
        Catch ex As Exception
        End Try

        ' Rows are visited in grid order, and the index g is later passed back to f_NFSeLote to
        ' record the result for that row.
        For g As Integer = 0 To f_NFSeLote.grdLote.Rows.Count - 1
            Dim varLinha As DataGridViewRow = f_NFSeLote.grdLote.Rows(g)
            ' CBool needs the Seleciona text to be a Boolean or a number. Unticked rows are
            ' skipped before any number is reserved.
            If CBool(varLinha.Cells("Seleciona").FormattedValue.ToString) = False Then Continue For
            If varLinha.Cells("Situacao").FormattedValue.ToString = "NFS-e" Then Continue For

            Dim varRPS As String = varLinha.Cells("RPS").FormattedValue.ToString
            Dim varNovo As Boolean = (varRPS = "")
            If varNovo Then
                ' The stored counter is advanced before the file is built. For example, a stored
                ' "41" gives this row 41 and saves 42. Non-numeric text gives Val 0, so the next
                ' stored value is 1. The counter stays advanced even if the copy below fails.
                varRPS = Config_VeltaTia("NFSe-NumeroRPS", "1", False, False, varVG_Empresa.CodigoLoja, "")
                Config_VeltaTia("NFSe-NumeroRPS", CStr(Val(varRPS) + 1), False, True, varVG_Empresa.CodigoLoja, "")
            End If
            ' Updating the label and calling DoEvents keeps the form repainting while rows are
            ' processed.
            f_NFSeLote.LblProcessando.Text = "Gerando RPS : " & varRPS & " - " & varLinha.Cells("Cliente").FormattedValue.ToString
            Application.DoEvents()

            Dim varValor As Double = 0
            ' "R$" is stripped and the rest is parsed with the current culture. Text that is not
            ' numeric leaves the value at 0.
            If IsNumeric(varLinha.Cells("Valor").FormattedValue.ToString.Replace("R$", "")) Then varValor = CDbl(varLinha.Cells("Valor").FormattedValue.ToString.Replace("R$", ""))
            Dim varRetido As String = UCase(varLinha.Cells("Retido").FormattedValue.ToString)
            Dim varDoc As String = Somente_Numero(varLinha.Cells("CPF").FormattedValue.ToString)
            ' The provider's UF is the fallback. It is replaced by the client's UF from clientes
            ' only when a row is found and the field is not empty.
            Dim varUF As String = varVG_Empresa.UF
            Dim dtUF As New DataTable
            ' A parameterized lookup on BancoDados.ADOCom runs once per processed row.
            Dim daUF As New MySql.Data.MySqlClient.MySqlDataAdapter("Select UF from clientes Where Codigo = @Codigo", BancoDados.ADOCom)
            daUF.SelectCommand.Parameters.AddWithValue("@Codigo", varLinha.Cells("CodigoCliente").FormattedValue.ToString)
            daUF.Fill(dtUF)
            If dtUF.Rows.Count > 0 AndAlso dtUF.Rows(0)("UF").ToString <> "" Then varUF = dtUF.Rows(0)("UF").ToString

            ' Every row reuses the same working file. It is rewritten here and copied out under
            ' its RPS number before the next row begins.
            Dim XmlRPS As New XmlTextWriter("C:\PNXML\NFSe.xml", Nothing)
            XmlRPS.WriteStartDocument()
            XmlRPS.Formatting = Formatting.Indented
            XmlRPS.WriteStartElement("Envio")
            XmlRPS.WriteElementString("ModeloDocumento", "NFSe")
            XmlRPS.WriteElementString("Versao", "1.00")
            XmlRPS.WriteElementString("ChaveParceiro", "YOUR_PARTNER_KEY")
            XmlRPS.WriteElementString("ChaveAcesso", varChaveAcesso)
            If f_Sobre.LblModo.Text = "Testes" Then
                XmlRPS.WriteElementString("tpAmb", "2")
            Else
                XmlRPS.WriteElementString("tpAmb", "1")
            End If
            XmlRPS.WriteStartElement("InfRps")
            XmlRPS.WriteStartElement("IdentificacaoRps")
            XmlRPS.WriteElementString("Numero", varRPS)
            XmlRPS.WriteElementString("Serie", "1")
            XmlRPS.WriteElementString("Tipo", "1")
            XmlRPS.WriteEndElement()
            ' The timestamp is built from two Date.Now reads in the form yyyy-MM-ddTHH:mm:ss.
            XmlRPS.WriteElementString("DataEmissao", Format(Date.Now, "yyyy-MM-dd") & "T" & Format(Date.Now, "HH:mm:ss"))
            XmlRPS.WriteElementString("NaturezaOperacao", "1")
            ' Only CRT "1" is reported as 1. Any other value, including empty, is reported as 2.
            XmlRPS.WriteElementString("OptanteSimplesNacional", IIf(varVG_Empresa.CRT = "1", "1", "2"))
            XmlRPS.WriteElementString("Status", "1")
            XmlRPS.WriteStartElement("Servico")
            XmlRPS.WriteStartElement("Valores")
            ' Format follows the current culture, and Replace turns a decimal comma into a point.
            ' With value 150 and rate 5 the output is ValorServicos 150.00, ValorIss 7.50
            ' (150*5/100 rounded to 2 places) and Aliquota 0.0500.
            XmlRPS.WriteElementString("ValorServicos", Format(varValor, "0.00").Replace(",", "."))
            ' Retido is already uppercased, so "1", "S" or "Sim" give 1. Anything else, including
            ' empty, gives 2.
            XmlRPS.WriteElementString("IssRetido", IIf(varRetido = "1" Or varRetido.StartsWith("S"), "1", "2"))
            XmlRPS.WriteElementString("ValorIss", Format(Math.Round(varValor * varAliquota / 100, 2), "0.00").Replace(",", "."))
            XmlRPS.WriteElementString("Aliquota", Format(varAliquota / 100, "0.0000").Replace(",", "."))
            XmlRPS.WriteEndElement()
            XmlRPS.WriteElementString("ItemListaServico", f_NFSeLote.lblCodPrefeitura.Text)
            XmlRPS.WriteElementString("CodigoCnae", Somente_Numero(f_NFSeLote.lblCNAE.Text))
            XmlRPS.WriteElementString("Discriminacao", ASCII_Puro(f_NFSeLote.txtServico.Text))
            XmlRPS.WriteElementString("CodigoMunicipio", Somente_Numero(varVG_Empresa.CodigoMunicipio))
            XmlRPS.WriteEndElement()
            XmlRPS.WriteStartElement("Prestador")
            XmlRPS.WriteElementString("Cnpj", Somente_Numero(varVG_Empresa.CNPJ))
            XmlRPS.WriteElementString("InscricaoMunicipal", Somente_Numero(varVG_Empresa.InscricaoMunicipal))
            XmlRPS.WriteEndElement()
            XmlRPS.WriteStartElement("Tomador")
            XmlRPS.WriteStartElement("IdentificacaoTomador")
            XmlRPS.WriteStartElement("CpfCnpj")
            ' A 14-digit document is written as Cnpj. Any other length, including empty, is
            ' written as Cpf.
            If varDoc.Length = 14 Then
                XmlRPS.WriteElementString("Cnpj", varDoc)
            Else
                XmlRPS.WriteElementString("Cpf", varDoc)
            End If
            XmlRPS.WriteEndElement()
            XmlRPS.WriteEndElement()
            XmlRPS.WriteElementString("RazaoSocial", ASCII_Puro(varLinha.Cells("Cliente").FormattedValue.ToString))
            XmlRPS.WriteStartElement("Endereco")
            XmlRPS.WriteElementString("Endereco", ASCII_Puro(varLinha.Cells("Endereco").FormattedValue.ToString))
            XmlRPS.WriteElementString("Numero", varLinha.Cells("Numero").FormattedValue.ToString)
            XmlRPS.WriteElementString("Bairro", ASCII_Puro(varLinha.Cells("Bairro").FormattedValue.ToString))
            ' Up to ten characters starting at the fifth of the CodMunicipio cell are passed
            ' through DesCripto, and the result is written as the code.
            XmlRPS.WriteElementString("CodigoMunicipio", DesCripto(Mid(varLinha.Cells("CodMunicipio").FormattedValue.ToString, 5, 10)))
            XmlRPS.WriteElementString("Uf", varUF)
            XmlRPS.WriteElementString("Cep", Somente_Numero(varLinha.Cells("CEP").FormattedValue.ToString))
            XmlRPS.WriteEndElement()
            ' The Contato block is written only when the row has an e-mail.
            If varLinha.Cells("Email").FormattedValue.ToString <> "" Then
                XmlRPS.WriteStartElement("Contato")
                XmlRPS.WriteElementString("Email", varLinha.Cells("Email").FormattedValue.ToString)
                XmlRPS.WriteEndElement()
            End If
            XmlRPS.WriteEndElement() 'TOMADOR
            XmlRPS.WriteEndElement() 'INFRPS
            ' WriteFullEndElement closes Envio, and Close flushes the file before the copy reads
            ' it.
            XmlRPS.WriteFullEndElement() 'ENVIO
            XmlRPS.Close()

            ' Here Exit Do sits inside the Try, so there are up to six attempts. If all of them
            ' fail, the row keeps its previous RPS and situation and the loop moves to the next
            ' row.
            Dim varCopiado As Boolean = False
            Dim contador As Integer = 0
            Do
                Try
                    File.Copy("C:\PNXML\NFSe.xml", varVGPastaMigrate & "Entrada\NFSe-" & varRPS & ".xml", True)
                    varCopiado = True
                    Exit Do
                Catch ex As Exception
                    Application.DoEvents()
                    Sleep(500)
                End Try
                contador = contador + 1
            Loop Until contador > 5
            If varCopiado = False Then Continue For

            ' The grid is changed only after a successful copy. RPS-Pendente marks the row as
            ' waiting for the connector's answer.
            varLinha.Cells("RPS").Value = varRPS
            varLinha.Cells("Situacao").Value = "RPS-Pendente"
            If varNovo Then
                f_NFSeLote.Atualiza_Situacao(g)
            Else
                f_NFSeLote.Grava_NumeroRPS(g)
            End If
        Next
    End Sub

End Module
