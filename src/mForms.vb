''' <summary>
''' Rotinas de tela agrupadas por tipo de controle: cForms (a tela), cGridview (grades) e
''' cCombobox (caixas de combinação com texto e valor).
''' </summary>
Public Module mForms

    Public Class cForms
        ''' <summary>
        ''' Limpa os campos da tela (textos, rótulos, combos e grades), como LimpaForm.
        ''' </summary>
        Public Shared Sub Clear(ByVal varForm As Form)
            LimpaForm(varForm, True, True, True, True)
        End Sub
    End Class

    Public Class cGridview
        ''' <summary>
        ''' Liga a tabela à grade pelas colunas do designer (DataPropertyName), sem gerar colunas
        ''' para os demais campos da tabela. varLabel, quando houver, mostra o andamento.
        ''' </summary>
        Public Shared Sub Fill(ByVal varGrid As DataGridView, ByVal varTabela As DataTable, ByVal varLabel As Label)
            If Not IsNothing(varLabel) Then
                varLabel.Text = "Carregando..." & varTabela.Rows.Count
                varLabel.Refresh()
            End If
            varGrid.AutoGenerateColumns = False
            varGrid.DataSource = varTabela
        End Sub

        ''' <summary>
        ''' Acrescenta a coluna à grade; se já houver uma com o mesmo nome, a grade fica como está.
        ''' </summary>
        Public Shared Sub AddCol(ByVal varGrid As DataGridView, ByVal varColuna As DataGridViewColumn)
            If varGrid.Columns.Contains(varColuna.Name) Then Exit Sub
            varGrid.Columns.Add(varColuna)
        End Sub

        ''' <summary>
        ''' Mostra a coluna varColuna logo depois da coluna varApos.
        ''' </summary>
        Public Shared Sub ColumnSetOrder(ByVal varGrid As DataGridView, ByVal varApos As String, ByVal varColuna As String)
            varGrid.Columns(varColuna).DisplayIndex = Math.Min(varGrid.Columns(varApos).DisplayIndex + 1, varGrid.Columns.Count - 1)
        End Sub
    End Class

    Public Class cCombobox
        ''' <summary>
        ''' Item da combo: mostra Texto e guarda Valor.
        ''' </summary>
        Public Class cItem
            Public Texto As String
            Public Valor As Object

            Public Sub New(ByVal varTexto As String, ByVal varValor As Object)
                Texto = varTexto
                Valor = varValor
            End Sub

            Public Overrides Function ToString() As String
                Return Texto
            End Function
        End Class

        Public Shared Sub AddItem(ByVal varCombo As ComboBox, ByVal varTexto As String, ByVal varValor As Object)
            varCombo.Items.Add(New cItem(varTexto, varValor))
        End Sub

        ''' <summary>
        ''' Valor do item escolhido: o Valor de um item de AddItem, o SelectedValue de uma combo
        ''' ligada a dados, ou o texto nos demais casos.
        ''' </summary>
        Public Shared Function GetValue(ByVal varCombo As ComboBox) As Object
            If TypeOf varCombo.SelectedItem Is cItem Then Return CType(varCombo.SelectedItem, cItem).Valor
            If varCombo.ValueMember <> "" Then Return varCombo.SelectedValue
            Return varCombo.Text
        End Function

        ''' <summary>
        ''' Escolhe o item cujo valor (ou texto, em itens simples) é varValor; se nenhum for,
        ''' fica o índice varPadrao.
        ''' </summary>
        Public Shared Sub SetIndex(ByVal varCombo As ComboBox, ByVal varValor As Object, ByVal varPadrao As Integer)
            For I As Integer = 0 To varCombo.Items.Count - 1
                Dim vItem As Object = varCombo.Items(I)
                If TypeOf vItem Is cItem Then vItem = CType(vItem, cItem).Valor
                If Convert.ToString(vItem) = Convert.ToString(varValor) Then
                    varCombo.SelectedIndex = I
                    Exit Sub
                End If
            Next
            varCombo.SelectedIndex = varPadrao
        End Sub
    End Class

End Module
