' Collects standalone routines in a module, most of them empty. The others build HTML from a
' DataTable, write and print one cell of an Excel workbook through COM interop, fill and show an
' in-memory DataTable, and run MySQL command-line tools through cmd. The process routines start a
' child with ProcessStartInfo, then spin on Application.DoEvents until it ends, so the UI keeps
' pumping messages while the calling thread waits.
Imports ZenteVio.AFuncoes
Imports System.Security.AccessControl
Imports System.Security.Cryptography
Imports System.Runtime
Imports System.Data.SqlClient
Imports System.CodeDom
Imports System.Drawing.Drawing2D

Module Exemplos

    Private Sub Mouse_Position()
        Dim Pt As Point = New Point(System.Windows.Forms.Cursor.Position)
    End Sub


    Private Sub Imprimir()


    End Sub

    Private Sub Mysqlxx()


    End Sub

    Private Sub BD_Pesquisa()


    End Sub

    ''' <summary>
    ''' Builds the markup by concatenation: a header row of column names, then one row per DataRow.
    ''' Columns ID and Name with one row (1, Name1) give
    ''' &lt;table&gt;&lt;tr&gt;&lt;td&gt;ID&lt;/td&gt;&lt;td&gt;Name&lt;/td&gt;&lt;/tr&gt;&lt;tr&gt;&lt;td&gt;1&lt;/td&gt;&lt;td&gt;Name1&lt;/td&gt;&lt;/tr&gt;&lt;/table&gt;.
    ''' A table with no columns still emits an empty &lt;tr&gt;&lt;/tr&gt;.
    ''' </summary>
    Private Function ConvertDataTableToHTML(ByVal dt As DataTable) As String
        Dim html As String = "<table>"
        'add header row
        html += "<tr>"
        For i = 0 To dt.Columns.Count - 1
            html += "<td>" + dt.Columns(i).ColumnName + "</td>"
        Next
        html += "</tr>"
        'add rows
        For i = 0 To dt.Rows.Count - 1
            html += "<tr>"
            For j = 0 To dt.Columns.Count - 1
                ' Cells are read by column position, so their order follows dt.Columns. A DBNull
                ' cell's ToString() is an empty string, which yields <td></td>.
                html += "<td>" + dt.Rows(i)(j).ToString() + "</td>"
            Next
            html += "</tr>"
        Next
        html += "</table>"
        Return html
    End Function

    Private Sub BD_Gravacao()


    End Sub

    Private Sub Monta_Grafico2()


    End Sub

    Private Sub Grava_Sugestoes()


    End Sub

    Private Sub Word2PDF()

    End Sub

    Private Sub Listar_Arquivos()

    End Sub

    Friend Sub ExcelTeste()

        ' The Try starts only after Excel exists, so the Finally calls Quit even when opening the
        ' file or finding sheet1 throws.
        Dim APP As New Microsoft.Office.Interop.Excel.Application
        APP.Visible = False
        Try
        Dim xlArquivo As Microsoft.Office.Interop.Excel.Workbook = APP.Workbooks.Open("c:\Book1.xlsx")
        Dim xlPlanilha As Microsoft.Office.Interop.Excel.Worksheet = xlArquivo.Worksheets("sheet1")

        xlPlanilha.Cells(2, 2) = "bla bla bla"


        ' The arguments are From 1, To 1, Copies 1 and Collate True, so only page 1 prints, once.
        ' The skipped positions take Excel's defaults.
        xlPlanilha.PrintOut(1, 1, 1, , , , True)

        ' False closes without saving, so the cell written above is printed but not stored in the
        ' workbook file.
        xlArquivo.Close(False)

        Finally
        APP.Quit()
        End Try

    End Sub

    Private Sub UnRar(destino As String, caminhoOrigem As String)

    End Sub

    Public Function Zip_DescompactaXX(ByVal varArquivoZip As String, ByVal varDestino As String)


    End Function

    Public Sub BancoDados_Data()


    End Sub

    Public Sub Find_in_Table()


    End Sub

    Public Sub Vitual_Datatable()

        Dim dtVersao As DataTable = New DataTable

        Dim VersaoNome As DataColumn = New DataColumn("VersaoNome", System.Type.GetType("System.String"))
        Dim VersaoBuild As DataColumn = New DataColumn("VersaoBuild", System.Type.GetType("System.String"))
        dtVersao.Columns.Add(VersaoNome)
        dtVersao.Columns.Add(VersaoBuild)

        Dim dtTeste As DataTable = New DataTable


        Dim ID As DataColumn = New DataColumn("ID", System.Type.GetType("System.Int32"))
        Dim Name As DataColumn = New DataColumn("Name", System.Type.GetType("System.String"))

        dtTeste.Columns.Add(ID)
        dtTeste.Columns.Add(Name)

        Dim lRow As DataRow

        ' NewRow returns a row that has this table's columns but is not in Rows until Rows.Add.
        lRow = dtTeste.NewRow()

        lRow.Item("ID") = 1
        lRow.Item("Name") = "Name1"

        dtTeste.Rows.Add(lRow)

        lRow = dtTeste.NewRow()

        lRow.Item("ID") = 2
        lRow.Item("Name") = "Name2"

        dtTeste.Rows.Add(lRow)

        For x As Integer = 0 To dtTeste.Rows.Count - 1
            ' & turns both Object items into text, so the boxes read "1   --   Name1" and "2   --
            ' Name2".
            MsgBox(dtTeste.Rows(x).Item(0) & "   --   " & dtTeste.Rows(x).Item(1))
        Next

    End Sub

    Public Sub Process_Start()

        BCK_MySql("C:\teste.SQL", "veltatia", "clientes", "", "usuario_db", "SENHA_DB", False)
        f_FTP.EnviarArquivoFTP("C:\teste.SQL", "teste.SQL")

        Dim psi As ProcessStartInfo = New ProcessStartInfo()

        ' The command runs through cmd /c so that the shell interprets the > redirection; started
        ' directly, the > would reach mysqldump as a plain argument.
        psi.FileName = "cmd"
        psi.Arguments = "/c C:\VeltaTia\P.Auxiliares\mysqldump.exe -u usuario_db -pSENHA_DB -x -e banco_exemplo > C:\log\ok.sql "
        psi.WindowStyle = ProcessWindowStyle.Hidden
        ' Process.Start returns once the child is launched, so the loop below is what holds this
        ' routine until it ends.
        Dim process__1 As System.Diagnostics.Process = System.Diagnostics.Process.Start(psi)

        ' The only way out is the process exiting. DoEvents keeps the form processing
        ' messages while it waits.
        Do While True

            If (process__1.HasExited) Then Exit Sub
            Try
            Catch ex As Exception
            End Try

            Application.DoEvents()

        Loop

    End Sub

    Public Sub MySqlTrataBIN()


        Dim psi As ProcessStartInfo

        Dim process__1 As System.Diagnostics.Process

        ' This loop writes mysql-00N.sql from the binary log mysql-bin.00N for N from 1577 to
        ' 3001. These are the files the loop below reads, so they are written first.
        Dim intX As Integer = 1577

        Do

            psi = New ProcessStartInfo()
            psi.FileName = "cmd"
            ' The number is appended after a fixed "00", so intX = 1577 reads
            ' c:\jp\mysql-bin.001577 and writes C:\jp\sql\mysql-001577.sql. cmd handles the >
            ' again.
            psi.Arguments = "/c D:\MySql\bin\mysqlbinlog.exe c:\jp\mysql-bin.00" & intX & " > C:\jp\sql\mysql-00" & intX & ".sql "
            psi.WindowStyle = ProcessWindowStyle.Normal

            process__1 = System.Diagnostics.Process.Start(psi)


            Do While True

                Try
                    ' ExitTime throws while the process is still running, so control goes to the
                    ' Catch until the process exits. After that ExitTime lies in the past and the
                    ' wait ends.
                    If (process__1.ExitTime < Date.Now) Then Exit Do

                Catch ex As Exception
                    Try
                        ' A Responding value of False also ends the wait. An exception from
                        ' Responding is swallowed and polling continues.
                        If (process__1.Responding = False) Then Exit Do
                    Catch ex2 As Exception

                    End Try

                End Try


                Application.DoEvents()

            Loop

            process__1.Dispose()
            TempoMilisec(10000, True)
            ' The post-test loop runs 1425 times, for 1577 through 3001 inclusive, with one
            ' process each.
            intX += 1

        Loop While intX <= 3001


        Dim intY As Integer = 1665

        Do

            psi = New ProcessStartInfo()
            psi.FileName = "cmd"
            ' cmd's < feeds each file to mysql.exe as standard input. Each process is waited out
            ' before the next starts, so 1337 files, 1665 through 3001, run in ascending order.
            psi.Arguments = "/c D:\MySql\bin\mysql.exe -u usuario_db -pSENHA_DB < C:\jp\sql\mysql-00" & intY & ".sql "
            psi.WindowStyle = ProcessWindowStyle.Minimized

            process__1 = System.Diagnostics.Process.Start(psi)

            Do While True

                Try
                    If (process__1.ExitTime < Date.Now) Then Exit Do

                Catch ex As Exception
                    Try
                        If (process__1.Responding = False) Then Exit Do
                    Catch ex2 As Exception

                    End Try

                End Try


                Application.DoEvents()

            Loop

            process__1.Dispose()
            TempoMilisec(10000, True)
            intY += 1


        Loop While intY <= 3001
    End Sub

End Module
