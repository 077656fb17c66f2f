' Prints the accounts query grid and handles a few grid and filter interactions on the same form.
' The print button tries report routes in a fixed order and stops at the first that applies: a
' totals PDF for a sorted grid, a paid-items PDF, a PDF2 template that is generated, opened and
' printed, an XML layout, and finally an HTML report shown in f_Relatorio. varTipoRP selects the
' receivables ("R") or payables ("P") report folders. A double-click on the grid opens the
' participant or entry form for the row's participant, and two card checkboxes exclude each other.
Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class f_ContasP_ConsE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Which report the user gets depends on which template files exist on disk, since every
    ''' earlier route returns as soon as its file is found.
    ''' </summary>
    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click
        Dim Impressora As String

        Impressora = BancoDados.Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", "") 'Impressora padrão windows ---#Impressora#---

        Dim Arquivo_HTML As String
        Dim Arquivo_HTML_O As String
        Dim HTML_Relatorio As String
        Dim Imprimir_Grid As String

        If grdPagas.SortOrder <> SortOrder.None Then  ' Verifica se o grid foi classificado para impressão PDF
            If Impressora <> "" Then
                ' The configured printer becomes the default before any output is produced; an
                ' empty setting leaves the current default in place.
                DefineImpressoraPadrao(Impressora)
            End If
            Application.DoEvents()

            ' A grid sorted by any other column falls through to the normal printing routes below.
            If grdPagas.SortedColumn.Name = "Participante" And varTipoRP = "R" Then
                Af_PDF.GeraPDF(Me, App_Path() & "\Relatorios\ContasReceber\PDF-TotCli.html", True)
                Return
            Else
                If grdPagas.SortedColumn.Name = "Vencimento" Then
                    Af_PDF.GeraPDF(Me, App_Path() & "\Relatorios\ContasReceber\PDF-TotVenc.html", True)
                    Return
                Else
                    If grdPagas.SortedColumn.Name = "Participante" And varTipoRP = "P" Then
                        Af_PDF.GeraPDF(Me, App_Path() & "\Relatorios\ContasPagar\PDF-TotForn.html", True)
                        Return
                    End If
                End If
            End If
        End If

        If varTipoRP = "R" Then
            If Impressora <> "" Then
                DefineImpressoraPadrao(Impressora)
            End If
            Application.DoEvents() ' permite finalizer este processo

            Dim Arquivo_HTML_Bkp As String

            ' Only reached for receivables with the paid filter on; once the template exists the
            ' method returns, but the PDF is opened only when GeraPDF reports success.
            If chkPagas.Checked Then
                If File.Exists(Path_Local(App_Path() & "\Relatorios\ContasReceber\pdf-contaspagas.html")) Then
                    Dim frm As New Veltatia_PDF_Form
                    If frm.GeraPDF(Me, App_Path() & "\Relatorios\ContasReceber\pdf-contaspagas.html") Then
                        Abre_Documento(App_Path() & "\Relatorios\ContasReceber\pdf-contaspagas.pdf")
                    End If
                    Return
                End If
            End If

            Arquivo_HTML_Bkp = App_Path() & "\Relatorios\ContasReceber\PDF2-ContasReceber.html" '---> não retirar esta linha, pois, é usada uma copia desse mesmo arquivo!
            If File.Exists(Path_Local(Arquivo_HTML_Bkp)) Then ' teste para novo modelo de impressão para contas a pagar
                Dim frm As New Veltatia_PDF_Form
                ' Unlike the paid-items route, the result of GeraPDF is not checked here, so
                ' opening and printing run even if generation fails; Impressora may be empty.
                frm.GeraPDF(Me, Arquivo_HTML_Bkp)
                frm.PDF_Open(Arquivo_HTML_Bkp)
                frm.PDF_Print(Arquivo_HTML_Bkp, Impressora)
                Return
            End If

            If File.Exists(Path_Local(App_Path() & "\RelatoriosXML\ContasReceberA4.xml")) Then
                ' 01) Altera o telefone que possui caracteres "·"
                AlteraTelefone()
                ' 02) Prepara variaveis auxiliares
                LblTotalPesqAux.Text = LblTotalPesq.Text.Replace("R$", "")
                ' The XML layout is used only when neither receivables PDF template exists; the
                ' phone cleanup and total label must be prepared first.
                Imprime_PDF2PRN(App_Path() & "\RelatoriosXML\ContasReceberA4.xml", 1, Me, "")
                Return
            End If

            Arquivo_HTML = App_Path() & "\Relatorios\ContasReceber\CR.html"
            Arquivo_HTML_O = App_Path() & "\Relatorios\ContasReceber\Rel-CR.html"
        End If

        ' Payables has a single template route before falling back to the HTML report.
        If varTipoRP = "P" Then
            Dim Arquivo_HTML_Bkp As String
            Arquivo_HTML_Bkp = App_Path() & "\Relatorios\ContasPagar\PDF2-ContasPagar.html" '--> não retirar esta linha, pois, é usada uma copia desse mesmo arquivo!
            If File.Exists(Path_Local(Arquivo_HTML_Bkp)) Then ' teste para novo modelo de impressão para contas a pagar
                Dim frm As New Veltatia_PDF_Form
                frm.GeraPDF(Me, Arquivo_HTML_Bkp)
                frm.PDF_Open(Arquivo_HTML_Bkp)
                frm.PDF_Print(Arquivo_HTML_Bkp, Impressora)
                Return
            Else
                Arquivo_HTML = App_Path() & "\Relatorios\ContasPagar\CP.html"
                Arquivo_HTML_O = App_Path() & "\Relatorios\ContasPagar\Rel-CP.html"
            End If
        End If

        ' HTML_Relatorio and Imprimir_Grid are only read after this call. If they are left as
        ' Nothing, VB compares Nothing as equal to "", so the margins are not copied and the page
        ' label stays at "01".
        Form_to_HTML(Me, Arquivo_HTML, Arquivo_HTML_O, HTML_Relatorio, Imprimir_Grid)

        If Imprimir_Grid <> "" Then
            f_Relatorio.lblMTop.Text = varHTMLMargens.Top
            f_Relatorio.lblMBottom.Text = varHTMLMargens.Bottom
            f_Relatorio.lblMLeft.Text = varHTMLMargens.Left
            f_Relatorio.lblMRight.Text = varHTMLMargens.Right
        End If


        f_Relatorio.LblPaginas.Text = "01"
        If HTML_Relatorio <> "" Then
            f_Relatorio.LblPaginas.Text = HTML_Relatorio
        End If

        ' f_Relatorio is given the output file built by Form_to_HTML, not the source template.
        f_Relatorio.varArquivo = Arquivo_HTML_O

        f_Relatorio.Show()
        f_Relatorio.Select()

    End Sub

    ''' <summary>
    ''' Each non-empty phone cell loses ")" and then keeps only digits and spaces up to the first
    ''' "·". For example, "(11) 9999-0000·x" becomes "11 99990000".
    ''' </summary>
    Private Sub AlteraTelefone()
        Dim padrao As String = "^[0-9]"
        Dim resultado As String = ""
        For i As Integer = 0 To grdPagas.Rows.Count - 1
            If Not grdPagas.Rows(i).Cells("Telefone").Value = "" Then
                grdPagas.Rows.Item(i).Cells("Telefone").Value = grdPagas.Rows.Item(i).Cells("Telefone").Value.ToString.Replace(")", "")
                For Each c As Char In grdPagas.Rows.Item(i).Cells("Telefone").Value.ToString
                    If CStr(c) = "·" Then
                        grdPagas.Rows.Item(i).Cells("Telefone").Value = resultado
                        Exit For
                    End If
                    ' The pattern is tested against one character at a time, so it matches exactly
                    ' when that character is a digit.
                    If Regex.IsMatch(c, padrao) Then 'numeros
                        resultado &= CStr(c)
                    End If
                    If CStr(c) = " " Then
                        resultado &= CStr(c)
                    End If
                Next
                grdPagas.Rows.Item(i).Cells("Telefone").Value = resultado
            End If
            ' resultado is reset for every row, including rows skipped for an empty phone, so text
            ' never carries over between rows.
            resultado = ""
        Next
    End Sub

    ''' <summary>
    ''' Fills the "#relatorio#" marker in CP.html with the grid rendered as HTML and saves the
    ''' result as CP2.html in UTF-8, leaving the template itself unchanged.
    ''' </summary>
    Private Sub ImprimeHTML()
        Dim pagina As String = App_Path() & "\docs\Rel-CP\CP.html"
        Dim contents As String = System.IO.File.ReadAllText(pagina)
        contents = ReplaceRegex(contents, "#relatorio#", GridToHTML(Me.grdPagas, False, True, 0, 0, ""))
        pagina = App_Path() & "\docs\Rel-CP\CP2.html"
        ' An earlier CP2.html is replaced by the report of the grid as it is now.
        If File.Exists(Path_Local(pagina)) Then
            Kill(Path_Local(pagina))
        End If
        System.IO.File.WriteAllText(pagina, contents, System.Text.Encoding.UTF8)
    End Sub


    Private Sub picIcone_Click(sender As Object, e As EventArgs) Handles picIcone.Click
        Dim Arquivo_HTML_Bkp As String

        ' The receivables template is checked whatever varTipoRP is. When it exists, the PDF is
        ' generated and opened but not printed.
        Arquivo_HTML_Bkp = App_Path() & "\Relatorios\ContasReceber\PDF2-ContasReceber.html" '--> não retirar esta linha, pois, é usada uma copia desse mesmo arquivo!
        If File.Exists(Path_Local(Arquivo_HTML_Bkp)) Then
            Dim frm As Veltatia_PDF_Form
            frm = New Veltatia_PDF_Form
            frm.GeraPDF(Me, Arquivo_HTML_Bkp)
            frm.PDF_Open(Arquivo_HTML_Bkp)
        Else
            ' With no PDF2 template and varVeltaTiaLocal false, clicking the icon does nothing.
            If varVeltaTiaLocal Then
                ' The form is exported before Modelo.html is converted, so the PDF is built from
                ' the freshly exported content.
                ExpForm_to_HTML(Me)
                Af_PDF.GeraPDF(Me, App_Path() & "\Relatorios\Modelo.html", True)
            End If
        End If
    End Sub


    Private Sub grdPagas_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdPagas.CellContentDoubleClick
        Dim numcol As Integer = e.ColumnIndex
        Dim Col_Nome As String
        ' The column name is read before the empty-grid check. The value used below comes from the
        ' current row, not from e.RowIndex.
        Col_Nome = sender.Columns(numcol).Name

        If sender.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Participante opens the client form and searches by the participant code placed in
        ' txtCPF. Any other column opens the entry form, looks up that client and then triggers
        ' its open-items button.
        If Col_Nome = "Participante" Then
            f_Clientes_Cad.Show()
            f_Clientes_Cad.Select()
            f_Clientes_Cad.txtCPF.Text = sender.Rows(sender.CurrentRow.Index).Cells("CodParticipante").FormattedValue.ToString
            f_Clientes_Cad.Procura_Registro()
        Else
            f_ContasR_Add.Show()
            f_ContasR_Add.Select()
            f_ContasR_Add.txtCliente.Text = sender.Rows(sender.CurrentRow.Index).Cells("CodParticipante").FormattedValue.ToString
            f_ContasR_Add.Procura_Cliente()
            f_ContasR_Add.cmdAberto.PerformClick()
        End If
    End Sub

    Private Sub chkCartoes_CheckedChanged(sender As Object, e As EventArgs) Handles chkCartoes.CheckedChanged
        ' Every toggle resets the brand selection to the first item, and the combo is editable
        ' only while card filtering is on.
        cboBandeira.SelectedIndex = 0
        cboBandeira.Enabled = chkCartoes.Checked
        If chkCartoes.Checked Then
            ' Checking this box clears chkIgnorarCartoes. That handler does nothing on an uncheck,
            ' so the two handlers do not call each other in a loop.
            chkIgnorarCartoes.Checked = Not chkCartoes.Checked
        End If
    End Sub

    Private Sub chkIgnorarCartoes_CheckedChanged(sender As Object, e As EventArgs) Handles chkIgnorarCartoes.CheckedChanged
        If chkIgnorarCartoes.Checked Then
            ' Only checking one box clears the other, so both may be unchecked but never both
            ' checked.
            chkCartoes.Checked = Not chkIgnorarCartoes.Checked
        End If
    End Sub

    Private Sub grdPagas_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdPagas.CellContentClick

    End Sub

    Private Sub grdCalendar_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdCalendar.CellContentClick

    End Sub
End Class
