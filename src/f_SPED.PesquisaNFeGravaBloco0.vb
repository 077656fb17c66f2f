' Builds the grid of issued NF-e for the selected month and writes the opening block lines of the
' SPED text file for the PVA and PC layouts. Pesquisa_C100S_NFe reads sales from MySQL into
' grdC100S and fills the entry and exit summary grids and totals. It then ticks the matching
' participants in grd150 and loads each note's items through Pesquisa_C170S. The Grava_ methods
' append pipe-delimited lines to varArqTXT and add each written line to varT0999. Grava_0150,
' Grava_0190 and Grava_0200 also keep per-register counts that Grava_0200 sums into the 0990 line,
' so they and the matching Grava_0000 method must run before it, while Grava_C100E writes each
' C100 line followed by its C170 lines.
Imports MySql.Data.MySqlClient
Imports System.Data.Common

Partial Public Class f_SPED
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads into grdC100S, one row per note, each sale of the month in cmdMesAno that has an NF-e
    ''' number, Situacao '1' and SituacaoNF '00' or '0'. Notes with TipoES 'E' also go to grdNFeE,
    ''' and all others go to grdNFeS, each with running totals. Only the summary grids and labels
    ''' are reset here; grdC100S rows are appended.
    ''' </summary>
    Private Sub Pesquisa_C100S_NFe()
        ' The value 'T' switches on the payment join below. Any other value, '2' by default, is
        ' copied into each row's SPagamento unchanged.
        Dim varSPD_Pagto As String = BancoDados.Config_VeltaTia("SPD-PVA-Pagamento", "2", False, False, "*", "")

        grdNFeE.Rows.Clear()
        grdNFeS.Rows.Clear()
        LblQtdNFeE.Text = "0"
        LblTotalNFeE.Text = "0"
        LblQtdNFeS.Text = "0"
        LblTotalNFeS.Text = "0"
        LblTotBaseNFeS.Text = "0"
        LblTotICMSNFeS.Text = "0"

        LblStatus.Text = "Pesquisando NF-e ... "
        Application.DoEvents()

        Dim varTab1 As New DataTable
        Dim varCmd1 As MySqlDataAdapter
        Dim varWhere As String = " Where vendac.id <> '' and vendac.N_NFe <> '' and vendac.Situacao = '1' and (vendac.SituacaoNF = '00' or vendac.SituacaoNF = '0') "
        ' Keeps rows whose Data begins with the year and month of cmdMesAno in yyyy-MM form, by
        ' comparing the first seven characters of Data.
        varWhere &= " and mid(Data, 1, 7) = '" & Format(cmdMesAno.Value, "yyyy-MM") & "' "

        Dim varCampoPagamento As String = ""

        If varSPD_Pagto = "T" Then
            varCampoPagamento = " pagamentos.CodigoPagamento, "
            ' The join is put in front of the Where text so it lands after the Clientes join in
            ' the final SQL. A sale with several payment rows would repeat, so the group by on
            ' vendac.id keeps one row per sale, with CodigoPagamento taken from one of its
            ' payments.
            varWhere = "Left Join pagamentos on pagamentos.id_referencia = concat('VDC-', vendac.id_Chave)" & varWhere
            varWhere &= " group by vendac.id "
        End If

        ' Order by goes after any group by, as SQL requires.
        varWhere &= " Order by Data, Id"

        varCmd1 = New MySqlDataAdapter("Select vendac.*, operacoes.tipoES, " & varCampoPagamento & " Clientes.nome as cliente from vendac left join operacoes on operacoes.codigo = vendac.codigotipovenda  left join Clientes on clientes.codigo = vendac.codigocliente " & varWhere, ADOCom)
        varCmd1.Fill(varTab1)

        For varI1 As Integer = 0 To varTab1.Rows.Count - 1
            LblStatus.Text = "Pesquisando vendas ... " & varTab1.Rows(varI1).Item("Data").ToString
            Application.DoEvents()

            ' Sales whose customer code is 999999 are listed in lstErros and left out of grdC100S
            ' and of all totals. Because of this, their participant is never ticked in grd150 by
            ' the second loop.
            If varTab1.Rows(varI1).Item("CodigoCliente").ToString = "999999" Then
                LblErros.Visible = True
                lstErros.Items.Add("- Erro no cadastro do participante da NF-e emitida : " & varTab1.Rows(varI1).Item("N_NFe").ToString)
                GoTo Proximo_

            End If

            If varTab1.Rows(varI1).Item("N_NFe").ToString * 1 = 3869 Then
                Beep()
            End If

            grdC100S.Rows.Add()

            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SId_Chave").Value = varTab1.Rows(varI1).Item("Id_Chave").ToString

            ' Entry notes are stored with TipoES '0' and all other notes with '1'. varTipoES_NFS
            ' is set here but is set again for each row in the second loop.
            If varTab1.Rows(varI1).Item("TipoES").ToString = "E" Then
                grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("TipoES").Value = "0"
                varTipoES_NFS = "E"

                grdNFeE.Rows.Add("")
                grdNFeE.Rows(grdNFeE.Rows.Count - 1).Cells("NFeENumero").Value = varTab1.Rows(varI1).Item("N_NFe").ToString
                grdNFeE.Rows(grdNFeE.Rows.Count - 1).Cells("NFeECliente").Value = varTab1.Rows(varI1).Item("NomeCliente").ToString
                grdNFeE.Rows(grdNFeE.Rows.Count - 1).Cells("NFeEValorTotal").Value = varTab1.Rows(varI1).Item("TotalVenda").ToString
                grdNFeE.Rows(grdNFeE.Rows.Count - 1).Cells("NFeEData").Value = Format(CDate(varTab1.Rows(varI1).Item("Data").ToString), "dd/MM/yyyy")
                ' The label texts act as running sums: the text is converted to a number,
                ' increased and written back. These labels must hold numeric text, which the
                ' resets at the top ensure.
                LblQtdNFeE.Text = (LblQtdNFeE.Text * 1) + 1
                LblTotalNFeE.Text = (LblTotalNFeE.Text * 1) + varTab1.Rows(varI1).Item("TotalVenda").ToString
            Else
                grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("TipoES").Value = "1"
                varTipoES_NFS = "S"

                grdNFeS.Rows.Add("")
                grdNFeS.Rows(grdNFeS.Rows.Count - 1).Cells("NFeSNumero").Value = varTab1.Rows(varI1).Item("N_NFe").ToString
                grdNFeS.Rows(grdNFeS.Rows.Count - 1).Cells("NFeSCliente").Value = varTab1.Rows(varI1).Item("NomeCliente").ToString
                grdNFeS.Rows(grdNFeS.Rows.Count - 1).Cells("NFeSValorTotal").Value = varTab1.Rows(varI1).Item("TotalVenda").ToString
                grdNFeS.Rows(grdNFeS.Rows.Count - 1).Cells("NFeSBase").Value = varTab1.Rows(varI1).Item("BaseCalculoICMS").ToString
                grdNFeS.Rows(grdNFeS.Rows.Count - 1).Cells("NFeSICMS").Value = varTab1.Rows(varI1).Item("ValorICMS").ToString
                grdNFeS.Rows(grdNFeS.Rows.Count - 1).Cells("NFeSData").Value = Format(CDate(varTab1.Rows(varI1).Item("Data").ToString), "dd/MM/yyyy")
                LblQtdNFeS.Text = (LblQtdNFeS.Text * 1) + 1
                LblTotalNFeS.Text = (LblTotalNFeS.Text * 1) + varTab1.Rows(varI1).Item("TotalVenda").ToString

                ' Base and ICMS are added only when numeric, so an empty or null column leaves the
                ' totals unchanged.
                If IsNumeric(varTab1.Rows(varI1).Item("BaseCalculoICMS").ToString) = True Then
                    LblTotBaseNFeS.Text = (LblTotBaseNFeS.Text * 1) + varTab1.Rows(varI1).Item("BaseCalculoICMS").ToString
                End If
                If IsNumeric(varTab1.Rows(varI1).Item("ValorICMS").ToString) = True Then
                    LblTotICMSNFeS.Text = (LblTotICMSNFeS.Text * 1) + varTab1.Rows(varI1).Item("ValorICMS").ToString
                End If
            End If

            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SEmitente").Value = "0"
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SParticipante").Value = varTab1.Rows(varI1).Item("CodigoCliente").ToString
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("STipoNF").Value = "55"
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SSituacao").Value = "00"
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SSerie").Value = "1"
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SNumero").Value = varTab1.Rows(varI1).Item("N_NFe").ToString
            ' Only the digits of the access key are kept.
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SChave").Value = Somente_Numero(varTab1.Rows(varI1).Item("N_ChaveNFe").ToString)
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SDataEmissao").Value = Format(CDate(varTab1.Rows(varI1).Item("Data").ToString), "ddMMyyyy")
            ' The entry date is filled only for entry notes; exit notes leave SDataEntrada empty.
            If varTab1.Rows(varI1).Item("TipoES").ToString = "E" Then
                grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SDataEntrada").Value = Format(CDate(varTab1.Rows(varI1).Item("Data").ToString), "ddMMyyyy")
            End If
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SValorTotal").Value = varTab1.Rows(varI1).Item("TotalVenda").ToString
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SPagamento").Value = varSPD_Pagto
            ' With 'T', a note whose payment code is 'Din' gets '0'. Every other code gets '1',
            ' including a sale with no payment row, whose code reads as empty.
            If varSPD_Pagto = "T" Then
                If varTab1.Rows(varI1).Item("CodigoPagamento").ToString = "Din" Then
                    grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SPagamento").Value = "0"
                Else
                    grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SPagamento").Value = "1"
                End If
            End If
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SDesconto").Value = "0"
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SAbatimento").Value = "0"
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SValorProdutos").Value = varTab1.Rows(varI1).Item("TotalVenda").ToString
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("STipoFrete").Value = "9"
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SValorFrete").Value = "0"
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SValorSeguro").Value = "0"
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SValorDespesas").Value = "0"
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SBaseICMSN").Value = varTab1.Rows(varI1).Item("BaseCalculoICMS").ToString
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SValorICMSN").Value = varTab1.Rows(varI1).Item("ValorICMS").ToString
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SBaseICMSST").Value = ""
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SValorICMSST").Value = ""
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SValorIPI").Value = ""
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SValorPIS").Value = ""
            ' PIS decides which label gets the note total. A positive PIS fills SValorPIS and adds
            ' TotalVenda to LblBasePISt, a zero or negative PIS adds it to LblBasePISi, and a
            ' non-numeric PIS adds to neither. For example, TotalVenda 150 with ValorPIS 0 raises
            ' LblBasePISi by 150.
            If IsNumeric(varTab1.Rows(varI1).Item("ValorPIS").ToString) = True Then
                If (varTab1.Rows(varI1).Item("ValorPIS").ToString * 1) > 0 Then
                    grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SValorPIS").Value = varTab1.Rows(varI1).Item("ValorPIS").ToString
                    ' Under late binding, += between a label text and a number adds the two
                    ' numerically, so the label keeps a running sum instead of concatenating text.
                    LblBasePISt.Text += ((varTab1.Rows(varI1).Item("TotalVenda").ToString * 1))
                Else
                    LblBasePISi.Text += ((varTab1.Rows(varI1).Item("TotalVenda").ToString * 1))
                End If
            End If
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SValorCofins").Value = ""
            If IsNumeric(varTab1.Rows(varI1).Item("ValorCofins").ToString) = True Then
                If (varTab1.Rows(varI1).Item("ValorCofins").ToString * 1) > 0 Then
                    grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SValorCofins").Value = varTab1.Rows(varI1).Item("ValorCofins").ToString
                End If
            End If
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SValorPISST").Value = ""
            grdC100S.Rows(grdC100S.Rows.Count - 1).Cells("SValorCofinsST").Value = ""

            ' Entry notes add their ICMS to lblICMSCredito unless CodigoTipoVenda is '036'. Those
            ' '036' notes and every exit note add to lblICMSDebito instead.
            If IsNumeric(varTab1.Rows(varI1).Item("ValorICMS").ToString) = True Then
                If varTab1.Rows(varI1).Item("TipoES").ToString = "E" And varTab1.Rows(varI1).Item("CodigoTipoVenda").ToString <> "036" Then
                    If varTab1.Rows(varI1).Item("CodigoTipoVenda").ToString <> "003" Then
                    End If
                    lblICMSCredito.Text += (varTab1.Rows(varI1).Item("ValorICMS").ToString * 1)
                Else
                    lblICMSDebito.Text += (varTab1.Rows(varI1).Item("ValorICMS").ToString * 1)
                End If
            End If
Proximo_:
        Next

        ' The totals are formatted only after the loop, because the loop reads these labels back
        ' as plain numbers.
        LblTotalNFeE.Text = Format((LblTotalNFeE.Text * 1), "#,##0.00")
        LblTotalNFeS.Text = Format((LblTotalNFeS.Text * 1), "#,##0.00")

        Dim varCodCli As String = ""

        ' Second pass over all of grdC100S. For each note it ticks the participant in grd150 so
        ' that Grava_0150 writes it, then loads the note's items.
        For varI1 = 0 To grdC100S.Rows.Count - 1
            If (grdC100S.Rows(varI1).Cells("SNumero").FormattedValue * 1) = 5241 Then
                Beep()
            End If

            ' The participant code is upper-cased, but grd150's Codigo is compared as formatted,
            ' so a code there must already be upper case to match.
            varCodCli = UCase(grdC100S.Rows(varI1).Cells("SParticipante").FormattedValue)

            For varI2 = 0 To grd150.Rows.Count - 1
                If grd150.Rows(varI2).Cells("Codigo").FormattedValue = varCodCli Then
                    grd150.Rows(varI2).Cells("chk150").Value = True
                End If
            Next

            ' Pesquisa_C170S is called with the current cell on this row. varTipoES_NFS is first
            ' set from the row's TipoES, where '0' means entry.
            grdC100S.CurrentCell = grdC100S.Rows(varI1).Cells(1)

            'NF-e de Saída (TipoES = 1)
            If grdC100S.Rows(varI1).Cells("TipoES").FormattedValue.ToString = "0" Then
                varTipoES_NFS = "E"
            Else
                varTipoES_NFS = "S"
            End If

            Pesquisa_C170S()
            grdC100S.CurrentCell = grdC100S.Rows(grdC100S.Rows.Count - 1).Cells(1)
        Next

    End Sub

    ''' <summary>
    ''' Writes the four opening lines of the PVA file (0000, 0001, 0005, 0100) and counts them in
    ''' varT0999. Grava_0200 counts these same four lines when it builds 0990.
    ''' </summary>
    Private Sub Grava_0000_PVA()
        LblStatus.Text = "Iniciando geração do arquivo ... "
        Application.DoEvents()

        ' The profile code depends on the year of cmdMesAno: 2017 and later get '011', 2016 gets
        ' '010', 2015 gets '009' and earlier years get '008'. The checks run in order, so a 2014
        ' period first gets '009' and then '008'.
        Dim varCodPerfil As String = "011"

        If cmdMesAno.Value.Year < 2017 Then
            varCodPerfil = "009"
        End If
        If cmdMesAno.Value.Year < 2015 Then
            varCodPerfil = "008"
        End If
        If cmdMesAno.Value.Year = 2016 Then
            varCodPerfil = "010"
        End If

        ' varDataIni and varDataFim must be set before this call. The company name passes through
        ' ASCII_Puro, and the CNPJ and state registration keep only their digits.
        varArqTXT.WriteLine("|0000|" & varCodPerfil & "|0|" & varDataIni & "|" & varDataFim & "|" & ASCII_Puro(BancoDados.varVG_Empresa.Nome) & "|" & Somente_Numero(BancoDados.varVG_Empresa.CNPJ) & "||RS|" & Somente_Numero(BancoDados.varVG_Empresa.InscricaoEstadual) & "|" & BancoDados.varVG_Empresa.CodigoMunicipio & "|||A|1|")
        varArqTXT.WriteLine("|0001|0|")
        varArqTXT.WriteLine("|0005|" & BancoDados.varVG_Empresa.Nome & "|" & Somente_Numero(BancoDados.varVG_Empresa.CEP) & "|" & BancoDados.varVG_Empresa.End_Rua & "|||" & BancoDados.varVG_Empresa.End_Bairro & "|0000000000|0000000000||")
        varArqTXT.WriteLine("|0100|Nome do Contador|00000000000|1SP123456/O-7||01000000|Rua Exemplo|100|SALA 01|CENTRO|1100000000|1100000001|contador@contabilidade.example|3550308|")
        varT0999 += 4

    End Sub

    Private Sub Grava_0000_PC()
        LblStatus.Text = "Iniciando geração do arquivo ... "
        Application.DoEvents()

        varArqTXT.WriteLine("|0000|003|0|||" & varDataIni & "|" & varDataFim & "|" & ASCII_Puro(BancoDados.varVG_Empresa.Nome) & "|" & Somente_Numero(BancoDados.varVG_Empresa.CNPJ) & "|RS|" & BancoDados.varVG_Empresa.CodigoMunicipio & "||00|2|")
        varArqTXT.WriteLine("|0001|0|")
        varArqTXT.WriteLine("|0100|Nome do Contador|00000000000|1SP123456/O-7||01000000|Rua Exemplo|100|SALA 01|CENTRO|1100000000|1100000001|contador@contabilidade.example|3550308|")
        If BancoDados.varVG_Empresa.RegimeApuracao = "LP" Then
            varArqTXT.WriteLine("|0110|2|1|1||")
        Else
            varArqTXT.WriteLine("|0110|1|1|1||")
        End If
        varArqTXT.WriteLine("|0140|1|" & BancoDados.varVG_Empresa.Nome & "|" & Somente_Numero(BancoDados.varVG_Empresa.CNPJ) & "|RS|" & Somente_Numero(BancoDados.varVG_Empresa.InscricaoEstadual) & "|" & BancoDados.varVG_Empresa.CodigoMunicipio & "|||")
        varT0999 += 5

    End Sub

    ''' <summary>
    ''' Writes a 0150 line for each participant row ticked in chk150, using every column from index
    ''' 2 on, and counts it in both varT0999 and varT0150.
    ''' </summary>
    Private Sub Grava_0150()

        For varI1 As Integer = 0 To grd150.Rows.Count - 1
            If grd150.Rows(varI1).Cells("chk150").FormattedValue = True Then
                varLinha = "|0150|"

                ' The column count is read from row 0, so all rows are taken to share one layout.
                ' Columns 0 and 1 are not written.
                For varI2 = 2 To grd150.Rows(0).Cells.Count - 1
                    varLinha += grd150.Rows(varI1).Cells(varI2).FormattedValue & "|"
                Next

                varArqTXT.Write(varLinha + vbNewLine)
                varT0999 += 1
                varT0150 += 1
            End If
            ' The status shows the last line built, so it stays the same while unticked rows are
            ' passed.
            LblStatus.Text = "Gravando ... " & varLinha
            Application.DoEvents()
        Next

    End Sub

    ''' <summary>
    ''' Same scheme as Grava_0150, for rows ticked in chk190, counted in varT0190.
    ''' </summary>
    Private Sub Grava_0190()
        For varI1 As Integer = 0 To grd190.Rows.Count - 1
            If grd190.Rows(varI1).Cells("chk190").FormattedValue = True Then
                varLinha = "|0190|"

                For varI2 = 2 To grd190.Rows(0).Cells.Count - 1
                    varLinha += grd190.Rows(varI1).Cells(varI2).FormattedValue & "|"
                Next

                varArqTXT.Write(varLinha + vbNewLine)
                varT0999 += 1
                varT0190 += 1
            End If
            LblStatus.Text = "Gravando ... " & varLinha
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Same scheme for rows ticked in chk200, counted in varT0200. Afterwards it writes the 0990
    ''' line that closes block 0.
    ''' </summary>
    Private Sub Grava_0200()
        For varI1 As Integer = 0 To grd200.Rows.Count - 1
            If grd200.Rows(varI1).Cells("chk200").FormattedValue = True Then
                varLinha = "|0200|"

                For varI2 = 2 To grd200.Rows(0).Cells.Count - 1
                    varLinha += grd200.Rows(varI1).Cells(varI2).FormattedValue & "|"
                Next

                ' For PVA with chkInc0200 ticked, an extra empty field is appended to each 0200
                ' line.
                If varSPED = "PVA" And chkInc0200.Checked = True Then
                    varLinha &= "|"
                End If

                varArqTXT.Write(varLinha + vbNewLine)
                varT0999 += 1
                varT0200 += 1
            End If
            LblStatus.Text = "Gravando ... " & varLinha
            Application.DoEvents()
        Next

        ' 0990 counts every block 0 line including itself: 4 opening lines for PVA or 5 for PC,
        ' plus the 0150, 0190 and 0200 counts, plus 1. For example, PVA with 3 participants, 2
        ' units and 10 items gives 4 + 3 + 2 + 10 + 1 = 20. varT0150, varT0190 and varT0200 are
        ' not reset here, so they must start at zero for each file.
        Dim varT0990 As Long = 0

        If varSPED = "PVA" Then
            varT0990 += 4
        Else
            varT0990 += 5
        End If

        varT0990 += varT0150
        varT0990 += varT0190
        varT0990 += varT0200
        varT0990 += 1

        varLinha = "|0990|" & varT0990 & "|"
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

    End Sub

    ''' <summary>
    ''' Opens block C with C001 '0', and for PC adds C010 with the company CNPJ. Then, for each
    ''' grdC100E row, it writes one C100 line followed by that note's C170 lines.
    ''' </summary>
    Private Sub Grava_C100E()
        varLinha = "|C001|0|"
        varArqTXT.Write(varLinha + vbNewLine)
        varT0999 += 1

        If varSPED = "PC" Then
            varLinha = "|C010|" & Somente_Numero(BancoDados.varVG_Empresa.CNPJ) & "|2|"
            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1
        End If

        For varI1 As Integer = 0 To grdC100E.Rows.Count - 1
            ' The current cell is moved to this row before Pesquisa_C170E runs. The C170 lines are
            ' written after the C100 line so that each note's items follow it.
            grdC100E.CurrentCell = grdC100E.Rows(varI1).Cells(1)
            Pesquisa_C170E()
            ' The C100 line starts with a fixed '0' field, followed by the row's columns from
            ' index 2 on.
            varLinha = "|C100|0|"

            For varI2 = 2 To grdC100E.Rows(0).Cells.Count - 1
                varLinha += grdC100E.Rows(varI1).Cells(varI2).FormattedValue & "|"
            Next

            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1
            LblStatus.Text = "Gravando ... " & varLinha
            Application.DoEvents()
            Grava_C170E()
        Next
    End Sub


    ''' <summary>
    ''' Writes a C170 line for every row of grdC170E from column 2 on, with no tick filter, and for
    ''' PVA then calls Grava_C190E. When grdC170E has no rows, nothing is written and row 0 is never
    ''' read.
    ''' </summary>
    Private Sub Grava_C170E()

        For varI1 As Integer = 0 To grdC170E.Rows.Count - 1
            varLinha = "|C170|"

            For varI2 As Integer = 2 To grdC170E.Rows(0).Cells.Count - 1
                varLinha += grdC170E.Rows(varI1).Cells(varI2).FormattedValue & "|"
            Next

            varArqTXT.Write(varLinha + vbNewLine)
            varT0999 += 1
            LblStatus.Text = "Gravando ... " & varLinha
            Application.DoEvents()
        Next

        If varSPED = "PVA" Then
            Grava_C190E()
        End If


    End Sub

End Class
