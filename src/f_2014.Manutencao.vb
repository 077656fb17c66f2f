' Maintenance actions for the form: some buttons only switch tab pages, and others clean duplicate
' product, client and open-inventory rows, build SQL scripts from a fixed-width stock report, a
' second product table and a spreadsheet, or check sale headers against their items. All database
' reads use adapters on ADOCom, deletes and updates go through Comando_SQL, and generated scripts
' and logs are appended with GravaLogTXT. The long loops write progress to LblStatus and call
' Application.DoEvents so the form keeps repainting while they run.
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class f_2014
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the tab page at index 6.
    ''' </summary>
    Private Sub PN_BotaoFlat23_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat23.Click
        Me.tab1.SelectedIndex = 6
    End Sub


    ''' <summary>
    ''' Removes one surplus row per duplicated product code on each run, so a code stored three or
    ''' more times may need repeated clicks.
    ''' </summary>
    Private Sub PN_BotaoFlat22_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat22.Click
        ' Limpa produtos duplos
        Dim Buffer As String
        ' Groups are sorted by count descending, but the loop visits every group and skips those
        ' whose count is 1; only QTDReg and CodigoProduto are read from each group row.
        Buffer = "select count(id) as QTDReg, produtos.* from produtos  group by codigoproduto  order by count(id) desc"
        Dim ADOx_produtos As New MySqlDataAdapter(Buffer, ADOCom)
        Dim TABX_produtos As New DataTable
        ADOx_produtos.Fill(TABX_produtos)
        Dim X As Integer
        For X = 0 To TABX_produtos.Rows.Count - 1
            ' QTDReg arrives as text; the comparison with the number 1 makes VB convert it to a
            ' number.
            If TABX_produtos.Rows(X).Item("QTDReg").ToString > 1 Then
                Me.LblStatus.Text = X
                Application.DoEvents()

                ' Rows whose id_Chave is NULL also fail NOT LIKE and are left out here, so this
                ' count covers only rows with a non-null key that lacks the IdNet. prefix.
                Buffer = "select * from produtos where codigoproduto = @CodigoProduto and id_Chave not like 'IdNet.%'"
                Dim ADOx_produtos_ As New MySqlDataAdapter(Buffer, ADOCom)
                ADOx_produtos_.SelectCommand.Parameters.AddWithValue("@CodigoProduto", TABX_produtos.Rows(X).Item("CodigoProduto").ToString)
                Dim TABX_produtos_ As New DataTable
                ADOx_produtos_.Fill(TABX_produtos_)

                ' With one or two such rows, the first row returned is deleted by its id and any
                ' others remain.
                If TABX_produtos_.Rows.Count = 1 Or TABX_produtos_.Rows.Count = 2 Then
                    Dim buffer2 As String
                    buffer2 = "Delete from produtos where id = " & TABX_produtos_.Rows(0).Item("id").ToString
                    Comando_SQL(buffer2, False)
                ElseIf TABX_produtos_.Rows.Count = 0 Then
                    ' Reached when every row for the code is IdNet-prefixed or has a NULL key.
                    ' Example: id 10 with key IdNet.5 and id 11 with a NULL key gives zero rows
                    ' above, this query returns id 11, and id 11 is deleted as the lowest matching
                    ' id.
                    Buffer = "select * from produtos where codigoproduto = @CodigoProduto and (id_Chave is null or id_Chave not like '%.%') order by id"
                    ADOx_produtos_ = New MySqlDataAdapter(Buffer, ADOCom)
                    ADOx_produtos_.SelectCommand.Parameters.AddWithValue("@CodigoProduto", TABX_produtos.Rows(X).Item("CodigoProduto").ToString)
                    TABX_produtos_ = New DataTable
                    ADOx_produtos_.Fill(TABX_produtos_)
                    If TABX_produtos_.Rows.Count > 0 Then
                        Dim buffer2 As String
                        buffer2 = "Delete from produtos where id = " & TABX_produtos_.Rows(0).Item("id").ToString
                        Comando_SQL(buffer2, False)
                    End If
                Else
                    ' Three or more non-IdNet rows for one code are reported instead of deleted.
                    MsgBox("asdf asasdf  asd")
                End If
            End If
        Next
        Me.LblStatus.Text = "OK"

    End Sub

    ''' <summary>
    ''' Same pass as the product cleanup, applied to clients grouped by codigo, with different
    ''' counts choosing each branch.
    ''' </summary>
    Private Sub PN_BotaoFlat24_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat24.Click
        ' Limpa clientes duplos
        Dim Buffer As String
        Buffer = "select count(id) as QTDReg, clientes.* from clientes group by codigo order by count(id) desc"
        Dim ADOx_clientes As New MySqlDataAdapter(Buffer, ADOCom)
        Dim TABX_clientes As New DataTable
        ADOx_clientes.Fill(TABX_clientes)
        Dim X As Integer
        For X = 0 To TABX_clientes.Rows.Count - 1
            If TABX_clientes.Rows(X).Item("QTDReg").ToString > 1 Then
                Me.LblStatus.Text = X
                Application.DoEvents()

                Buffer = "select * from clientes where codigo = @Codigo and id_Chave not like 'IdNet.%'"
                Dim ADOx_clientes_ As New MySqlDataAdapter(Buffer, ADOCom)
                ADOx_clientes_.SelectCommand.Parameters.AddWithValue("@Codigo", TABX_clientes.Rows(X).Item("Codigo").ToString)
                Dim TABX_clientes_ As New DataTable
                ADOx_clientes_.Fill(TABX_clientes_)

                ' Only a single non-IdNet row is deleted directly here; with two, the lowest-id
                ' fallback below chooses the row.
                If TABX_clientes_.Rows.Count = 1 Then
                    Dim buffer2 As String
                    buffer2 = "Delete from clientes where id = " & TABX_clientes_.Rows(0).Item("id").ToString
                    Comando_SQL(buffer2, False)
                ElseIf TABX_clientes_.Rows.Count = 0 Or TABX_clientes_.Rows.Count = 2 Then
                    ' Also used when two non-IdNet rows exist; the lowest id among rows with a
                    ' NULL or dot-free key is deleted, and if none qualify a message appears
                    ' instead.
                    Buffer = "select * from clientes where codigo = @Codigo and (id_Chave is null or id_Chave not like '%.%') order by id"
                    ADOx_clientes_ = New MySqlDataAdapter(Buffer, ADOCom)
                    ADOx_clientes_.SelectCommand.Parameters.AddWithValue("@Codigo", TABX_clientes.Rows(X).Item("Codigo").ToString)
                    TABX_clientes_ = New DataTable
                    ADOx_clientes_.Fill(TABX_clientes_)
                    If TABX_clientes_.Rows.Count > 0 Then
                        Dim buffer2 As String
                        buffer2 = "Delete from clientes where id = " & TABX_clientes_.Rows(0).Item("id").ToString
                        Comando_SQL(buffer2, False)
                    Else
                        MsgBox("asdf clietnes  asd")
                    End If
                Else
                    MsgBox("asdf clietnes  asd")
                End If
            End If
        Next
        Me.LblStatus.Text = "OK"

    End Sub

    ''' <summary>
    ''' Reads the stock report line by line and appends one INSERT per product line to
    ''' EstoquePV.sql; it writes the script without executing it.
    ''' </summary>
    Private Sub PN_BotaoFlat26_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat26.Click
        ' Gera o script SQL de produtos e estoque a partir do relatório de estoque
        Dim buffer As String
        Dim I As Integer
        Dim GRUPO As Integer
        Dim Desc As String
        Dim Y As Integer

        I = 0
        GRUPO = 0
        Y = 0
        Dim GrupoInt As Integer = 0
        For Each linha In File.ReadLines("c:\teste\EstoquePV.txt")
            buffer = linha

            ' The state markers are tested after this block, so the header and dashed lines that
            ' switch the state are never parsed as data.
            If I = 2 Then
                If Trim(Mid(linha, 1, 5)) <> "" Then
                    ' The first non-blank line after a table start or a Subtotal line counts as a
                    ' group heading; it only advances GrupoInt and is not inserted.
                    If GRUPO = 0 Then
                        GrupoInt = GrupoInt + 1
                        GRUPO = 1
                    Else
                        ' Fixed columns (Mid is 1-based): code in positions 1-10, description in
                        ' 12-61, stock in 80-89 and price in 90-101. Single quotes in the
                        ' description are doubled so the SQL literal stays intact.
                        Dim CODPROD As String = Trim(Mid(linha, 1, 10))
                        Desc = Trim(Mid(linha, 12, 50)).Replace("'", "''")
                        Dim Estoque As String = Trim(Mid(linha, 80, 10))
                        Dim Preco As String = Trim(Mid(linha, 90, 12))

                        ' Lines whose description holds a dash run are separators and are skipped
                        ' without using a sequence number.
                        If InStr(Desc, "----------------", vbBinaryCompare) = 0 Then
                            Y = Y + 1
                            ' Y becomes the new sequential product code, so the seventh inserted
                            ' product gets 000007. The original report code goes to UReferencia,
                            ' and the price's decimal comma becomes a dot.
                            Dim SQLX As String = "INSERT INTO produtos (CodigoProduto, Unidade, GrupoM, UReferencia, Descricao, PrecoVenda, EstQuantidade_000001) VALUES ('" & Format(Y, "000000") & "', 'UN' , '" & Format(GrupoInt, "001") & "', '" & CODPROD & "', '" & Desc & "','" & Preco.Replace(",", ".") & "','" & Estoque & "');"
                            GravaLogTXT("c:\teste\EstoquePV.sql", SQLX)
                        End If

                    End If
                End If
            End If


            ' The dashed line moves to state 2 only right after the header, and a "Página:" line
            ' drops back to 0 until the header repeats on the next page.
            If InStr(linha, "-------------------------------------", vbBinaryCompare) <> 0 And I = 1 Then I = 2
            If InStr(linha, "Código     Descrição", vbBinaryCompare) <> 0 Then I = 1
            If InStr(linha, "Página:", vbBinaryCompare) <> 0 Then I = 0
            If InStr(linha, "Subtotal:", vbBinaryCompare) <> 0 Then GRUPO = 0
        Next

        MsgBox("OK")

    End Sub

    Private Sub PN_BotaoFlat25_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat25.Click
        Me.tab1.SelectedIndex = 7

    End Sub

    ''' <summary>
    ''' Removes duplicate open inventory entries with the same date and product until none remain;
    ''' No is the default answer, and choosing it cancels before any delete.
    ''' </summary>
    Private Sub PN_BotaoFlat28_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat28.Click
        Dim Confirma As MsgBoxResult
        Confirma = MsgBox("Processamento sem retorno, confirme que você tenha feito um BACKUP complento antes do processamento ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "Confirmação")
        If Confirma = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Each pass deletes one row from each duplicated group, so a group with four rows needs
        ' three passes. Example: counts 3,2,1 become 2,1,1 and then 1,1,1, and the third pass sees
        ' a first count of 1, leaves QtdMax at 0 and ends the loop.
        Do
            ' The limit of 500 groups per pass is safe because duplicated groups sort first and
            ' remaining ones come back on later passes.
            Dim Buffer As String = "Select COUNT(id) as QtdReg, produtos_inventario.* FROM produtos_inventario WHERE fechado = 'A' GROUP BY datainventario, codigoproduto ORDER BY COUNT(id) DESC limit 500"
            Dim ADOx_produtos As New MySqlDataAdapter(Buffer, ADOCom)
            Dim TABX_produtos As New DataTable
            ADOx_produtos.Fill(TABX_produtos)
            Dim QtdMax As Integer = 0
            Dim X As Integer
            For X = 0 To TABX_produtos.Rows.Count - 1
                LblStatus.Text = Now() & " - " & QtdMax & " - " & TABX_produtos.Rows(X)("CodigoProduto").ToString()
                Application.DoEvents()
                ' Multiplying by 1 turns the text count into a number; once a group of count 1 is
                ' reached, every later group in this sorted pass has count 1 as well.
                If (TABX_produtos.Rows(X)("QtdReg").ToString * 1 > 1) Then
                    If (TABX_produtos.Rows(X)("QtdReg").ToString * 1 > QtdMax) Then QtdMax = TABX_produtos.Rows(X)("QtdReg").ToString

                    Dim buffer2 As String
                    buffer2 = "Delete from produtos_inventario where id = " & TABX_produtos.Rows(X).Item("id").ToString
                    Comando_SQL(buffer2, False)
                Else
                    Exit For
                End If
            Next
            ' QtdMax starts at 0 each pass, so an empty result or a pass with no duplicates ends
            ' the loop.
            If QtdMax <= 1 Then Exit Do

        Loop
        LblStatus.Text = "OK"
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' For each row of produtoss, finds the same code in produtoss2 and, when the match has no
    ''' price or a price of zero or less, writes an UPDATE that copies the produtoss price into
    ''' DefendPrecos.sql. It then runs the spreadsheet check.
    ''' </summary>
    Private Sub PN_BotaoFlat29_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat29.Click
        Dim Buffer As String
        Buffer = "Select * from produtoss"
        Dim ADOx_produtos As New MySqlDataAdapter(Buffer, ADOCom)
        Dim TABX_produtos As New DataTable
        ADOx_produtos.Fill(TABX_produtos)


        Dim LinhaP As DataRow
        Dim LinhaI As DataRow
        Dim TextoX As String

        For X = 0 To TABX_produtos.Rows.Count - 1

            LinhaP = TABX_produtos.Rows(X)

            Buffer = "Select * from produtoss2 Where CodigoProduto = @CodigoProduto"
            ADOx_produtos = New MySqlDataAdapter(Buffer, ADOCom)
            ADOx_produtos.SelectCommand.Parameters.AddWithValue("@CodigoProduto", LinhaP("CodigoProduto").ToString())
            Dim TABX_defend As New DataTable
            ADOx_produtos.Fill(TABX_defend)


            ' Zero or several matches for a code only produce a beep, and no script line is
            ' written.
            Select Case TABX_defend.Rows.Count
                Case = 1
                    LinhaI = TABX_defend.Rows(0)
                    If IsDBNull(LinhaI("PrecoVenda")) Then
                        TextoX = "Update produtos set precovenda = '" & LinhaP("Precovenda").ToString.Replace(",", ".") & "' where codigoproduto = '" & LinhaI("CodigoProduto") & "'; " & vbCrLf
                        GravaLogTXT("C:\Intel\DefendPrecos.sql", TextoX)
                    Else
                        If LinhaI("PrecoVenda") * 1 <= 0 Then
                            TextoX = "Update produtos set precovenda = '" & LinhaP("Precovenda").ToString.Replace(",", ".") & "' where codigoproduto = '" & LinhaI("CodigoProduto") & "'; " & vbCrLf
                            GravaLogTXT("C:\Intel\DefendPrecos.sql", TextoX)
                        End If
                        ' Prices that still differ are compared as text and only signalled with a
                        ' beep.
                        If LinhaP("Precovenda").ToString() <> LinhaI("Precovenda").ToString() Then
                            Beep()
                        End If
                    End If

                Case Else
                    Beep()

            End Select
        Next

        ImportaDefend()

        MsgBox("OK")
    End Sub
    ''' <summary>
    ''' Applies the same price check to rows 3 through 2742 of the first worksheet, writing UPDATE
    ''' lines to DefendPrecosExcel.sql. Column D holds the product code and column F the price.
    ''' </summary>
    Private Sub ImportaDefend()
        Dim Buffer As String
        Buffer = "Select * from produtoss"
        Dim ADOx_produtos As New MySqlDataAdapter(Buffer, ADOCom)

        Dim LinhaI As DataRow
        ' Excel runs hidden through COM interop; the Finally block closes and releases it even
        ' when a row throws.
        Dim Excel_App As New Microsoft.Office.Interop.Excel.Application
        Excel_App.Visible = False
        Dim Excel_Book As Microsoft.Office.Interop.Excel.Workbook
        Dim Excel_Sheet As Microsoft.Office.Interop.Excel.Worksheet
        Excel_Book = Excel_App.Workbooks.Open("C:\Intel\Defend3.xlsx")
        Excel_Sheet = Excel_Book.Worksheets(1)

        Dim ValA As String
        Dim ValB As String
        Dim ValC As String
        Dim ValD As String
        Dim OK As Integer
        Dim Erros As Integer
        Dim Y As Integer
        OK = 0
        Erros = 0
        Try
        For Y = 3 To 2742

            ValA = Excel_Sheet.Cells(Y, 2).value
            ValB = Excel_Sheet.Cells(Y, 3).value
            ValC = Excel_Sheet.Cells(Y, 4).value
            Dim ValD2 As String = Excel_Sheet.Cells(Y, 5).value
            ValD = Excel_Sheet.Cells(Y, 6).value
            Me.LblStatus.Text = ValC & " - " & (2742 - Y)
            Application.DoEvents()

            Dim Sqlx As String = ""

            Dim F_Tabela_Cor As Integer = RGB(200, 240, 205)
            Dim F_Fonte_Cor As Integer = RGB(155, 0, 0)

            ' Only rows whose column E cell is filled with this exact colour are checked, and
            ' every other row is passed over.
            If Excel_Sheet.Cells(Y, 5).Interior.Color = F_Tabela_Cor Then
                Buffer = "Select * from produtoss2 Where CodigoProduto = @CodigoProduto"
                ADOx_produtos = New MySqlDataAdapter(Buffer, ADOCom)
                ' An empty code cell yields Nothing, which is replaced by an empty string before
                ' binding.
                ADOx_produtos.SelectCommand.Parameters.AddWithValue("@CodigoProduto", If(ValC, ""))
                Dim TABX_defend As New DataTable
                ADOx_produtos.Fill(TABX_defend)
                If TABX_defend.Rows.Count = 1 Then
                    LinhaI = TABX_defend.Rows(0)
                    If IsDBNull(LinhaI("PrecoVenda")) Then
                        ' Concatenating with an empty string turns an empty price cell into text
                        ' so Replace can run.
                        Sqlx = "Update produtos set precovenda = '" & (ValD & "").Replace(",", ".") & "' where codigoproduto = '" & ValC & "'; "
                        GravaLogTXT("C:\Intel\DefendPrecosExcel.sql", Sqlx)
                    Else
                        If LinhaI("PrecoVenda") * 1 <= 0 Then
                            Sqlx = "Update produtos set precovenda = '" & (ValD & "").Replace(",", ".") & "' where codigoproduto = '" & ValC & "'; "
                            GravaLogTXT("C:\Intel\DefendPrecosExcel.sql", Sqlx)
                        End If
                        ' Unlike the table comparison, this one converts both prices to numbers,
                        ' so 10 and 10.00 count as equal.
                        If ValD * 1 <> LinhaI("Precovenda").ToString() * 1 Then
                            Beep()
                        End If
                    End If
                Else
                    Beep()
                End If

            End If

        Next

        Finally
        ' Close(True) saves the workbook, and the three COM references are then released through
        ' releaseObject.
        Excel_Book.Close(True)
        Excel_App.Quit()
        releaseObject(Excel_App)
        releaseObject(Excel_Book)
        releaseObject(Excel_Sheet)
        End Try

        MsgBox("OK : " & OK & vbCrLf & "Erros : " & Erros)
    End Sub

    Private Sub PN_BotaoFlat30_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat30.Click
        Me.tab1.SelectedIndex = 8

    End Sub

    ''' <summary>
    ''' Creates the folder that holds the consistency log before the check appends to it.
    ''' </summary>
    Private Sub PN_BotaoFlat31_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat31.Click
        MKDirSub("C:\PNXML\")
        CD_VendaC_VendaI_Itens()
        Me.LblStatus.Text = ""
        MsgBox("OK", vbInformation, "Aviso")

    End Sub
    ''' <summary>
    ''' Checks the sale headers, newest first, against their items. It marks near-identical repeated
    ''' items as removed and logs any header whose item subtotals do not add up to its total.
    ''' </summary>
    Private Sub CD_VendaC_VendaI_Itens()

        Dim Buffer As String
        Buffer = "Select * from vendaC order by ID desc limit 99999"
        Dim ADOx_produtos As New MySqlDataAdapter(Buffer, ADOCom)
        Dim TABX_produtos As New DataTable
        ADOx_produtos.Fill(TABX_produtos)

        Dim Ylimite As Integer = TABX_produtos.Rows.Count - 1
        Dim Y As Integer = 0
        While Y <= Ylimite
Refaz:
            Me.LblStatus.Text = "Verificando vendaC... " & (TABX_produtos.Rows.Count - Y)
            Application.DoEvents()

            Dim LinhaP As DataRow

            LinhaP = TABX_produtos.Rows(Y)
            ' Items belong to a header through Id_Referencia, which is VDC- followed by the
            ' header's Id_Chave.
            Dim TextoX As String = " vendaI.Id_Referencia = concat('VDC-', @IdChave) "
            Buffer = "Select * from vendaI Where " & TextoX & " order by Item desc"
            Dim TABX_produtos_ As New DataTable
            ADOx_produtos = New MySqlDataAdapter(Buffer, ADOCom)
            ADOx_produtos.SelectCommand.Parameters.AddWithValue("@IdChave", LinhaP("Id_Chave").ToString())
            ADOx_produtos.Fill(TABX_produtos_)
            Dim LinhaP_ As DataRow
            Dim ItemAnt As Integer = 0
            Dim Total As Double = 0
            ' Items are sorted by Item, so rows sharing an item number sit next to each other and
            ' each is compared only with the row just before it.
            For X = 0 To TABX_produtos_.Rows.Count - 1


                LinhaP_ = TABX_produtos_.Rows(X)
                ' Starting at 0 means the first row of any nonzero item number only records its
                ' number and skips the comparison.
                If ItemAnt <> LinhaP_("Item") Then
                    ItemAnt = LinhaP_("Item")
                Else
                    Dim Diferente As Integer = 0
                    Dim XD As Integer
                    For XD = 0 To TABX_produtos_.Columns.Count - 1
                        If LinhaP_.Item(XD).ToString <> TABX_produtos_.Rows(X - 1).Item(XD).ToString Then
                            Diferente = Diferente + 1
                        End If
                    Next
                    ' Every column is counted, including ID, so four or fewer differences marks
                    ' the earlier row as a repeat. Its Id_Referencia gains an Exc prefix, so it no
                    ' longer matches this header.
                    If Diferente <= 4 Then
                        ' EXCLUIR ESSE ITEM !!!
                        Buffer = "Update vendai set Id_Referencia = 'Exc" & TABX_produtos_.Rows(X - 1).Item("Id_Referencia") & "' Where Id = '" & TABX_produtos_.Rows(X - 1).Item("ID") & "'"
                        Comando_SQL(Buffer, False)
                        GravaLogTXT("C:\PNXML\ConsistenciaDados.TXT", "- AutoExc - " & LinhaP("DataOperacao") & " - " & Buffer)
                        ' Jumps back to reload the same header with Y unchanged; the Dim
                        ' initializers run again, so Total, ItemAnt and the item table start fresh
                        ' and one repeat is removed per reload.
                        GoTo Refaz


                    End If
                End If
                ' Rows that differ in more than four columns are both kept and both counted in the
                ' total.
                Total = Total + LinhaP_("Subtotal")
            Next
            ' Both sides are rounded to two decimals as text. Example: item subtotals 10 and 20
            ' against TotalVenda 30 give 30.00 on each side, while subtotals of 10, 20 and 5 give
            ' 35.00 and the sale is logged.
            If Format(Total * 1, "0.00") <> Format(LinhaP("TotalVenda") * 1, "0.00") Then
                Dim ValX As String = "** Divergencia de totais : " & LinhaP("DataOperacao").ToString() & " " & LinhaP("HoraTXT").ToString()
                ValX = ValX + (" " & LinhaP("TotalVenda"))
                GravaLogTXT("C:\PNXML\ConsistenciaDados.TXT", ValX)
            End If
            Y = Y + 1
        End While

    End Sub

End Class
