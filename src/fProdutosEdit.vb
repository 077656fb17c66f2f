''' <summary>
''' Lists active products in a borderless form and lets the user inactivate them all at once. On
''' load it picks the web or local database object from shared settings. Each activation reopens the
''' connection, and only the first activation clears the fields and sets the movement-date filter
''' two years back. A search marks null or '-' Ativo values as active, loads active products into
''' the grid and then drops each row whose latest non-inventory stock movement is later than that
''' date. Inactivating sets Ativo to '0' for every listed code and then repeats the search.
''' </summary>
Public Class fProdutosEdit

    ''' <summary>
    ''' Set by Active_Load, so later activations skip the reset and Limpa_Tela returns early.
    ''' </summary>
    Dim vLoad As Boolean = False

    ''' <summary>
    ''' Chosen in fMe_Load; every query in the form goes through it, so Load has to run before
    ''' Activated uses it.
    ''' </summary>
    Dim vlADOCom As cBancoDados

    Dim varValorAnteriorCell As String

    Private Sub lblTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles lblTitulo.MouseMove
        'Captura as coordenadas no evento MouseMove sem botão pressionado e armazena em 2 variáveis.
        'No evento MouseMove existe a diferença entre a posição anterior (x,y) e a atual (e.X, e.Y)
        'e movimenta o form com a diferença
        Static x As Single, y As Single

        If e.Button = Windows.Forms.MouseButtons.None Then
            'Coordenadas iniciais
            x = e.X
            y = e.Y
        Else
            'Move form
            Left = CInt(Left + (e.X - x))
            Top = CInt(Top + (e.Y - y))
        End If
    End Sub

    Private Sub pnlTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlTitulo.MouseMove
        'Mesmo movimento do form a partir do painel de título
        Static x As Single, y As Single

        If e.Button = Windows.Forms.MouseButtons.None Then
            'Coordenadas iniciais
            x = e.X
            y = e.Y
        Else
            'Move form
            Left = CInt(Left + (e.X - x))
            Top = CInt(Top + (e.Y - y))
        End If
    End Sub

    Private Sub btnMenuH_Click(sender As Object, e As EventArgs) Handles btnMenuH.Click
        'Visibilidade do menu
        pnlMenuL.Visible = Not pnlMenuL.Visible
    End Sub

    Private Sub btnFechar_Click(sender As Object, e As EventArgs) Handles btnFechar.Click
        Me.Close()
    End Sub

    Private Sub btnMFechar_Click(sender As Object, e As EventArgs) Handles btnMFechar.Click
        pnlMenuL.Visible = False

    End Sub

    Private Sub fMe_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Banco de dados
        If mVariaveisG.varServidorWebBool Then
            vlADOCom = mVariaveisG.vgADOComWeb
        Else
            vlADOCom = mVariaveisG.vgADOComLoc
        End If
    End Sub

    Private Sub fMe_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        'Abre conexao com banco de dados
        If Not vlADOCom.OpenBD("") Then
            MsgBox("Problemas ao conectar servidor de dados.", MsgBoxStyle.Information, "Aviso")
            Me.Close()
        End If

        If vLoad = False Then
            Active_Load()
        End If
    End Sub

    Private Sub fMe_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        'Se teclar Enter pula foco (equivalente ao Tab, o tab nao funciona nessa rotina do Enter)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            ' Sender is the form, so focus moves forward through its tab order from the active
            ' control and wraps at the end; Handled keeps the Enter from reaching the control.
            Dim controlActivity As Control = CType(sender, Control)
            controlActivity.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
        End If
    End Sub

    Private Sub fMe_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'Atalho subir campo
        If e.KeyCode = Keys.Up Then
            ' Shift+Tab moves focus back to the previous control.
            My.Computer.Keyboard.SendKeys("+{TAB}")
            e.Handled = True
        End If

        If e.KeyCode = Keys.F1 Then
        End If
    End Sub

    Private Sub Active_Load()
        'Limpa os campos
        Limpa_Tela()

        ' Set after Limpa_Tela, because Limpa_Tela exits at once when vLoad is already True.
        vLoad = True

        ' Default filter: a product with a non-inventory movement newer than two years ago is
        ' removed from the list.
        dtIDataMov.Value = Date.Now.AddYears(-2)
        dtIDataMov.Checked = True

    End Sub

    Private Sub Limpa_Tela()
        If vLoad = True Then
            Exit Sub
        End If
        'Campos
        mForms.cForms.Clear(Me)

    End Sub


    Private Sub btnAtualizar_Click(sender As Object, e As EventArgs) Handles btnAtualizar.Click
        tabAbas.SelectedIndex = 0

        Procura_Produtos()

    End Sub

    Private Sub btnFiltro_Click(sender As Object, e As EventArgs) Handles btnFiltro.Click


        ' Toggles between the first two tabs.
        If tabAbas.SelectedIndex = 0 Then
            tabAbas.SelectedIndex = 1
        Else
            tabAbas.SelectedIndex = 0
        End If
    End Sub

    Private Sub Procura_Produtos()
        'Acerta campo

        Dim vSQL As String = "Update produtos set Ativo = '1' Where Ativo is null or Ativo = '-'"
        ' Normalizes Ativo so that null or '-' rows pass the Ativo = '1' filter below.
        vlADOCom.Comando_SQL(vSQL, False)

        'Filtros
        Dim vComando As String = ""

        'Ativar Filtro
        Dim vSQLFiltrosLeft = " Where Ativo = '1'"

        'Ordem
        vSQLFiltrosLeft += "Order By Descricao"


        'Acerta SQL
        Dim vSQLFiltros As String = ""

        vComando += "Select produtos.* "
        vComando += "from produtos "

        vComando += vSQLFiltros + vSQLFiltrosLeft

        Dim tblVendas As DataTable = vlADOCom.FillTable(vComando)

        If tblVendas.Rows.Count > 2000 Then
        End If

        lblCarregando.Visible = True
        grdProdutos.Visible = False

        'Preenche Grid
        mForms.cGridview.Fill(grdProdutos, tblVendas, lblCarregando)

        ' The upper bound is evaluated once, so after rows are removed the guard below stops the
        ' index from passing the smaller count.
        For cont As Integer = 0 To grdProdutos.Rows.Count - 1

            'Garante execão de loop
            If cont > grdProdutos.Rows.Count - 1 Then
                Exit For
            End If

            Dim varProduto As String = grdProdutos.Rows(cont).Cells("colCodigoProduto").FormattedValue
            lblCarregando.Text = "Verificando movimentações..." & (grdProdutos.Rows.Count - 1) & " - " & varProduto
            Application.DoEvents()

            'SQL para recuperar historicos
            Dim vCodigoSQL As String = Replace(Replace(varProduto, "\", "\\"), "'", "''")
            Dim rblItens As DataRow = vlADOCom.FindRow("Select MAX(DataMovimento) as DataMovMax from produtos_movestoquef where codigohistorico <> 'Inventario' and CodigoProduto = '" & vCodigoSQL & "' Group by CodigoProduto")

            ' When vIDNew is True after the lookup, the row is kept without comparing dates.
            If vlADOCom.vIDNew Then
            Else
                ' With the filter two years back, a product last moved a month ago is later than
                ' the filter and is removed.
                If rblItens("DataMovMax") > dtIDataMov.Value Then
                    grdProdutos.Rows.Remove(grdProdutos.Rows(cont))
                    'Obrigatorio alterar "cont" abaixo quando apaga uma linha
                    cont -= 5
                    If cont < 0 Then cont = -1
                Else
                End If
            End If
        Next

        grdProdutos.Visible = True
        lblCarregando.Visible = False

        lblQtd.Text = ""
        ' The grid's last row is left out of the total; with one row or fewer the label stays
        ' empty.
        If grdProdutos.Rows.Count > 1 Then
            lblQtd.Text = (grdProdutos.Rows.Count - 1) & " produtos encontrados."
        End If

    End Sub

    Private Sub btnInativar_Click(sender As Object, e As EventArgs) Handles btnInativar.Click
        'Inativar

        Dim result As MsgBoxResult
        ' DefaultButton2 makes No the default answer.
        result = MsgBox("Confirma inativar TODOS os produtos relacionados ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmação")
        If result = MsgBoxResult.No Then
            Exit Sub
        End If

        grdProdutos.Visible = False

        For cont As Integer = 0 To grdProdutos.Rows.Count - 1

            Dim varProduto As String = grdProdutos.Rows(cont).Cells("colCodigoProduto").FormattedValue
            lblCarregando.Text = "Inativando produtos..." & (grdProdutos.Rows.Count - 1) & " - " & varProduto
            ' DoEvents lets the progress label repaint between updates.
            Application.DoEvents()

            'Inativar
            Dim vCodigoSQL As String = Replace(Replace(varProduto, "\", "\\"), "'", "''")
            ' Each code gets its own UPDATE, escaped the same way as in Procura_Produtos.
            Dim vSQL As String = "Update produtos set Ativo = '0' Where CodigoProduto = '" & vCodigoSQL & "'"
            vlADOCom.Comando_SQL(vSQL, False)

        Next

        grdProdutos.Visible = True


        ' The new search lists only Ativo = '1', so the inactivated products drop out of the grid.
        Procura_Produtos()

    End Sub

End Class
