' Recalculates related values when a cell in the grdSugestao grid finishes editing, choosing the
' work by the edited column's name. A Margem edit goes to Calcula_Sugestao. A Sugestao or aGravar
' price edit is rounded to two decimals and then turned back into a margin against the row's
' Custo. Tabela2 is only reformatted. Every edit ends with Pinta_grdSugestao repainting the grid.
Imports System.Windows.Forms.DataVisualization.Charting
Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports ESC_POS_NET
Imports vb = Microsoft.VisualBasic
Imports MessagingToolkit.Barcode
Imports MessagingToolkit.QRCode

Partial Public Class f_Produtos_Edit
    Inherits System.Windows.Forms.Form

    Private Sub grdSugestao_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSugestao.CellEndEdit

        Dim coluna As Integer = e.ColumnIndex

        ' sender is late-bound, so the column and cell lookups below are resolved at run time;
        ' edits in unlisted columns change no value and only reach the repaint.
        Select Case sender.Columns(coluna).Name

            Case "Margem" 'atualiza sugestão
                ' This is the opposite direction to the Sugestao and aGravar branches, which
                ' derive the margin from a price.
                Calcula_Sugestao()

            Case "Sugestao" 'atualiza margem
                ' cálculo da margem
                Dim crow As Integer = sender.CurrentRow.Index
                If IsNumeric(sender.Rows(crow).Cells("Sugestao").FormattedValue) Then
                    ' The typed price is normalised to two decimals before the margin is taken
                    ' from the cell.
                    sender.Rows(crow).Cells("Sugestao").Value = Format(CDbl(sender.Rows(crow).Cells("Sugestao").FormattedValue), "0.00")

                    If IsNumeric(sender.Rows(crow).Cells("Custo").FormattedValue) And IsNumeric(sender.Rows(crow).Cells("Sugestao").FormattedValue) Then
                        Dim dif As Object = sender.Rows(crow).Cells("Sugestao").FormattedValue - sender.Rows(crow).Cells("Custo").FormattedValue

                        ' Margin is the markup over cost in percent: price 12.50 and cost 10.00
                        ' give dif 2.5, then 2.5 / 10 * 100 = 25, written as 25.0.
                        Dim Margem As String = (dif / sender.Rows(crow).Cells("Custo").FormattedValue) * 100
                        ' As in aGravar below, the Margem column follows only when varCalMargem is "1".
                        If varCalMargem = "1" Then sender.Rows(crow).Cells("Margem").Value = Format(CDbl(Margem), "0.0")
                    End If
                End If

            Case "aGravar" 'atualiza a margem
                ' cálculo da margem
                Dim crow As Integer = sender.CurrentRow.Index

                If IsNumeric(sender.Rows(crow).Cells("aGravar").FormattedValue) Then
                    sender.Rows(crow).Cells("aGravar").Value = Format(CDbl(sender.Rows(crow).Cells("aGravar").FormattedValue), "0.00")

                    If IsNumeric(sender.Rows(crow).Cells("Custo").FormattedValue) And IsNumeric(sender.Rows(crow).Cells("aGravar").FormattedValue) Then
                        ' This is the same markup formula as the Sugestao branch, applied to the
                        ' aGravar price.
                        Dim dif As Object = sender.Rows(crow).Cells("aGravar").FormattedValue - sender.Rows(crow).Cells("Custo").FormattedValue
                        Dim Margem As String = (dif / sender.Rows(crow).Cells("Custo").FormattedValue) * 100
                        If varCalMargem = "1" Then
                            sender.Rows(crow).Cells("Margem").Value = Format(CDbl(Margem), "0.0")
                        End If
                    End If
                End If

            Case "Tabela2" 'atualiza o valor na tabela2
                Dim crow As Integer = sender.CurrentRow.Index
                If IsNumeric(sender.Rows(crow).Cells("Tabela2").FormattedValue) Then
                    ' Tabela2 is only formatted to two decimals and takes no part in the margin.
                    sender.Rows(crow).Cells("Tabela2").Value = Format(CDbl(sender.Rows(crow).Cells("Tabela2").FormattedValue), "0.00")
                End If

        End Select

        ' The repaint runs after every edit, whichever branch ran.
        Pinta_grdSugestao()

    End Sub


End Class
