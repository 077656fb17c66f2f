Option Explicit On
Imports System.IO
Imports ClosedXML.Excel

''' <summary>
''' Planilhas .xlsx pelo ClosedXML (sem o Excel instalado): abre, escreve, formata e grava a primeira
''' planilha do arquivo. Linhas e colunas comecam em 1. CSV2XLSX e XLS2Sql convertem arquivos inteiros.
''' </summary>
Public Class cExcel

    Private varLivro As XLWorkbook
    Private varPlanilha As IXLWorksheet

    ''' <summary>Formatacao aplicada por CellSetProperty/ColSetProperty: so o que foi preenchido muda.</summary>
    Public Class CellProperties
        Public Enum CellFormat
            Text
            Moeda
            Numeric
        End Enum
        Public Width As Double = 0
        Public Format As CellFormat? = Nothing
        Public Alignment As HorizontalAlignment? = Nothing
        Public BackColor As Color = Color.Empty
        Public FontBold As Boolean? = Nothing
        Public FontSize As Double = 0
    End Class

    Public Sub Open(ByVal varArquivo As String)
        varLivro = New XLWorkbook(varArquivo)
        varPlanilha = varLivro.Worksheet(1)
    End Sub

    Public Sub Save(ByVal varArquivo As String)
        varLivro.SaveAs(varArquivo)
    End Sub

    Public Sub CellSetValue(ByVal varLinha As Integer, ByVal varColuna As Integer, ByVal varValor As Object)
        varPlanilha.Cell(varLinha, varColuna).Value = varValor
    End Sub

    Public Function CellGetValue(ByVal varLinha As Integer, ByVal varColuna As Integer) As String
        Return varPlanilha.Cell(varLinha, varColuna).Value.ToString
    End Function

    Public Sub CellSetFormula(ByVal varLinha As Integer, ByVal varColuna As Integer, ByVal varFormula As String)
        varPlanilha.Cell(varLinha, varColuna).FormulaA1 = varFormula
    End Sub

    Public Sub CellSetProperty(ByVal varLinha As Integer, ByVal varColuna As Integer, ByVal varPropriedade As CellProperties)
        Aplica(varPlanilha.Cell(varLinha, varColuna).Style, varPropriedade)
        If varPropriedade.Format = CellProperties.CellFormat.Moeda OrElse varPropriedade.Format = CellProperties.CellFormat.Numeric Then
            Converte_Numero(varPlanilha.Cell(varLinha, varColuna))
        End If
    End Sub

    Public Sub ColSetProperty(ByVal varColuna As Integer, ByVal varPropriedade As CellProperties)
        Dim varCol As IXLColumn = varPlanilha.Column(varColuna)
        If varPropriedade.Width > 0 Then varCol.Width = varPropriedade.Width
        Aplica(varCol.Style, varPropriedade)
        If varPropriedade.Format = CellProperties.CellFormat.Moeda OrElse varPropriedade.Format = CellProperties.CellFormat.Numeric Then
            For Each varCelula As IXLCell In varCol.CellsUsed
                Converte_Numero(varCelula)
            Next
        End If
    End Sub

    ' texto com numero (vindo do CSV) passa a numero, para o formato valer
    Private Sub Converte_Numero(ByVal varCelula As IXLCell)
        If varCelula.HasFormula OrElse varCelula.DataType <> XLDataType.Text Then Exit Sub
        If IsNumeric(varCelula.GetString) Then varCelula.Value = CDbl(varCelula.GetString)
    End Sub

    Private Sub Aplica(ByVal varEstilo As IXLStyle, ByVal varPropriedade As CellProperties)
        With varPropriedade
            If .Format.HasValue Then
                Select Case .Format.Value
                    Case CellProperties.CellFormat.Text : varEstilo.NumberFormat.Format = "@"
                    Case CellProperties.CellFormat.Moeda : varEstilo.NumberFormat.Format = "[$R$-416] #,##0.00"
                    Case CellProperties.CellFormat.Numeric : varEstilo.NumberFormat.Format = "#,##0.00"
                End Select
            End If
            If .Alignment.HasValue Then
                Select Case .Alignment.Value
                    Case HorizontalAlignment.Left : varEstilo.Alignment.Horizontal = XLAlignmentHorizontalValues.Left
                    Case HorizontalAlignment.Right : varEstilo.Alignment.Horizontal = XLAlignmentHorizontalValues.Right
                    Case HorizontalAlignment.Center : varEstilo.Alignment.Horizontal = XLAlignmentHorizontalValues.Center
                End Select
            End If
            If Not .BackColor.IsEmpty Then varEstilo.Fill.BackgroundColor = XLColor.FromColor(.BackColor)
            If .FontBold.HasValue Then varEstilo.Font.Bold = .FontBold.Value
            If .FontSize > 0 Then varEstilo.Font.FontSize = .FontSize
        End With
    End Sub

    ''' <summary>Junta as celulas de um intervalo, ex. "K3:L3".</summary>
    Public Sub MergeCells(ByVal varIntervalo As String)
        varPlanilha.Range(varIntervalo).Merge()
    End Sub

    ''' <summary>Nova linha vazia no lugar de varLinha; as de baixo descem.</summary>
    Public Sub InsertRow(ByVal varLinha As Integer)
        varPlanilha.Row(varLinha).InsertRowsAbove(1)
    End Sub

    ''' <summary>Nova coluna vazia no lugar de varColuna; as da direita andam uma.</summary>
    Public Sub InsertCol(ByVal varColuna As Integer)
        varPlanilha.Column(varColuna).InsertColumnsBefore(1)
    End Sub

    ''' <summary>
    ''' A linha logo abaixo da ultima preenchida da coluna, descendo da linha 1 ate a primeira celula
    ''' vazia (com varPulaVazias, ate varMaxVazias celulas vazias seguidas sao puladas). Com n linhas
    ''' de dados a partir da linha 1 devolve n + 1; coluna vazia, 1.
    ''' </summary>
    Public Function GetLastRow(ByVal varColuna As Integer, Optional ByVal varPulaVazias As Boolean = False, Optional ByVal varMaxVazias As Integer = 0) As Integer
        Dim varUltima As Integer = 0
        Dim varVazias As Integer = 0
        Dim varUsada As IXLRow = varPlanilha.LastRowUsed
        If varUsada Is Nothing Then Return 1
        For varLinha As Integer = 1 To varUsada.RowNumber
            If varPlanilha.Cell(varLinha, varColuna).GetString = "" Then
                varVazias += 1
                If Not varPulaVazias OrElse varVazias > varMaxVazias Then Exit For
            Else
                varUltima = varLinha
                varVazias = 0
            End If
        Next
        Return varUltima + 1
    End Function

    ''' <summary>
    ''' Converte um CSV separado por ";" (como os gravados pelo sistema) num .xlsx de mesmo nome, com
    ''' todos os campos como texto.
    ''' </summary>
    Public Shared Sub CSV2XLSX(ByVal varArquivo As String)
        Using varNovo As New XLWorkbook
            Dim varPlan As IXLWorksheet = varNovo.AddWorksheet("Plan1")
            Dim varLinha As Integer = 0
            For Each varTexto As String In File.ReadAllLines(varArquivo)
                If varTexto.Trim = "" Then Continue For
                varLinha += 1
                Dim varCampos As String() = varTexto.Split(";"c)
                For varC As Integer = 0 To varCampos.Length - 1
                    If varCampos(varC) <> "" Then varPlan.Cell(varLinha, varC + 1).SetValue(Of String)(varCampos(varC))
                Next
            Next
            varNovo.SaveAs(Path.ChangeExtension(varArquivo, ".xlsx"))
        End Using
    End Sub

    ''' <summary>
    ''' Grava ao lado da planilha um .sql de mesmo nome: um INSERT por linha da primeira planilha na
    ''' tabela de mesmo nome do arquivo, com os nomes das colunas tirados da linha 1.
    ''' </summary>
    Public Shared Sub XLS2Sql(ByVal varArquivo As String)
        Dim varTabela As String = Path.GetFileNameWithoutExtension(varArquivo)
        Using varLivroSql As New XLWorkbook(varArquivo)
            Dim varPlan As IXLWorksheet = varLivroSql.Worksheet(1)
            Dim varUsadas As IXLRange = varPlan.RangeUsed
            Dim varSql As New System.Text.StringBuilder
            If varUsadas IsNot Nothing Then
                Dim varColunas As New List(Of String)
                For varC As Integer = 1 To varUsadas.LastColumn.ColumnNumber
                    varColunas.Add("`" & varPlan.Cell(1, varC).GetString.Replace("`", "") & "`")
                Next
                For varL As Integer = 2 To varUsadas.LastRow.RowNumber
                    Dim varValores As New List(Of String)
                    For varC As Integer = 1 To varColunas.Count
                        varValores.Add("'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(varPlan.Cell(varL, varC).Value.ToString) & "'")
                    Next
                    varSql.AppendLine("INSERT INTO `" & varTabela & "` (" & String.Join(", ", varColunas) & ") VALUES (" & String.Join(", ", varValores) & ");")
                Next
            End If
            File.WriteAllText(Path.ChangeExtension(varArquivo, ".sql"), varSql.ToString, System.Text.Encoding.UTF8)
        End Using
    End Sub

End Class
