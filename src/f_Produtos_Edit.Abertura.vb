' Sets up the product editing form and handles its navigation buttons and keyboard editing in the
' suggestion grid. On load it skins the form, hides the tab headers, runs the suggestion search
' and hides cost columns from users without the ProdCustos access. When ProdTabela2 is nonzero,
' load also stores that percentage in varTabela2. The grid key handler reads varTabela2 to price
' Tabela2 cells.
Partial Public Class f_Produtos_Edit
    Inherits System.Windows.Forms.Form

#Region "Variaveis"
#End Region

#Region "grd"

    Private Sub grdSugestao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdSugestao.KeyDown
        Dim i As Integer
        Dim varNameCol As String
        ' Each key acts only on the current row, according to the name of the current cell's
        ' column.
        varNameCol = sender.Columns(sender.CurrentCell.ColumnIndex).Name
        i = sender.CurrentRow.Index
        ' Enter on Venda or Sugestao copies that price into aGravar and repaints the grid.
        If e.KeyCode = Keys.Enter Then
            If varNameCol = "Venda" Then
                sender.Rows(i).Cells("aGravar").Value = sender.Rows(i).Cells("Venda").Value
                Pinta_grdSugestao()
            End If
            If varNameCol = "Sugestao" Then
                sender.Rows(i).Cells("aGravar").Value = sender.Rows(i).Cells("Sugestao").Value
                Pinta_grdSugestao()
            End If
            If varNameCol = "Tabela2" Then
                ' Tabela2 becomes Venda plus varTabela2 percent of Venda: for example, Venda 10
                ' with varTabela2 20 gives 10 + 200/100 = 12. Blue marks a recalculated value.
                sender.Rows(i).Cells("Tabela2").Value = AFuncoes.FormatMoeda(sender.Rows(i).Cells("Venda").Value + ((sender.Rows(i).Cells("Venda").FormattedValue * varTabela2) / 100), "")  'faz a formatação de preço no ENTER
                sender.Rows(i).Cells("Tabela2").style.forecolor = System.Drawing.Color.Blue
            End If
        End If

        ' Escape puts back the value kept in Tabela2At and greys the cell again.
        If e.KeyCode = Keys.Escape Then
            If varNameCol = "Tabela2" Then
                sender.Rows(i).Cells("Tabela2").Value = sender.Rows(i).Cells("Tabela2At").Value
                sender.Rows(i).Cells("Tabela2").style.forecolor = System.Drawing.Color.DimGray
            End If
        End If

        ' C repeats the Enter recalculation for Tabela2.
        If e.KeyCode = Keys.C Then
            If varNameCol = "Tabela2" Then
                sender.Rows(i).Cells("Tabela2").Value = AFuncoes.FormatMoeda(sender.Rows(i).Cells("Venda").Value + ((sender.Rows(i).Cells("Venda").FormattedValue * varTabela2) / 100), "")
                sender.Rows(i).Cells("Tabela2").style.forecolor = System.Drawing.Color.Blue
            End If
        End If
    End Sub

#End Region

    Private Sub f_Produtos_Edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin_Form(Me, 6)

        LblStatus.ForeColor = Color.White

        grdSugestao.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(135, 206, 235)

        ' A 1x1 item size hides the page headers, so pages change only through code such as the
        ' button handlers below.
        tab1.ItemSize = New Size(1, 1)
        tabSug.ItemSize = New Size(1, 1)
        tabTPesq.ItemSize = New Size(1, 1) 'para ocultar a tab
        tabEdicaoPreco.ItemSize = New Size(1, 1)

        Procura_Produtos_Sugestao()

        cboTipoRel.SelectedIndex = 0

        ' Without ProdCustos access, the user sees no cost or margin columns and cannot change the
        ' report type.
        If Usuario_Acesso("ProdCustos", 1, AFuncoes.varSNO.N, "") = False Then
            grdSugestao.Columns("CustoAnt").Visible = False
            grdSugestao.Columns("Custo").Visible = False
            grdSugestao.Columns("Margem").Visible = False
            cboTipoRel.Enabled = False
        End If

        ' Only a nonzero ProdTabela2 shows the Tabela2 column, loads its percentage and renames
        ' both price headers from settings.
        If Config_VeltaTia("ProdTabela2", "0", False, False, "*", "") <> 0 Then
            grdSugestao.Columns("Tabela2").Visible = True
            varTabela2 = Config_VeltaTia("ProdTabela2", "0", False, False, "*", "") 'pega o valor de aumento para a Tabela 2 (varejo)
            grdSugestao.Columns("Venda").HeaderText = Config_VeltaTia("NomePrecoVenda", "Atacado", False, False, "*", "")
            grdSugestao.Columns("Tabela2").HeaderText = Config_VeltaTia("NomeTabela2", "Varejo", False, False, "*", "")
        End If

    End Sub

    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        Procura_Produtos_Edicao()
    End Sub

    Private Sub cmdSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub


    Private Sub cmdSugestao_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSugestao.Click
        ' The search runs even when access is denied; only the tab switch depends on it.
        If Usuario_Acesso("CadastroProdutos", 3, AFuncoes.varSNO.S, "") = True Then
            tab1.SelectedIndex = 0
            tabSug.SelectedIndex = 0
        End If
        Procura_Produtos_Sugestao()
    End Sub
    Private Sub cmdGrupos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGrupos.Click
        tab1.SelectedIndex = 1
        tabSug.SelectedIndex = 2
    End Sub

End Class
