Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml
Imports System.IO
Imports System.Data.Odbc
Imports System.Threading.Thread

Module Fiscal_NFSe
    ''' <summary>
    ''' Writes a query for a single service invoice, with the same number as first and last. It then
    ''' copies the file into the Entrada folder under varVGPastaMigrate.
    ''' </summary>
    Public Function Gera_Consulta_NFSeNum(ByVal varNumeroNFe As String) As Boolean
        Dim xmlGravado_NFSe As System.Xml.XmlTextWriter
        ' C:\PNXML must already exist here; only Gera_Cancelamento_NFSe creates it.
        xmlGravado_NFSe = New XmlTextWriter("C:\PNXML\NFe-Consulta.xml", Nothing)
        xmlGravado_NFSe.WriteStartDocument()
        xmlGravado_NFSe.Formatting = Formatting.Indented
        xmlGravado_NFSe.WriteStartElement("Consultar")

        xmlGravado_NFSe.WriteElementString("ChaveParceiro", "YOUR_PARTNER_KEY")
        Dim varCChaveAcesso As String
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
        xmlGravado_NFSe.Close()
        ' Up to six copy attempts are made, 500 ms apart, while the UI keeps pumping. If all fail,
        ' no error is raised. An existing file for the same number is overwritten.
        Dim contador As Integer = 0
        Do
            Try
                File.Copy("C:\PNXML\NFe-Consulta.xml", varVGPastaMigrate & "Entrada\Consulta-" & varNumeroNFe & ".xml", True)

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
            MkDir("C:\PNXML")
        Catch ex As Exception

        End Try

        XmlNF1 = New XmlTextWriter("C:\PNXML\NFSe-Cancel.xml", Nothing)
        XmlNF1.WriteStartDocument()
        XmlNF1.Formatting = Formatting.Indented
        XmlNF1.WriteStartElement("EnvioEvento")
        XmlNF1.WriteElementString("ModeloDocumento", "NFSe")
        XmlNF1.WriteElementString("Versao", "1")
        XmlNF1.WriteElementString("ChaveParceiro", "YOUR_PARTNER_KEY")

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

        XmlNF1.WriteEndElement() 'EVENTO


        XmlNF1.WriteEndElement() 'ENVIOEVENTO
        XmlNF1.Close()
    End Function

End Module
