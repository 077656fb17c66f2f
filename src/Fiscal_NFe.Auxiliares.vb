' Helpers for NF-e handling: one turns a SEFAZ status code into a user message and tells the
' caller whether to print in contingency, one maps a CST code to its Portuguese description, and
' one checks a 44-digit access key. Verifica_ChaveNFe passes the first 43 characters to the
' private CalculaDV and compares the result with the 44th. The functions share no state and work
' only on their arguments.
Imports MessagingToolkit.QRCode.Codec
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Xml
Imports System.Data.Odbc

Partial Module Fiscal_NFe
    ''' <summary>
    ''' Returns True only for the status codes listed below. For any other code it returns the False
    ''' set first, shows no message and leaves varImprimirContigencia unchanged. Codes 105, 108 and
    ''' 109 set the flag to True so the caller can print in contingency. The denial and rejection
    ''' codes set it to False.
    ''' </summary>
    Public Function Mensagem_Retorno(ByVal varCRetorno As String, ByRef varImprimirContigencia As Boolean) As Boolean
        Mensagem_Retorno = False

        If varCRetorno = "105" Then
            varImprimirContigencia = True
            MsgBox("Retorno 105 - Documento pendente na fazenda (em processamento).", vbInformation, "Aviso")
            Return True

        ElseIf varCRetorno = "108" Or varCRetorno = "109" Then
            varImprimirContigencia = True
            MsgBox("Retorno 108 - Fazenda em contigência (SEFAZ - fora do ar).", vbInformation, "Aviso")
            Return True

        ElseIf varCRetorno = "205" Then
            varImprimirContigencia = False
            MsgBox("Retorno 205 -Esta NF-e foi DENEGADA, em função de : " & vbNewLine & vbNewLine & "Irregularidade fiscal do destinatário.", vbInformation, "Aviso")
            Return True

        ElseIf varCRetorno = "225" Then
            varImprimirContigencia = False
            MsgBox("Retorno 225 - Falha no Schema XML do lote.", vbInformation, "Aviso")
            Return True

        ElseIf varCRetorno = "232" Then
            varImprimirContigencia = False
            MsgBox("Retorno 232 - Erro na  I.E. inscrição estadual do destinatário, corrija o cadastro do cliente (ou fornecedor).", vbInformation, "Aviso")
            Return True

        ElseIf varCRetorno = "373" Then
            varImprimirContigencia = False
            MsgBox("Retorno 373 -Esta NF-e foi DENEGADA, em função de : " & vbNewLine & vbNewLine & "", vbInformation, "Aviso")
            Return True

        ElseIf varCRetorno = "707" Then
            varImprimirContigencia = False
            MsgBox("Retorno 707 - operacao interestadual para documento estadual.", vbInformation, "Aviso")
            Return True

        End If
    End Function
    '' Função para retorna CST + Descrição 
    Public Function Procura_CSTDesc(varCST As String)
        Procura_CSTDesc = ""
        If LeftPN(Somente_Numero(varCST), 1) = "" Then Exit Function
        ' Three-character codes: a leading 9 is tested on the raw input, and only a 9 followed by
        ' 00 gets a text. Otherwise the two-character value from RigthPN selects the description.
        If Somente_Numero(varCST).ToString.Length = 3 Then
            If LeftPN(varCST, 1) = "9" Then
                If RigthPN(varCST, 2) = "00" Then Return "Simples Nacional - Outros"
                Return ""
            End If
            varCST = RigthPN(varCST, 2)
            If varCST = "00" Then Return "Tributada integralmente"
            If varCST = "10" Then Return "Substituição modo Produção"
            If varCST = "20" Then Return "Com redução da base de cálculo"
            If varCST = "30" Then Return "Isenta por substituição"
            If varCST = "40" Then Return "Isenta"
            If varCST = "41" Then Return "Não tributada"
            If varCST = "50" Then Return "Suspensão"
            If varCST = "51" Then Return "Diferimento"
            If varCST = "60" Then Return "Substituição Tributária"
            If varCST = "70" Then Return "Base reduzida por substituição"
            If varCST = "90" Then Return "Outros"
        End If
        ' Four-character codes are looked up by the three characters RigthPN returns. Any
        ' unmatched code in either branch ends with the empty string assigned at the top.
        If Somente_Numero(varCST).ToString.Length = 4 Then
            varCST = RigthPN(varCST, 3)
            If varCST = "101" Then Return "Tributada com permissão de crédito"
            If varCST = "102" Then Return "Tributada sem permissão de crédito"
            If varCST = "103" Then Return "Isenção do ICMS para faixa de receita bruta"
            If varCST = "201" Then Return "Tributada em substituição com permissão de crédito"
            If varCST = "202" Then Return "Tributada em substituição sem permissão de crédito"
            If varCST = "203" Then Return "Isenção de substituição para faixa de receita bruta"
            If varCST = "300" Then Return "Imune"
            If varCST = "400" Then Return "Não tributada"
            If varCST = "500" Then Return "ICMS cobrado anteriormente por substituição"
            If varCST = "900" Then Return "Outros"
        End If
    End Function
    '' Função para validar chave de 44 digitos , e retorna True caso esteja ok !
    Public Function Verifica_ChaveNFe(ByVal varChave44 As String)
        Dim varDVCalc As Integer
        ' Anything whose Somente_Numero result is not 44 characters long fails at once. Otherwise
        ' the check digit recomputed from the first 43 must equal the 44th character, which
        ' Mid(...)*1 turns into a number for the comparison.
        varChave44 = Somente_Numero(varChave44)
        If varChave44.Length <> 44 Then Return False
        varDVCalc = CalculaDV(Mid(varChave44, 1, 43))

        If varDVCalc <> Mid(varChave44, 44, 1) * 1 Then Return False
        Return True

    End Function
    ''' <summary>
    ''' Modulo-11 check digit with weights 2 to 9 applied from the rightmost digit leftward,
    ''' restarting at 2 after 9. For "123": 3*2 + 2*3 + 1*4 = 16, 16 Mod 11 = 5, so the digit is 11
    ''' - 5 = 6. Remainders 0 and 1 would give 11 and 10, which the check below turns into 0.
    ''' </summary>
    Private Function CalculaDV(ByVal chave43 As String)
        Dim i, varpeso, varSoma As Integer

        varSoma = 0
        varpeso = 2

        For i = Len(chave43) To 1 Step -1
            ' Mid yields a one-character string, and multiplying it relies on implicit numeric
            ' conversion, so chave43 must contain digits only.
            varSoma = varSoma + (Mid(chave43, i, 1) * varpeso)
            varpeso = varpeso + 1
            If varpeso > 9 Then
                varpeso = 2
            End If
        Next

        Dim resto As Integer = varSoma Mod 11
        Dim dv As Integer = 11 - resto

        If dv >= 10 Then dv = 0

        Return dv
    End Function
End Module
