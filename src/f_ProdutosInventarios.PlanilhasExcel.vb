' Drives Excel spreadsheets and MySQL product tables from the inventory form, and dispatches its
' print button. Each spreadsheet routine opens its workbook in a hidden Excel instance and reads
' cells row by row. It recolours cells as it goes, saves the result under a new name, then closes
' and quits Excel before passing the COM objects to releaseObject. ImportaDefend and
' GeraSaldoEstoque share the ADOCom connection for their queries. GeraSaldoEstoque turns each
' inventory row into one stock movement.
Imports MySql.Data.MySqlClient
Imports System.Management

Imports System.Data.SqlClient
Imports Bunifu

Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class f_ProdutosInventarios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads rows 3 to 2742 of the first sheet, taking column 2 as a marker, 3 as the shop, 4 as
    ''' the product code and 5 as the cost. iErro counts the "Fer" codes that also exist in
    ''' produtosS.
    ''' </summary>
    Private Sub ImportaDefend()

        Dim AppExcel As New Microsoft.Office.Interop.Excel.Application 'Novo aplicativo
        AppExcel.Visible = False 'para abrir e não mostrar o programa
        Dim WorkBook As Excel.Workbook = AppExcel.Workbooks.Open("C:\Intel\Defend.xlsx")
        Dim wsExcel As Excel.Worksheet = WorkBook.Worksheets(1)

        Dim iErro As Integer = 0
        Dim IgOk As Integer = 0

        For eLinha = 3 To 2742
            ' Empty cells give Nothing, so every query parameter below uses If(CodigoProduto, "")
            ' to send "" instead.
            Dim td As String = wsExcel.Cells(eLinha, 2).value
            Dim Loja As String = wsExcel.Cells(eLinha, 3).value
            Dim CodigoProduto As String = wsExcel.Cells(eLinha, 4).value
            Dim Custo As String = wsExcel.Cells(eLinha, 5).value

            ' The label counts down the rows left, so row 3 shows the code followed by 2739.
            lblProduto.Text = CodigoProduto & " - " & CStr(2742 - eLinha)
            ' DoEvents lets the label repaint during the long loop, which also lets other form
            ' events run mid-import.
            Application.DoEvents()

            Dim Sql = ""

            ' Bold is cleared on every row, so after the run only rows flagged in this pass stay
            ' bold.
            wsExcel.Cells(eLinha, 4).Font.Bold = False

            '' IMPORTAÇÃO

            If Loja = "Sis" Then
                Dim Sbdy = RGB(200, 200, 200)
                wsExcel.Cells(eLinha, 3).Font.Color = Sbdy

                Dim Sbkg = RGB(250, 200, 100)

                ' Only a cost cell with exactly this orange background is switched to the pale
                ' colour; other colours are left alone.
                If (wsExcel.Cells(eLinha, 5).Interior.Color = Sbkg) Then
                    Sbkg = RGB(255, 250, 245)
                    wsExcel.Cells(eLinha, 5).Interior.Color = Sbkg
                End If
            End If

            ' Columns 3, 4 and 6 are reset to white before any flagging, so the red marks set
            ' further down reflect only this run.
            wsExcel.Cells(eLinha, 3).Interior.Color = Color.White
            wsExcel.Cells(eLinha, 4).Interior.Color = Color.White
            wsExcel.Cells(eLinha, 6).Interior.Color = Color.White

            '' Verificar se o Codigo está na planilha ou não...

            If Not IsNothing(td) Then
                ' An "x" in column 2, in either case, deletes the code from its shop's table, greys out the
                ' cost cell and skips the row.
                If td.ToLower = "x" Then

                    ' Sql stays empty for any shop other than "Sis" or "Fer", so no delete is
                    ' issued for those rows.
                    If Loja = "Sis" Then
                        Sql = "Delete from produtoss where codigoproduto = @CodigoProduto"
                    End If
                    If Loja = "Fer" Then
                        Sql = "Delete from produtosf where codigoproduto = @CodigoProduto"
                    End If
                    If Sql <> "" Then
                        Dim cmdD As New MySqlCommand(Sql, ADOCom)
                        cmdD.Parameters.AddWithValue("@CodigoProduto", If(CodigoProduto, ""))
                        cmdD.ExecuteNonQuery()
                    End If

                    Dim bdy = RGB(200, 200, 200)
                    Dim bkg = RGB(255, 255, 255)

                    wsExcel.Cells(eLinha, 5).Font.Color = bdy
                    wsExcel.Cells(eLinha, 5).Interior.Color = bkg

                    Continue For

                Else
                    ' A row with a marker other than "x" is skipped unless its shop is "Fer". Rows
                    ' with no marker at all fall through to the check below.
                    If Not Loja = "Fer" Then
                        Continue For
                    End If
                End If
            End If

            If Loja = "Fer" Then

                Dim Sbdy As Integer
                Dim Sbkg As Integer

                ' A "Fer" code found in produtosS is counted, painted bold red in columns 4 and 5,
                ' and then deleted from produtosf.
                Dim SsqlD = "Select * from  produtosS Where CodigoProduto = @CodigoProduto;"
                Dim dat = New MySqlDataAdapter(SsqlD, ADOCom)
                dat.SelectCommand.Parameters.AddWithValue("@CodigoProduto", If(CodigoProduto, ""))
                Dim dtx1 As New DataTable
                dat.Fill(dtx1)

                If dtx1.Rows.Count > 0 Then
                    iErro = iErro + 1

                    Sbkg = RGB(255, 200, 200)
                    Sbdy = RGB(155, 0, 0)

                    wsExcel.Cells(eLinha, 4).Font.Bold = True
                    wsExcel.Cells(eLinha, 4).Font.Color = Sbdy
                    wsExcel.Cells(eLinha, 4).Interior.Color = Sbkg

                    wsExcel.Cells(eLinha, 5).Font.Bold = True
                    wsExcel.Cells(eLinha, 5).Font.Color = Sbdy
                    wsExcel.Cells(eLinha, 5).Interior.Color = Sbkg

                    ' The code is escaped with MySqlHelper.EscapeString before it is quoted into
                    ' the statement text.
                    Sql = "delete from produtosf where codigoproduto = '" & MySqlHelper.EscapeString(If(CodigoProduto, "")) & "'"
                    BancoDados.Comando_SQL(Sql, False)

                Else

                End If
            End If


        Next

        ' SaveAs writes the coloured copy in xlsx format under a new name, and Close then acts on
        ' that saved copy.
        WorkBook.SaveAs("C:\Intel\Defend3.xlsx", Excel.XlFileFormat.xlOpenXMLWorkbook)
        WorkBook.Close(True)
        AppExcel.Quit()

        releaseObject(AppExcel)
        releaseObject(WorkBook)
        releaseObject(wsExcel)

        MsgBox("OK : " & CStr(IgOk) & vbNewLine &
                    "Erros : " & CStr(iErro))

    End Sub

    ''' <summary>
    ''' Collects every code in column 2 of EstoqueO, rows 5 to 3369, and checks each code of
    ''' EstoqueC, rows 5 to 2428, against it. Only codes that are not found get recoloured.
    ''' </summary>
    Private Sub ExportaNovaEra2()

        Dim AppExcel As New Microsoft.Office.Interop.Excel.Application 'Novo aplicativo
        AppExcel.Visible = False 'para abrir e não mostrar o programa
        Dim WorkBook As Excel.Workbook = AppExcel.Workbooks.Open("C:\NCM-2.xlsx")

        Dim wsExcel As Excel.Worksheet = WorkBook.Worksheets("EstoqueO")
        Dim wsExcel2 As Excel.Worksheet = WorkBook.Worksheets("EstoqueC")


        Dim Ach As Boolean

        Dim sProdutos As String = ""

        ' Codes are joined between a "Cod" marker and a ";", so codes 10 and 25 give
        ' "Cod10;Cod25;". The lookup below is a substring search on this text, and the ";" keeps
        ' code 10 from being found in "Cod102;".
        For eLinha = 5 To 3369
            sProdutos = sProdutos & "Cod" & wsExcel.Cells(eLinha, 2).value & ";"
        Next

        For eLinha = 5 To 2428

            Ach = False
            ' InStr returns 0 when the text is absent. For example, "Cod25;" is found at position
            ' 7 in "Cod10;Cod25;".
            If InStr(sProdutos, "Cod" & wsExcel2.Cells(eLinha, 2).value & ";") <> 0 Then
                Ach = True
            End If

            LblProcessando.Visible = True
            LblProcessando.Text = CStr(3559 - eLinha)
            Application.DoEvents()

            If Not Ach Then

                ' An unmatched row turns green when column 5 holds 0, and blue and bold otherwise.
                If wsExcel2.Cells(eLinha, 5).value = 0 Then
                    wsExcel2.Rows(eLinha).Font.Color = Color.Green
                Else
                    wsExcel2.Rows(eLinha).Font.Color = Color.Blue
                    wsExcel2.Rows(eLinha).Font.bold = True
                End If

            End If

        Next

        ' Saves to a new file under c:\ whose name appends what Somente_Numero returns for the
        ' current date and time text to "NCM-".
        WorkBook.SaveAs("c:\" & "NCM-" & Somente_Numero(CStr(Date.Now)) & ".XLSX") 'salvando
        WorkBook.Close(True)
        AppExcel.Quit()

        releaseObject(AppExcel)
        releaseObject(WorkBook)
        releaseObject(wsExcel)
        releaseObject(wsExcel2)

        MsgBox(MsgBoxResult.Ok)

    End Sub


    ''' <summary>
    ''' Toggling the checkbox reruns the inventory search, so the list follows the option at once.
    ''' </summary>
    Private Sub chkContagens_CheckedChanged(sender As Object, e As EventArgs) Handles chkContagens.CheckedChanged
        Call Procura_Inventarios()
    End Sub

    Private Sub grdEtiquetas_KeyDown(sender As Object, e As KeyEventArgs) Handles grdEtiquetas.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The grid's new-row placeholder cannot be removed, so Delete acts only on real rows.
            If Not sender.CurrentRow.IsNewRow Then
                sender.Rows.Remove(sender.CurrentRow)
            End If
        End If
    End Sub

    ''' <summary>
    ''' For each produtos_inventario row, looks for a movement whose Id_Referencia is "INV-" plus
    ''' the row's id_chave, so id_chave 57 gives "INV-57". It inserts a movement only when none
    ''' exists, so running it again adds no duplicates.
    ''' </summary>
    Public Sub GeraSaldoEstoque()
        ' --------------------------------------------------------------------------------------------------------------
        ' Cria Movimentação
        ' --------------------------------------------------------------------------------------------------------------

        Dim Dt As New DataTable
        Dim dta As MySqlDataAdapter

        Dim dtv As New DataTable
        dta = New MySqlDataAdapter("Select * from produtos_inventario ", ADOCom)
        dta.Fill(Dt)
        Dim rndMill As New Random()
        For i As Integer = 0 To Dt.Rows.Count - 1
            dta = New MySqlDataAdapter("Select * from produtos_movestoquef Where Id_Referencia = @Id_Referencia ", ADOCom)
            dta.SelectCommand.Parameters.AddWithValue("@Id_Referencia", "INV-" & Dt.Rows(i)("id_chave"))
            ' dtv is reused across rows. Clearing it first makes the count and the Update below
            ' see only this row's lookup.
            dtv.Clear()
            dta.Fill(dtv)
            Dim bu As New MySqlCommandBuilder(dta)

            Dim drp As DataRow

            ' The key is yyMMdd and HHmmss, then the millisecond and a random 0 to 998, both padded
            ' to three digits.
            Dim sId_Chave As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Now.Millisecond, "000") & Format(rndMill.Next(0, 999), "000")

            ' The key built above pads each part to a fixed width, so 09:05:07.042 with random 17
            ' ends in 090507042017.
            If dtv.Rows.Count = 0 Then
                drp = dtv.NewRow()
                ' The row is added before its fields are filled. It keeps the Added state, so
                ' Update sends it as an insert.
                dtv.Rows.Add(drp)
                drp("Id_Chave") = sId_Chave
                drp("Id_Referencia") = "INV-" & Dt.Rows(i)("id_chave")
                drp("CodigoHistorico") = "Inventario"
                '-------------------------------------------------
                drp("Complemento") = "Inventario"
                drp("CodigoLoja") = Dt.Rows(i)("CodigoLoja")
                drp("CodigoProduto") = Dt.Rows(i)("CodigoProduto")
                drp("DataMovimento") = Dt.Rows(i)("DataInventario")
                drp("TipoES") = Dt.Rows(i)("Fechado")
                drp("CodigoHistorico") = "Inventario"
                drp("Quantidade") = Dt.Rows(i)("EstoqueContado")
                ' The command builder derives its commands from the adapter's select on
                ' produtos_movestoquef, which Update then uses.
                bu.GetUpdateCommand()
                dta.Update(dtv)
                Dim sId_ChaveP As String = BancoDados.BD_Id_Chave("produtos_movestoquef", sId_Chave)
            End If

        Next

    End Sub

    Private Sub chkNegativos_CheckedChanged(sender As Object, e As EventArgs) Handles chkNegativos.CheckedChanged

    End Sub

    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click

        ' When a default printer is configured under "NFe-ImpressoraPadrao", it is made the
        ' default before any report prints.
        Dim s_ImpressoraPadrao As String = BancoDados.Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", "")
        If Not s_ImpressoraPadrao = "" Then
            AFuncoes.DefineImpressoraPadrao(s_ImpressoraPadrao)
        End If
        Application.DoEvents()

        ' The report is chosen by the combo's exact text, and the six texts differ, so at most one
        ' report runs. Any other text prints nothing.
        If cboTipoRel.Text = "Tabela de Preços" Then
            Call Imprime_Tabela()
        End If

        If cboTipoRel.Text = "Estoque / Últ. Custo" Then
            Call Imprime_Inventario()
        End If

        If cboTipoRel.Text = "Estoque Custo / Venda" Then
            Call Imprime_CustoVenda()
        End If

        If cboTipoRel.Text = "Estoque / Venda" Then
            Call Imprime_EstoqueVenda()
        End If

        If cboTipoRel.Text = "Produtos em Promoção" Then

            Call Imprime_Promocao()

        End If

        If cboTipoRel.Text = "Contagem Estoque" Then
            Call Imprime_ContagemEstoque()
        End If

    End Sub

End Class
