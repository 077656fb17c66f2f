' Wraps the Daruma framework's NFC-e calls for a consumer coupon: opening it with optional
' customer data, selling items, cancelling part of an item, totalling, paying, closing, cancelling
' a whole coupon and printing from an XML file. Each wrapper hands its arguments to one framework
' function and treats a return of 1 as success. For any other code it shows the framework's text
' in a message box. Nothing is returned, so callers never see failures. The in-code note requires
' the open step before any printing command; the module keeps no state between the separate calls.
Imports System.Text
Imports System.Runtime.InteropServices
Imports ZenteVio.DFW.Declaracoes

Module Fiscal__CFe
    ''' <summary>
    ''' Looks up the configured port and speed first. A failed lookup is only reported, and printing
    ''' is still attempted.
    ''' </summary>
    Public Sub CFe_ImprimeXML()
        '........................................VARIAVEIS PADRÃO........................................
        Dim retorno As Integer
        Dim porta As StringBuilder = New StringBuilder(" ", 100)
        porta.Length = 100
        Dim velocidade As StringBuilder = New StringBuilder(" ", 100)
        velocidade.Length = 100
        '........................................VARIAVEIS PADRÃO........................................
        '................................VERIFICA PORTA E VELOCIDADE UTILIZADOS..........................
        retorno = eBuscarPortaVelocidade_DUAL_DarumaFramework()
        If retorno <> 1 Then
            MessageBox.Show(DarumaFramework_Mostrar_Retorno_DUAL(retorno), "Daruma DLL Framework", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' The input and output XML paths are fixed here, so the files are read from and written to
        ' those locations.
        retorno = iCFImprimir_NFCe_Daruma("C:\NFe.xml", "C:\NFEr.xml", "", 48, 1)
        If retorno <> 1 Then
            MessageBox.Show(DarumaFramework_Mostrar_Retorno_NFCe(retorno), "Daruma DLL Framework", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Public Sub CFe_AbrirCupom(Optional ByVal varCPF As String = "", Optional ByVal varNome As String = "", Optional ByVal varEndereco As String = "", Optional ByVal varNumero As String = "",
                              Optional ByVal varBairro As String = "", Optional ByVal varCodMunicipio As String = "", Optional ByVal varMunicipio As String = "", Optional ByVal varUF As String = "", Optional ByVal varCEP As String = "")

        '........................................VARIAVEIS PADRÃO........................................
        Dim retorno As Integer
        ' The constructor sets capacity and Length = 100 pads each builder with null characters to
        ' a full 100. This gives regRetornaValorChave_DarumaFramework room to write the DUAL
        ' PortaComunicacao and Velocidade values into them.
        Dim porta As StringBuilder = New StringBuilder(" ", 100)
        porta.Length = 100
        Dim velocidade As StringBuilder = New StringBuilder(" ", 100)
        velocidade.Length = 100
        '........................................VARIAVEIS PADRÃO........................................

        '................................VERIFICA PORTA E VELOCIDADE UTILIZADOS..........................
        retorno = eBuscarPortaVelocidade_DUAL_DarumaFramework()
        If retorno = 1 Then
            retorno = regRetornaValorChave_DarumaFramework("DUAL", "PortaComunicacao", porta)
            ' The speed is read only after the port read succeeded. retorno then holds the code of
            ' the last read, so one error message covers either failure.
            If retorno = 1 Then
                retorno = regRetornaValorChave_DarumaFramework("DUAL", "Velocidade", velocidade)
            End If

            If retorno = 1 Then
            Else
                MessageBox.Show("Erro ao retornar Porta e Velocidade!", "Daruma DLL Framework", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show(DarumaFramework_Mostrar_Retorno_DUAL(retorno), "Daruma DLL Framework", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        '................................VERIFICA PORTA E VELOCIDADE UTILIZADOS..........................

        ' -- ESTE COMANDO DEVE SER CHAMADO ANTES DE QUALQUER COMANDO DE IMPRESSÃO ! --

        '--------------------------------------------------------PARAMETROS FACULTADOS ABAIXO------------------------------------------------------------------------------------
        '01 - Enviar dados completo do cliente (CPF ou CNPJ, Nome, Endereço, Número, Bairro, Código Município, Nome Município, Sigla do Estado e Cep)
        '02 - Sem logradouro, enviar somente CPF ou CNPJ e Nome, passar nulo para os demais campos
        If varEndereco <> "" Then
            ' When an address is given, number, district, municipality code, municipality name and
            ' state must all be filled; CEP is not checked. Without an address only CPF or CNPJ
            ' and name are sent, and every address field goes as an empty string.
            If varNumero <> "" And varBairro <> "" And varCodMunicipio <> "" And varMunicipio <> "" And varUF <> "" Then
                retorno = aCFAbrir_NFCe_Daruma(varCPF, varNome, varEndereco, varNumero, varBairro, varCodMunicipio, varMunicipio, varUF, varCEP)
                ' Unlike the other calls, the framework's return text is shown here whether or not
                ' the opening succeeded.
                MessageBox.Show(DarumaFramework_Mostrar_Retorno_NFCe(retorno), "Daruma DLL Framework", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' The coupon is not opened in this case.
                MsgBox("Logradouro foi informado, preencha todos os campos obrigatórios!", vbInformation, "Daruma DLL Framework")
            End If
        Else
            retorno = aCFAbrir_NFCe_Daruma(varCPF, varNome, "", "", "", "", "", "", "")
            If retorno <> 1 Then
                MessageBox.Show(DarumaFramework_Mostrar_Retorno_NFCe(retorno), "Daruma DLL Framework", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub
    Public Sub CFe_Vender_Item(ByVal varCodigoItem As String, ByVal varDescricao As String, ByVal varUnidade As String, ByVal varQuantidade As String,
                               ByVal varValorUnitario As String, ByVal varTributacao As String, Optional ByVal varTipoDcAc As String = "D$", Optional ByVal varDescAcres As String = "0,00")

        '........................................VARIAVEIS PADRÃO........................................
        Dim retorno As Integer
        '........................................VARIAVEIS PADRÃO........................................

        retorno = aCFVender_NFCe_Daruma(varTributacao, varQuantidade, varValorUnitario, varTipoDcAc, varDescAcres, varCodigoItem, varUnidade, varDescricao)
        If retorno <> 1 Then
            MessageBox.Show(DarumaFramework_Mostrar_Retorno_NFCe(retorno), "Daruma DLL Framework", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Despite sharing the sale method's name, this two-argument overload cancels part of an item
    ''' through aCFCancelarItemParcial_NFCe_Daruma. Visual Basic picks it by argument count, since
    ''' the sale form needs at least six arguments.
    ''' </summary>
    Public Sub CFe_Vender_Item(ByVal varNumeroItem As String, ByVal varQuantidade As String)
        Dim retorno As Integer
        retorno = ZenteVio.DFW.Declaracoes.aCFCancelarItemParcial_NFCe_Daruma(varNumeroItem, varQuantidade)
        If retorno <> 1 Then
            MessageBox.Show(DarumaFramework_Mostrar_Retorno_NFCe(retorno), "Daruma DLL Framework", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Takes an adjustment type and value in the same form as a sale item; the defaults pass D$ and
    ''' 0,00.
    ''' </summary>
    Public Sub CFe_Totaliza_CFe(Optional ByVal varTipoDcAc As String = "D$", Optional ByVal varDescAcres As String = "0,00")
        Dim retorno As Integer
        retorno = aCFTotalizar_NFCe_Daruma(varTipoDcAc, varDescAcres)
        If retorno <> 1 Then
            MessageBox.Show(DarumaFramework_Mostrar_Retorno_NFCe(retorno), "Daruma DLL Framework", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Public Sub CFe_Efetua_Pgto(ByVal varNomePagamento As String, ByVal varValor As String)

        Dim retorno As Integer
        ' The payment form name and the amount go to the framework as given, the amount as a
        ' comma-decimal string.
        retorno = aCFEfetuarPagamento_NFCe_Daruma(varNomePagamento, varValor)
        If retorno <> 1 Then
            MessageBox.Show(DarumaFramework_Mostrar_Retorno_NFCe(retorno), "Daruma DLL Framework", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Public Sub CFe_Encerra_CFe(Optional ByVal varMensagem As String = "")
        Dim retorno As Integer
        Dim mensagem As String
        mensagem = Space(5000)
        mensagem = varMensagem

        ' tCFEncerrar_NFCe_Daruma receives varMensagem as the closing message, empty by default.
        retorno = ZenteVio.DFW.Declaracoes.tCFEncerrar_NFCe_Daruma(mensagem)
        If retorno <> 1 Then
            MessageBox.Show(DarumaFramework_Mostrar_Retorno_NFCe(retorno), "Daruma DLL Framework", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Public Sub CFe_Cancelar_CFe(ByVal varNumeroNF As String, ByVal varNumeroSerie As String, ByVal varChave As String, ByVal varProtocolo As String, ByVal varJustificativa As String)

        Dim retorno As Integer

        '........................................PARAMETROS DA FUNCAO CFCANCELAR...........................
        'NÚMERO CF - String com o número do cupom fiscal a cancelar
        'SERIE - String com o número de série do cupom
        'CHAVE - String com a chave de acesso do cupom fiscal de 44 dígitos
        'PROTOCOLO - String com o protocolo de resposta de autorização do envio do cupom fiscal
        'JUSTIFICATIVA - String com a justificativa de cancelamento do cupom fiscal
        '........................................PARAMETROS DA FUNCAO CFCANCELAR...........................

        retorno = tCFCancelar_NFCe_Daruma(varNumeroNF, varNumeroSerie, varChave, varProtocolo, varJustificativa)
        If retorno <> 1 Then
            MessageBox.Show(DarumaFramework_Mostrar_Retorno_NFCe(retorno), "Daruma DLL Framework", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
End Module
