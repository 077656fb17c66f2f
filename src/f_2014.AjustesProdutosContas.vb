' One-off data-maintenance routines for a form, each started by a button, that rewrite MySQL
' tables from other tables or from Excel sheets. Most handlers hide their button, fill a DataTable
' through a MySqlDataAdapter on BancoDados.ADOCom, and loop over its rows, showing progress in
' LblStatus and calling Application.DoEvents. Changes go back either as single statements through
' BancoDados.Comando_SQL or through a MySqlCommandBuilder and DataAdapter.Update. Rows in
' contas_rp are linked to ctareceber and ctapagar by Id_referencia, which is "IMP-" followed by
' the source row's Id.
Imports MySql.Data.MySqlClient

Partial Public Class f_2014
    Inherits Form

    Private Sub PN_BotaoFlat10_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat10.Click
        ' The button is hidden first so it cannot be clicked again while DoEvents lets the form
        ' handle input during the loop.
        sender.Visible = False
        Dim SQL As String
        SQL = "Select * from ctareceber Where Pago = 'N' Order by Id desc"
        Dim da As New MySqlDataAdapter(SQL, BancoDados.ADOCom)
        Dim tb As New DataTable
        Dim rp As DataTable, rw As DataRow
        da.Fill(tb)
        Dim BL As MySqlCommandBuilder
        For a As Integer = 0 To tb.Rows.Count - 1
            LblStatus.Text = "Processando ... " & tb.Rows(a)("Id").ToString
            Application.DoEvents()
            ' Each open receivable is matched to its contas_rp row by the "IMP-" plus Id key; only
            ' the first returned row (index 0) is changed.
            SQL = "Select * from contas_rp Where TipoRP = 'R' and Id_referencia = 'IMP-" & MySqlHelper.EscapeString(tb.Rows(a)("Id").ToString) & "' "
            da = New MySqlDataAdapter(SQL, BancoDados.ADOCom)
            rp = New DataTable
            ' The command builder must be bound to this adapter before Update so it can generate
            ' the UPDATE statement from the SELECT.
            BL = New MySqlCommandBuilder(da)
            da.Fill(rp)
            If rp.Rows.Count > 0 Then
                rw = rp.Rows(0)
                ' Vencimento is only changed when the participant matches the receivable's client;
                ' otherwise the row stays unchanged, so the Update below writes nothing for it.
                If rw("CodigoParticipante") = tb.Rows(a)("CodigoCliente").ToString Then
                    Dim StrV As String
                    StrV = FormataDataIND(tb.Rows(a)("VencimentoIND"))
                    rw("Vencimento") = CDate(StrV)
                Else
                    Beep()
                End If
                ' Update sends only rows whose state is Modified, so a row whose client did not
                ' match causes no database write.
                BL.GetUpdateCommand()
                da.Update(rp)
            End If
        Next
        LblStatus.Text = "OK, contas receber em aberto importadas."
    End Sub

    Private Sub PN_BotaoFlat11_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat11.Click
        sender.Visible = False
        Dim SQL As String
        SQL = "Select * from contas_rp Where TipoRP = 'P' Order by id;"
        Dim da As New MySqlDataAdapter(SQL, BancoDados.ADOCom)
        Dim tb As New DataTable
        Dim rp As DataTable, rw As DataRow
        Dim BL As New MySqlCommandBuilder(da)
        da.Fill(tb)

        SQL = "Select * from ctapagar Where Pago = 'N' Order by Id desc"
        Dim Dab As New MySqlDataAdapter(SQL, BancoDados.ADOCom)
        rp = New DataTable
        Dab.Fill(rp)

        For a As Integer = 0 To rp.Rows.Count - 1
            LblStatus.Text = "Processando ... " & rp.Rows(a)("Id").ToString
            Application.DoEvents()
            ' Select filters the already loaded contas_rp rows in memory, so each payable is
            ' matched without another query; a missing match skips to the next payable.
            rw = tb.Select("Id_Referencia = 'IMP-" & rp.Rows(a)("Id").ToString & "'").FirstOrDefault
            If rw Is Nothing Then Continue For
            If rw("CodigoParticipante") = rp.Rows(a)("CodigoCedente").ToString Then
                ' Due dates are compared as their string forms, so NumeroFaturaBco is copied from
                ' Titulo only when both the cedente code and that text are equal.
                If rp.Rows(a)("Vencimento").ToString = rw("Vencimento").ToString Then
                    rw("NumeroFaturaBco") = rp.Rows(a)("Titulo").ToString
                End If
            End If
            BL.GetUpdateCommand()
            ' Update runs once per payable but writes only rows modified since the last call, so
            ' each change is sent once.
            da.Update(tb)
        Next
        LblStatus.Text = "OK, contas receber em aberto importadas."
    End Sub

    Private Sub PN_BotaoFlat12_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat12.Click
        sender.visible = False
        Application.DoEvents()
        Dim SQL As String
        ' GROUP BY codigoproduto yields one row per product that has stock movements whose
        ' cabin_data prefix is at or after the literal.
        SQL = "Select * from movestoque where mid(cabin_data,1,6) >= '201801' group by codigoproduto"
        Dim da As New MySqlDataAdapter(SQL, BancoDados.ADOCom)
        Dim tb As New DataTable
        da.Fill(tb)
        ' The order matters: every product is first marked inactive, those found in the movements
        ' are reactivated one by one, and only then are the remaining inactive products deleted.
        BancoDados.Comando_SQL("update produtos set ativo = '0'", False)
        For a As Integer = 0 To tb.Rows.Count - 1
            BancoDados.Comando_SQL("update produtos set ativo = '1' Where CodigoProduto = '" & MySqlHelper.EscapeString(tb.Rows(a)("CodigoProduto").ToString) & "' ", False)
            LblStatus.Text = "Processando ... " & tb.Rows(a)("Id").ToString
            Application.DoEvents()
        Next
        BancoDados.Comando_SQL("delete from produtos where ativo = '0'", False)
        LblStatus.Text = "OK"
    End Sub

    Private Sub PN_BotaoFlat13_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat13.Click
        sender.visible = False
        Application.DoEvents()
        Dim SQL As String
        SQL = "Select * from produtos where Balanca <> 'N'"
        Dim da As New MySqlDataAdapter(SQL, BancoDados.ADOCom)
        Dim tb As New DataTable
        da.Fill(tb)
        For a As Integer = 0 To tb.Rows.Count - 1
            ' Only products whose Balanca is not 'N' are changed; the barcode becomes '2' followed
            ' by the product code, e.g. code "001234" gives "2001234".
            BancoDados.Comando_SQL("update produtos set CodigoBarras = concat('2', CodigoProduto)  where CodigoProduto = '" & MySqlHelper.EscapeString(tb.Rows(a)("CodigoProduto").ToString) & "' ", False)
            LblStatus.Text = "Processando ... " & tb.Rows(a)("Id").ToString
            Application.DoEvents()
        Next
        LblStatus.Text = "OK"
    End Sub

    Private Sub PN_BotaoFlat7_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat7.Click
        ' The spreadsheet remap runs to completion before the status label is updated.
        Converte_PC_Excel()
        LblStatus.Text = "OK, plano contas corrigido."
        Dim SQL As String
        Dim da As MySqlDataAdapter, tb As DataTable
        Dim StrCodigo As String
        Dim Id_ant As Integer, Id_nvo As Integer
        Dim BL As MySqlCommandBuilder
        Dim RW As DataRow
        Dim Editar As Boolean
        Dim StrV As String
    End Sub

    Private Sub Converte_PC_Excel()
        Dim xApp As Microsoft.Office.Interop.Excel.Application
        xApp = New Microsoft.Office.Interop.Excel.Application
        xApp.Visible = False
        Dim xWrk As Microsoft.Office.Interop.Excel.Workbook
        ' The workbook is opened from a fixed path; Excel runs hidden and the Finally block below
        ' closes the workbook without saving and quits Excel even if the loop throws.
        xWrk = xApp.Workbooks.Open("c:\PlanoContas.xlsx")
        Try
        Dim xSht As Microsoft.Office.Interop.Excel.Worksheet
        xSht = xWrk.Worksheets("PlanoContas")
        Dim Codigo_Ant As String, Codigo_Nvo As String
        ' Rows are read from 1 up to 9999, but the loop normally ends at the first row whose
        ' column-1 value is Nothing, because ToString on it throws and the Catch exits.
        For a As Integer = 1 To 9999
            LblStatus.Text = "Processando ... " & a
            Application.DoEvents()
            Codigo_Ant = ""
            Try
                Codigo_Ant = xSht.Cells(a, 1).value.ToString
            Catch ex As Exception
                Beep()
                Exit For
            End Try
            If xSht.Cells(a, 1).value.ToString = "" Then Continue For
            If Codigo_Ant = "" Then Beep()
            ' Old codes get a "G" prefix and new codes a "Novo-" prefix, so an already updated row
            ' can never match a later WHERE on a "G" code and be remapped twice.
            Codigo_Ant = "G" & xSht.Cells(a, 1).value
            Codigo_Nvo = "Novo-" & xSht.Cells(a, 2).value
            BancoDados.Comando_SQL("Update contas_rp set CPlanoContas = '" & MySqlHelper.EscapeString(Codigo_Nvo) & "' where CPlanoContas = '" & MySqlHelper.EscapeString(Codigo_Ant) & "'", False)
        Next
        Finally
        xWrk.Close(SaveChanges:=Microsoft.Office.Interop.Excel.XlSaveAction.xlDoNotSaveChanges)
        xApp.Quit()
        End Try
        ' After all rows are mapped, the temporary "Novo-" prefix is stripped in one statement;
        ' this runs only if no exception escaped the loop.
        BancoDados.Comando_SQL("Update contas_rp set CPlanoContas = replace(CPlanoContas,'Novo-','')", False)
    End Sub

    Private Sub PN_BotaoFlat14_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat14.Click
        Dim xApp As Microsoft.Office.Interop.Excel.Application
        xApp = New Microsoft.Office.Interop.Excel.Application
        xApp.Visible = False
        Dim xWrk As Microsoft.Office.Interop.Excel.Workbook
        Try
        ' Open is inside the Try, so the Finally has to check xWrk for Nothing before closing it.
        xWrk = xApp.Workbooks.Open("D:\Tributacoes.xlsx")
        Dim xSht As Microsoft.Office.Interop.Excel.Worksheet
        xSht = xWrk.Worksheets("Tributacoes")
        Dim Grupo_Ant As String, Tributacao As String, SituacaoTribu As String
        Dim ICMS_O As String, ICMS_ST As String
        ' Data starts at row 3; as in the plan-of-accounts import, the first row with an empty
        ' column 1 throws on ToString and ends the loop.
        For a As Integer = 3 To 9999
            LblStatus.Text = "Processando ... " & a
            Application.DoEvents()
            Try
                Grupo_Ant = xSht.Cells(a, 1).value.ToString
            Catch ex As Exception
                MsgBox(ex.Message)
                Beep()
                Exit For
            End Try
            ' Rows with an empty column 3 are skipped before any mapping is tried, and "-" is
            ' skipped just below.
            If xSht.Cells(a, 3).value Is Nothing OrElse xSht.Cells(a, 3).value.ToString = "" Then Continue For
            If Grupo_Ant = "" Then Beep()
            Tributacao = xSht.Cells(a, 2).value
            SituacaoTribu = xSht.Cells(a, 3).value
            If SituacaoTribu = "-" Then
                Continue For
            End If
            ' "9" and "999" act as a no-match marker: a text that matches none of the listed
            ' situations keeps ICMS_O at "9" and leads to the Beep instead of an update.
            ICMS_O = "9"
            ICMS_ST = "999"
            If SituacaoTribu = "Substituição Tritutária" Then
                ICMS_O = "0"
                ICMS_ST = "500"
            End If
            If SituacaoTribu = "Diferido" Then
                ICMS_O = "0"
                ICMS_ST = "103"
            End If
            If SituacaoTribu = "Isento" Then
                ICMS_O = "0"
                ICMS_ST = "103"
            End If
            If SituacaoTribu = "0,18" Then
                ICMS_O = "0"
                ICMS_ST = "102"
            End If
            If SituacaoTribu = "0,25" Then
                ICMS_O = "0"
                ICMS_ST = "102"
            End If
            If SituacaoTribu = "18% Reduzido" Then
                ICMS_O = "0"
                ICMS_ST = "102"
            End If
            If SituacaoTribu = "18% na venda" Then
                ICMS_O = "0"
                ICMS_ST = "102"
            End If
            If SituacaoTribu = "12% Reduzido" Then
                ICMS_O = "0"
                ICMS_ST = "102"
            End If

            If Not ICMS_O = "9" Then
                ' LIKE with a trailing % updates every product whose Grupo starts with the sheet's
                ' group, e.g. "01" also matches "0102".
                BancoDados.Comando_SQL("Update produtos set ICMS_O = '" & ICMS_O & "', ICMS_ST = '" & ICMS_ST & "' where Grupo like '" & MySqlHelper.EscapeString(Grupo_Ant) & "%'", False)
            Else
                Beep()
            End If
        Next
        Finally
            If xWrk IsNot Nothing Then xWrk.Close(SaveChanges:=Microsoft.Office.Interop.Excel.XlSaveAction.xlDoNotSaveChanges)
            xApp.Quit()
        End Try
    End Sub

    Private Sub PN_BotaoFlat15_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat15.Click
        sender.Visible = False
        Dim SQL As String
        ' Only open receivables whose payment-form code starts with '03' are selected, and their
        ' linked contas_rp rows are deleted.
        SQL = "Select * from ctareceber Where codigoformapagamento like '03%' and Pago = 'N' Order by Id desc"
        Dim da As New MySqlDataAdapter(SQL, BancoDados.ADOCom)
        Dim tb As New DataTable
        da.Fill(tb)
        For a As Integer = 0 To tb.Rows.Count - 1
            LblStatus.Text = "Processando ... " & tb.Rows(a)("Id").ToString
            Application.DoEvents()

            Dim StrId As String
            StrId = "IMP-" & tb.Rows(a)("Id").ToString
            BancoDados.Comando_SQL("Delete from contas_rp where id_referencia = '" & MySqlHelper.EscapeString(StrId) & "'", False)
        Next
        LblStatus.Text = "OK, contas receber em aberto importadas."
    End Sub


    Private Sub PN_BotaoFlat16_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat16.Click
        Dim SQL As String
        SQL = "Select * from ClientesGer Where Nome <> '' Order by Nome"
        Dim da As New MySqlDataAdapter(SQL, BancoDados.ADOCom)
        Dim tb As New DataTable
        da.Fill(tb)
        For a As Integer = 0 To tb.Rows.Count - 1
            LblStatus.Text = "Processando ... " & tb.Rows(a)("Nome").ToString
            Application.DoEvents()
            ' Data_NascimentoIND is split by position into year, month and day, so an 8-character
            ' value ABCDEFGH becomes ABCD-EF-GH; IsDate then rejects values that do not form a
            ' valid date, and such clients are left unchanged.
            If Not tb.Rows(a)("Data_NascimentoIND").ToString = "" Then
                Dim StrVal As String = tb.Rows(a)("Data_NascimentoIND").ToString
                StrVal = Mid(StrVal, 1, 4) & "-" & Mid(StrVal, 5, 2) & "-" & Mid(StrVal, 7, 2)
                If IsDate(StrVal) Then
                    Dim StrSql As String
                    StrSql = "Update clientes set datanascimento = '" & MySqlHelper.EscapeString(StrVal) & "' where codigo = '" & MySqlHelper.EscapeString(tb.Rows(a)("Codigo").ToString) & "'"
                    BancoDados.Comando_SQL(StrSql, False)
                End If
            End If

        Next
    End Sub

    Private Sub PN_BotaoFlat17_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat17.Click
        sender.Visible = False
        Dim SQL As String
        SQL = "Select * from ctareceber order by id desc"
        Dim da As New MySqlDataAdapter(SQL, BancoDados.ADOCom)
        Dim tb As New DataTable
        Dim rw As DataRow
        Dim BL As New MySqlCommandBuilder(da)
        da.Fill(tb)
        For a As Integer = 0 To tb.Rows.Count - 1
            LblStatus.Text = "Processando ... " & tb.Rows(a)("Id").ToString
            Application.DoEvents()
            rw = tb.Rows(a)
            ' Every receivable row, paid or not, gets a new value from GeraBigKey(True), and the
            ' per-row Update writes just that changed row.
            rw("BigKey") = GeraBigKey(True)
            BL.GetUpdateCommand()
            da.Update(tb)
        Next
        LblStatus.Text = "OK, contas receber em aberto importadas."
    End Sub

    Private Sub PN_BotaoFlat18_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat18.Click
        Dim SQL As String
        SQL = "Select * from subprodutos;"
        Dim da As New MySqlDataAdapter(SQL, BancoDados.ADOCom)
        Dim tb As New DataTable
        Dim rp As DataTable
        da.Fill(tb)
        For a As Integer = 0 To tb.Rows.Count - 1

            Dim CodigoProduto As String
            Dim CodigoComponente As String
            Dim QtdeComp As String

            CodigoProduto = tb.Rows(a)("CodigoProduto").ToString
            CodigoComponente = tb.Rows(a)("CodigoComponente").ToString
            QtdeComp = tb.Rows(a)("Quantidade").ToString
            Dim QtdeProd As Double

            SQL = "select sum(quantidade) as total from produtos_movestoquef where codigoproduto = '" & MySqlHelper.EscapeString(CodigoProduto) & "'"
            da = New MySqlDataAdapter(SQL, BancoDados.ADOCom)
            rp = New DataTable
            da.Fill(rp)
            ' SUM returns NULL when the product has no rows, so IsNumeric fails and QtdeProd is
            ' not recalculated; otherwise e.g. a total of 10 with Quantidade 2.5 gives 25.
            If IsNumeric(rp.Rows(0)("Total").ToString) Then
                QtdeProd = CDbl((rp.Rows(0)("Total").ToString)) * CDbl(QtdeComp)
            End If
            ' For each product and component pair, the movement rows of both codes are deleted and
            ' both EstQuantidade_000001 values are set to zero.
            SQL = "delete from produtos_movestoquef where codigoproduto = '" & MySqlHelper.EscapeString(CodigoProduto) & "'"
            BancoDados.Comando_SQL(SQL, False)

            SQL = "delete from produtos_movestoquef where codigoproduto = '" & MySqlHelper.EscapeString(CodigoComponente) & "'"
            BancoDados.Comando_SQL(SQL, False)

            SQL = "update produtos set EstQuantidade_000001 = '0' where codigoproduto = '" & MySqlHelper.EscapeString(CodigoProduto) & "'"
            BancoDados.Comando_SQL(SQL, False)
            SQL = "update produtos set EstQuantidade_000001 = '0' where codigoproduto = '" & MySqlHelper.EscapeString(CodigoComponente) & "'"
            BancoDados.Comando_SQL(SQL, False)

        Next
        LblStatus.Text = "OK"
    End Sub

    Private Sub RecalculaEstoqueGerente()

        ' DataZera starts one month back, steps forward a day at a time until the month changes,
        ' then steps back one day, so from the 15th of a month it ends on the last day of the
        ' previous month.
        Dim DataZera As DateTime = Date.Now.AddMonths(-1)
        Dim ValM As String = Format(DataZera, "MM")
        Do While ValM = Format(DataZera, "MM")
            DataZera = DataZera.AddDays(1)

        Loop
        DataZera = DataZera.AddDays(-1)

        Dim SQL As String
        SQL = "Select * from produtos Order by CodigoProduto Desc"
        Dim da As New MySqlDataAdapter(SQL, BancoDados.ADOCom)
        Dim tb As New DataTable
        da.Fill(tb)

        Dim Dae As New MySqlDataAdapter
        Dim Dat As DataTable
        Dat = New DataTable

        Dim Dact As New MySqlDataAdapter
        Dim Dac As DataTable
        Dac = New DataTable

        Dim StrDataI As String
        Dim QtdeAtual As Double
        Dim QtdeEF As Double

        For i As Integer = 0 To tb.Rows.Count - 1
            LblStatus.Text = "Pesquisando dados ... " & tb.Rows.Count - i & "  " & tb.Rows(i)("CodigoProduto")
            Application.DoEvents()
            If tb.Rows(i)("CodigoProduto").ToString = "002678" Then
                Beep()
            End If
            ' The baseline for each product is the inventory count stored under this fixed
            ' DataInventarioIND key for the current store, or 0 when there is none.
            StrDataI = "20170630"
            QtdeAtual = 0
            QtdeEF = 0
            SQL = "Select * from produtos_inventario Where DataInventarioIND = '" & StrDataI & "' and CodigoLoja = '" & MySqlHelper.EscapeString(varVG_Empresa.CodigoLoja) & "' and CodigoProduto = '" & MySqlHelper.EscapeString(tb.Rows(i)("CodigoProduto").ToString) & "' Order by DataInventarioIND Desc, Id Desc Limit 1;"
            Dact = New MySqlDataAdapter(SQL, BancoDados.ADOCom)
            Dac = New DataTable
            Dact.Fill(Dac)
            If Dac.Rows.Count > 0 Then
                If IsNumeric(Dac.Rows(0)("Estoque").ToString) Then
                    QtdeAtual = CDbl(Dac.Rows(0)("Estoque").ToString)
                Else
                    QtdeAtual = 0
                End If
            End If

            ' The newest AjusteInv movement on or after the baseline date replaces the baseline
            ' quantity and moves the start date to that movement's date.
            SQL = "Select * from movestoque Where CodigoHistorico = 'AjusteInv' and Dataind >= '" & StrDataI & "' and CodigoLoja = '" & MySqlHelper.EscapeString(varVG_Empresa.CodigoLoja) & "' and CodigoProduto = '" & MySqlHelper.EscapeString(tb.Rows(i)("CodigoProduto").ToString) & "' Order by Id Desc Limit 1;"
            Dact = New MySqlDataAdapter(SQL, BancoDados.ADOCom)
            Dac = New DataTable
            Dact.Fill(Dac)
            If Dac.Rows.Count > 0 Then
                StrDataI = Format(CDate(Dac.Rows(0)("Data").ToString), "yyyyMMdd")
                If IsNumeric(Dac.Rows(0)("Quantidade").ToString) Then
                    QtdeAtual = CDbl(Dac.Rows(0)("Quantidade").ToString)
                    If QtdeAtual * 1 > 0 Then
                        Beep()
                    End If
                Else
                End If
            End If
            ' QtdeEF keeps the baseline, and QtdeAtual then adds the sum of all movements strictly
            ' after the start date; e.g. baseline 10 with later movements +5 and -3 gives QtdeEF
            ' 10 and QtdeAtual 12.
            QtdeEF = QtdeAtual
            SQL = "Select sum(Quantidade) as Quantidade  from movestoque Where CodigoLoja = '" & MySqlHelper.EscapeString(varVG_Empresa.CodigoLoja) & "' and CodigoProduto = '" & MySqlHelper.EscapeString(tb.Rows(i)("CodigoProduto").ToString) & "' and Dataind > '" & StrDataI & "' Group by codigoproduto"
            Dae = New MySqlDataAdapter(SQL, BancoDados.ADOCom)
            Dat = New DataTable
            Dae.Fill(Dat)
            If Dat.Rows.Count > 0 Then
                QtdeAtual = QtdeAtual + (CDbl((Dat.Rows(0)("Quantidade").ToString)) * 1)
            End If

            ' Quantities are formatted with three decimals and any comma is replaced by a dot, so
            ' a culture that prints 12,500 still sends 12.500 as a decimal to MySQL; QtdeEF goes
            ' to EstQuantidade_000002 and QtdeAtual to EstQuantidade_000001.
            BancoDados.Comando_SQL("Update produtos set EstQuantidade_000002 = '" & Format(QtdeEF, "0.000").Replace(",", ".") & "', EstQuantidade_000001 = '" & Format(QtdeAtual, "0.000").Replace(",", ".") & "' Where CodigoProduto = '" & MySqlHelper.EscapeString(tb.Rows(i)("CodigoProduto").ToString) & "'", False)

        Next
        LblStatus.Text = "OK."

    End Sub

End Class
