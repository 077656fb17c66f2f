Imports System.Net
Imports System.Xml

' Classes de apoio do programa: conferência de NF-e importada, CPF/CNPJ, combos de tela e a
' consulta de CEP por SOAP do cadastro de clientes.
Public Class OwnControlsTests

    <Fact>
    Public Sub Confere_DFe_le_a_chave_e_recusa_digito_errado()
        Dim varXML As New XmlDocument
        Dim varChave As String = ""
        ' The Id holds a 44-digit key after the "NFe" prefix; its last digit is the check digit.
        varXML.LoadXml("<nfeProc xmlns='http://www.portalfiscal.inf.br/nfe'><NFe><infNFe Id='NFe43121201123456000199550010000001231123456785'/></NFe></nfeProc>")
        Assert.True(cXML.Confere_DFe(varXML, varChave))
        ' The key comes back through the ByRef argument, without the prefix.
        Assert.Equal("43121201123456000199550010000001231123456785", varChave)
        ' The same key with only its last digit changed from 5 to 0; this document also has no
        ' nfeProc wrapper and no namespace.
        varXML.LoadXml("<NFe><infNFe Id='NFe43121201123456000199550010000001231123456780'/></NFe>")
        Assert.False(cXML.Confere_DFe(varXML, varChave))
    End Sub

    <Fact>
    Public Sub Confere_CPF_CNPJ_escolhe_a_regra_pelo_tamanho()
        ' Fourteen digits, checked as a CNPJ; the next line has eleven, checked as a CPF. The mask
        ' characters are part of the input.
        Assert.True(cFormat.Confere_CPF_CNPJ("11.222.333/0001-81"))
        Assert.True(cFormat.Confere_CPF_CNPJ("111.444.777-35"))
        ' Differs from the valid CPF above only in the last check digit.
        Assert.False(cFormat.Confere_CPF_CNPJ("111.444.777-36"))
        Assert.False(cFormat.Confere_CPF_CNPJ(""))
    End Sub

    <Fact>
    Public Sub Combo_de_caixas_escolhe_o_configurado_ou_o_padrao()
        Dim cboCaixa As New Windows.Forms.ComboBox
        cCombobox.AddItem(cboCaixa, "(Todos)", "")
        cCombobox.AddItem(cboCaixa, "002", "002")
        ' "005" is not among the values, so the default index 0 is selected, and its value is "".
        cCombobox.SetIndex(cboCaixa, "005", 0)
        Assert.Equal("", cCombobox.GetValue(cboCaixa))
        cCombobox.SetIndex(cboCaixa, "002", 0)
        Assert.Equal("002", cCombobox.GetValue(cboCaixa))
    End Sub

    <Fact>
    Public Sub Consulta_CEP_le_o_resultado_e_falha_sem_servico()
        ' A local HttpListener on a random port answers the SOAP call.
        Dim varPorta As Integer = New Random().Next(20000, 40000)
        Dim varServidor As New HttpListener
        varServidor.Prefixes.Add("http://127.0.0.1:" & varPorta & "/")
        varServidor.Start()
        ' Serves one request: GetContext blocks until the call arrives, then the reply is a SOAP
        ' envelope whose result is XML escaped as text.
        Dim varTarefa = Threading.Tasks.Task.Run(
            Sub()
                Dim varContexto = varServidor.GetContext()
                Dim varResultado As String = "&lt;CEP&gt;&lt;Logradouro&gt;Rua A&lt;/Logradouro&gt;&lt;/CEP&gt;"
                Dim varBytes As Byte() = Text.Encoding.UTF8.GetBytes("<soap:Envelope xmlns:soap='http://schemas.xmlsoap.org/soap/envelope/'><soap:Body><ConsultaCEPxmlResponse xmlns='http://tempuri.org/'><ConsultaCEPxmlResult>" & varResultado & "</ConsultaCEPxmlResult></ConsultaCEPxmlResponse></soap:Body></soap:Envelope>")
                varContexto.Response.OutputStream.Write(varBytes, 0, varBytes.Length)
                varContexto.Response.Close()
            End Sub)
        Try
            Dim objWS As New cpn_ConsomeWS
            objWS.URLWSDL = "http://127.0.0.1:" & varPorta & "/wspnacbr.asmx?WSDL"
            objWS.XMLe = "<ConsultaCEPxml xmlns='http://tempuri.org/'><varCEP>90000000</varCEP></ConsultaCEPxml>"
            Assert.True(objWS.ExecutaWSe)
            ' The Logradouro node is found by XPath, so the escaped result came back as parsed
            ' XML.
            Assert.Equal("Rua A", objWS.SoapRetXML.SelectSingleNode("//Logradouro").InnerText)
            ' Waiting lets the server task finish before the listener is closed in Finally.
            varTarefa.Wait()
        Finally
            varServidor.Close()
        End Try
        Dim objFalha As New cpn_ConsomeWS
        objFalha.URLWSDL = "http://127.0.0.1:" & varPorta & "/wspnacbr.asmx?WSDL"
        objFalha.XMLe = "<ConsultaCEPxml xmlns='http://tempuri.org/'><varCEP>90000000</varCEP></ConsultaCEPxml>"
        ' With the listener closed, nothing answers on that port, so the call returns False and
        ' leaves SoapRetXML as Nothing.
        Assert.False(objFalha.ExecutaWSe)
        Assert.Null(objFalha.SoapRetXML)
    End Sub

End Class
