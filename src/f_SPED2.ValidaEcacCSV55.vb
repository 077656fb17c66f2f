Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class f_SPED2
    Inherits System.Windows.Forms.Form

    Private Sub ValidaEcacCSV_55()
        ' --------------------------------------------------
        ' Processa arquivo Ecac e verifica notas de 55
        ' que todas fazem parte de um lote e estão 
        ' com número sequencia, válidas e tem XML
        ' --------------------------------------------------
        Dim c As String, bd As String

        Dim Serie As String
        Dim DataEmissao As Date, DataReferencia As Date
        Dim Numero As String, Valor As String, ValorST As String
        Dim Aliquota As String, Situacao As String
        Dim h As String

        Dim InsereBD As Boolean
        Dim NomeArq As String
        Dim Datas As String

        ' configura 
        grdEcac.Rows.Clear()

        Dim Diretorio As String = CStr(BancoDados.Config_VeltaTia("NFe-PatchSave", "", False, False, "*", ""))

        ' Starts at the first of the chosen month so the latest emission date can only raise it.
        LblDataFinalEcac.Text = "01/" & Format(cmdMesAno.Value, "MM/yyyy")

        h = "0000"

        LblEcacQtd.Text = "0"
        LblEcacTotal.Text = "0"

        Dim Chave As String, Atual As String, Valor_BD As String, ValorICMS_BD As String

        ' Starts at -2 so the header line becomes -1 and is skipped; data rows then count from 0,
        ' and cont - Ignoradas is the grid row index.
        Dim cont As Integer = -2
        Dim Coluna As String
        Dim Ignoradas As Integer = 0

        For Each lin As String In File.ReadLines(LblArquivoEcac.Text)
            Dim RestoLinha As String = lin

            cont = cont + 1
            InsereBD = False
            If cont = -1 Then
            Else
                ' DataEmissao 0
                DataEmissao = CDate(Mid(RestoLinha, 1, InStr(RestoLinha, ";") - 1))
                ' Each step drops one field up to the next ";"; 999999 only means the rest of the
                ' line. The comment gives the field index dropped.
                RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' Empresa 1
                RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' local 2
                RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' Modelo 3
                RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' Serie 4
                RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' CNPJ 5
                RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' Situacao 6
                RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' CFOP 7
                RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' Tipo 8
                RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' Finalidade 9
                RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' Data Entrada 10
                RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' a 11
                Coluna = Mid(RestoLinha, 1, InStr(RestoLinha, ";") - 1)
                ' Field 12 is the model; rows that are not 55 are counted in Ignoradas and add no
                ' grid row.
                If Coluna <> "55" Then
                    Ignoradas = Ignoradas + 1
                    GoTo proximaColuna
                Else
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' Especie 12
                    Serie = Mid(RestoLinha, 1, InStr(RestoLinha, ";") - 1)
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' Numero Superior de NF 13
                    ' Pads the number to six digits, e.g. "123" becomes "000123", the form used in
                    ' the query and in the file names.
                    Numero = Format(CDbl(Mid(RestoLinha, 1, InStr(RestoLinha, ";") - 1)) * 1, "000000")
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' Numero Inferior de NF 14
                    Valor = Mid(RestoLinha, 1, InStr(RestoLinha, ";") - 1)
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' Numero Superior de NF 15
                    Valor = Mid(RestoLinha, 1, InStr(RestoLinha, ";") - 1)
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' Valor total 16
                    Aliquota = Mid(RestoLinha, 1, InStr(RestoLinha, ";") - 1)
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' Valor Desconto 17
                    ValorST = Mid(RestoLinha, 1, InStr(RestoLinha, ";") - 1)
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' Base ICMS normal 18
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' ICMS normal 19
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' ICMS substituição 20
                    RestoLinha = Mid(RestoLinha, InStr(RestoLinha, ";") + 1, 999999) ' IPI 21
                    h = Mid(RestoLinha, 1, InStr(RestoLinha, ";") - 1)
                End If

                ' identifica o ultimo lote
                If CDate(LblDataFinalEcac.Text) < DataEmissao Then
                    LblDataFinalEcac.Text = Format(DataEmissao, "dd/MM/yyyy")
                End If

                ' Invoices later than the system's final date are counted in Ignoradas and left out
                ' of the grid.
                If Format(DataEmissao, "yyyyMMdd") > Format(CDate(LblDataFinalSistema.Text), "yyyyMMdd") Then
                    Ignoradas = Ignoradas + 1
                    GoTo proximaColuna
                End If

                grdEcac.Rows.Add()
                ' Ignoradas counts data rows that added no grid row, so cont - Ignoradas is the row just
                ' added; e.g. cont = 5 with Ignoradas = 2 gives row 3, the fourth row added.
                grdEcac.Rows(cont - Ignoradas).Cells("EcacData").Value = DataEmissao
                grdEcac.Rows(cont - Ignoradas).Cells("EcacSerie").Value = Serie
                grdEcac.Rows(cont - Ignoradas).Cells("EcacNumero").Value = Numero
                grdEcac.Rows(cont - Ignoradas).Cells("EcacValor").Value = Valor
                grdEcac.Rows(cont - Ignoradas).Cells("EcacSituacao").Value = "Verificando..."
                LblEcacQtd.Text = CDbl(LblEcacQtd.Text) * 1 + 1
                LblEcacTotal.Text = Format(CDbl(LblEcacTotal.Text) * 1 + CDbl(Valor) * 1, "#,##0.00")
                ' The pipes around each date keep InStr from matching part of another date, so
                ' each day is stored once.
                If InStr(Datas, Format(DataEmissao, "|yyyyMMdd|")) = 0 Then Datas = Datas & Format(DataEmissao, "|yyyyMMdd|")

' Re-entered after each delete: the query runs again, so every sale of this number, series (ECF, or
' none stored) and month that differs is removed one per pass, and once none remain the invoice goes to the XML download.
XRepeteNFe:
                LblEcac.Text = "Processando ... " & CStr(cont) & " " & CStr(DataEmissao) & " " & Numero
                System.Windows.Forms.Application.DoEvents()

                ' backup vendas gravadas
                c = "Select * from VendaC Where N_NFe = '" & Numero & "' and (ECF = @Serie or ECF is null or ECF = '') and mid(Data, 1, 7) = '" & Format(cmdMesAno.Value, "yyyy-MM") & "' "
                Dim DadosB As New MySqlDataAdapter(c, BancoDados.ADOCom)
                DadosB.SelectCommand.Parameters.AddWithValue("@Serie", Serie)
                Dim DadosBT As New DataTable
                Dim autoCmdB As New MySqlCommandBuilder(DadosB)
                DadosB.Fill(DadosBT)

                ' verifica se venda ja foi lançada
                If DadosBT.Rows.Count > 0 Then
                    ' Only the first row returned is compared and later updated.
                    Chave = DadosBT.Rows(0)("N_NFe").ToString
                    Atual = DadosBT.Rows(0)("TotalVenda").ToString * 1
                    Valor_BD = DadosBT.Rows(0)("TotalVenda").ToString * 1
                    ValorICMS_BD = DadosBT.Rows(0)("ValorICMS").ToString * 1

                    ' CDbl follows the current culture, so the decimal separator in the file and
                    ' in TotalVenda must both read under it.
                    If CDbl(Valor) * 1 <> CDbl(Atual) * 1 Then
                        ' pega dados para confirmar com Ecac
                        AFuncoes.GravaLogTXT("c:\NFCe-BD-Ecac.TXT", Chave & "." & bd & " Dif. valor : " & Atual & " " & Valor)
                        ' Exclui venda e reincere
                        Atual = DadosBT.Rows(0)("id_Chave").ToString
                        BancoDados.Comando_SQL("Delete from vendac where id_Chave = '" & Atual & "'", False)
                        GoTo XRepeteNFe
                    End If
                    If CDbl(ValorST) * 1 <> CDbl(ValorICMS_BD) * 1 Then
                        ' pega dados para confirmar com Ecac
                        AFuncoes.GravaLogTXT("c:\NFCe-BD-Ecac.TXT", Chave & "." & bd & " Dif. valor ICMS : " & ValorICMS_BD & " " & ValorST)
                        ' Exclui venda e reincere
                        Atual = DadosBT.Rows(0)("id_Chave").ToString
                        BancoDados.Comando_SQL("Delete from vendac where id_Chave = '" & Atual & "'", False)
                        GoTo XRepeteNFe
                    End If
                Else
                    GoTo XRepeteNFeNuvem
                End If

                ' processa NFE ...

                LblEcac.Text = "Validando ... " & CStr(cont) & " " & CStr(DataEmissao) & " " & Numero
                grdEcac.Rows(cont - Ignoradas).Cells("EcacSituacao").Value = "Validando..."
                System.Windows.Forms.Application.DoEvents()

                InsereBD = True
                Dim NF As DataRow = DadosBT.Rows(0)
                NF("Situacao") = "1"
                NF("SituacaoNF") = "00"
                ' The command builder derives the UPDATE from the SELECT *, so VendaC needs a key
                ' column in the result for Update to work.
                autoCmdB.GetUpdateCommand()
                DadosB.Update(DadosBT)

                ' Hidden rows are invoices whose sale matched and was marked valid; visible rows
                ' are the ones left to check.
                grdEcac.Rows(cont - Ignoradas).Visible = False
                GoTo proximaColuna

XRepeteNFeNuvem:
                grdEventos.Rows.Add("Baixando XML NF-e : " & Numero & "." & Serie)
                ' Once more than nine events exist, scrolls so the newest ones stay in view.
                If grdEventos.Rows.Count > 9 Then grdEventos.FirstDisplayedScrollingRowIndex = grdEventos.Rows.Count - 8

                ' verifica retorno
                LblEcac.Text = "Baixando XML... " & Numero & "." & Serie
                grdEcac.Rows(cont - Ignoradas).Cells("EcacSituacao").Value = "Baixando XML..."
                System.Windows.Forms.Application.DoEvents()

                Dim Arq As String
                LblStatus.Text = "Atualizando NFC-e ... " & Numero

                System.Windows.Forms.Application.DoEvents()
                ' *********************************************
                ' Limpa MIGRATE
                ' *********************************************
                Fiscal_NFe.Limpa_Migrate(True, False)
                Fiscal_NFe.Gera_Consulta_NFeNum(Numero, "", "", "")

                ' Built with the same six-digit number so the file checked matches the
                ' consultation just generated.
                Arq = "Consulta-" & Format(CDbl(Numero) * 1, "000000") & ".xml"
                Dim tam As Integer = 30
                Dim Modo As String = "nuvem"
                Dim LoteConsulta As Boolean = False
                Dim Data_Receb As String = ""
                Dim Lote As String
                Dim Modelo As String

                If Fiscal_NFe.Verifica_Retorno(Numero, tam, Arq, Modo, Situacao, Lote, LoteConsulta, Modelo, Data_Receb) Then

                    BancoDados.Grava_Log_M("Ecac", "ConsultaNFe", Numero & "." & Serie, "Retorno : " & Situacao)
                    AFuncoes.GravaLogTXT("c:\NFCe-Consultas.TXT", Numero & "." & Serie & " Retorno : " & Situacao)

                    ' monta o nome 
                    NomeArq = "NFe-" & Format(CDbl(Numero) * 1, "000000") & "-" & Serie & ".xml"

                    ' Verifica se foi autorizado ...
                    ' pega dados relevante para gravação
                    Dim NomeArquivo As String = Arq
                    Data_Receb = CStr(DataReferencia)

                    Modo = ""
                    Dim Versao As String = "", ChaveAcesso As String = ""
                    Dim CNPJ_Emit As String = "", CNPJ_Dest As String = "", xNome_Dest As String = "", nNF As String = "", dEmissao As String = ""
                    Dim ICMSTOT_vNF As String = "", ICMSTOT_vICMS As String = "", ICMSTOT_vST As String = ""

                    Fiscal_NFe.XML_DadosNF(NomeArquivo, Data_Receb, Modo, Versao, ChaveAcesso, CNPJ_Emit, CNPJ_Dest, xNome_Dest, nNF, dEmissao, ICMSTOT_vNF, ICMSTOT_vICMS, ICMSTOT_vST)
                    ' DataReferencia is read back from Data_Receb after XML_DadosNF and decides
                    ' both the backup folder and the date check below.
                    DataReferencia = CDate(Data_Receb)

                    ' Guarda arquivo XML
                    Fiscal_NFe.Guarda_Copia_XML(DataReferencia, "NFe", Arq, NomeArq, "")

                    'testa se NFCe é válida
                    If Format(DataReferencia, "yyyyMMdd") > Format(CDate(LblDataFinalSistema.Text), "yyyyMMdd") And chkIncluirVendas.Checked = False Then
                        Situacao = "NI-100"
                    End If

                    ' Status 100 is an authorised NF-e; any other status is written to the grid
                    ' row.
                    If Situacao = "100" Then
                        grdEventos.Rows.Add("Importando XML : " & Numero & "." & Serie)
                        If grdEventos.Rows.Count > 9 Then grdEventos.FirstDisplayedScrollingRowIndex = grdEventos.Rows.Count - 8

                        grdEventos.Rows.Add("XML Importado : " & Numero & "." & Serie)
                        If grdEventos.Rows.Count > 9 Then grdEventos.FirstDisplayedScrollingRowIndex = grdEventos.Rows.Count - 8
                    Else
                        grdEcac.Rows(cont - Ignoradas).Cells("EcacSituacao").Value = "Retorno : " & Situacao
                    End If
                Else
                    BancoDados.Grava_Log_M("Ecac", "Consulta", Numero & "." & Serie, "Retorno : " & Situacao)
                    AFuncoes.GravaLogTXT("c:\NFCe-Consultas.TXT", Numero & "." & Serie & " Retorno ERRO : " & Situacao)
                End If

' Every skipped, matched or downloaded invoice ends here before the next line.
proximaColuna:
                ' proxima coluna

            End If
        Next

        LblStatus.Text = "OK, arquivo e-cac processado."

    End Sub


End Class
