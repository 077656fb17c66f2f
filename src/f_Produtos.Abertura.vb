' Drives the product registration form: opening and closing with a fade effect, Enter/Esc keyboard
' handling, load-time setup, and saving. Load checks access, then reads configuration through
' Config_VeltaTia and varSistemaPadraoBD to choose which buttons and cost labels appear, and
' styles grdEstoque. Saving runs several checks, then Grava_Registro. When LblAutoCadastro is
' visible, a successful save also writes the new code into the current row of
' f_Compras_Add.grdProd and closes this form. The varShow flag controls whether activation replays
' the opening effect.
Partial Public Class f_Produtos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Activated fires each time the form regains focus, so clearing varShow keeps the opening
    ''' effect from repeating unless the height differs from 505.
    ''' </summary>
    Private Sub f_Produtos_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow = True Or Me.Height <> 505 Then
            Efect_Form(Me, "OpacyON", "D")
            varShow = False
        End If
    End Sub

    Private Sub f_Produtos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves focus to the next control in tab order, wrapping at the end, except in
        ' txtObservacao, where Enter reaches the control; e.Handled stops the key going further.
        If e.KeyChar = Chr(13) And Me.ActiveControl.Name <> "txtObservacao" Then
            Dim frm As Control = CType(sender, Control)
            frm.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If

        'Btn ESC Cancelar
        If e.KeyChar = Chr(27) Then
            ' Esc reuses cmdCancelar's click handler, so cancelling follows a single path.
            cmdCancelar.PerformClick()
        End If
    End Sub

    Private Sub f_Produtos_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' A False result disposes the form and exits before any setup below runs.
        If Usuario_Acesso("CadastroProdutos", 1, varSNO.S, "") = False Then
            Me.Dispose()
            Exit Sub
        End If

        ' With "ServidorWeb" set to "1", the save, delete and new buttons are hidden, leaving the
        ' form for viewing only.
        If Config_VeltaTia("ServidorWeb", "0", False, False, "*", "") = "1" Then
            cmdGravar.Visible = False
            cmdExcluir.Visible = False
            cmdNew.Visible = False
            MsgBox("Cadastro de produtos no sistema Web.", vbInformation + vbOKOnly, "Aviso")
        End If

        Config_VeltaTia("EstoqueCustoPadrao", "UC", False, True, "*", "")

        Skin_Form(Me, 0)

        ' A 1x1 item size collapses the tab headers, so pages change only from code, as with
        ' tab1.SelectedIndex = 0 after a save.
        tab1.ItemSize = New Size(1, 1)

        ' Matching the pressed and hover colors to the form background stops the flat button from
        ' changing color.
        cmdEstSubproduto.FlatAppearance.MouseDownBackColor = Me.BackColor
        cmdEstSubproduto.FlatAppearance.MouseOverBackColor = Me.BackColor

        Carrega_CSTs()
        Carrega_Grades()

        'VENDA
        If varSistemaPadraoBD = "bronze" Then
            cmdFindEstoque.Visible = False
        End If

        'ESTOQUE
        If varSistemaPadraoBD = "gold" Or varSistemaPadraoBD = "silver" Then
            cmdCusto.Visible = True
        End If

        ' Any value other than "UC" shows the average-cost label and lblCustoMed.
        If Config_VeltaTia("EstoqueCustoPadrao", "UC", False, False, "*", "") = "UC" Then
            LblTipoCusto.Text = "Ult. Custo"
            lblCustoMed.Visible = False
        Else
            LblTipoCusto.Text = "Custo Méd."
            lblCustoMed.Visible = True
        End If

        'ECOMMERCE
        cmdEcommerce.Visible = CBool(Config_VeltaTia("ECWeb-Modulo", "0", False, False, "*", ""))

        'CUSTOMIZADO
        grdEstoque.Visible = VerificaEmpresas()

        'GRDESTOQUE
        'Layout do Grid Produtos - Notas - Combinações de Estilo de Grid
        grdEstoque.BackgroundColor = System.Drawing.Color.White
        grdEstoque.DefaultCellStyle.BackColor = System.Drawing.Color.White
        grdEstoque.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        grdEstoque.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black

        grdEstoque.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.White
        grdEstoque.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        grdEstoque.RowsDefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        ' This later assignment decides the row selection color, a beige highlight.
        grdEstoque.RowsDefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(215, 205, 190)

        grdEstoque.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        grdEstoque.ColumnHeadersDefaultCellStyle.BackColor = Me.BackColor

        grdEstoque.ColumnHeadersDefaultCellStyle.ForeColor = Label18.ForeColor

        grdEstoque.ColumnHeadersDefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(130, 110, 80)
        grdEstoque.ColumnHeadersDefaultCellStyle.SelectionBackColor = Me.BackColor

    End Sub


    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles cmdGravar.Click
        ' A "B3" registration status stops the save before any other check.
        If varVG_RegistroTAviso = "B3" Then ' À vista Bloqueado
            MsgBox(varVGAvisoB, MsgBoxStyle.Critical, "Aviso")
            Exit Sub
        End If

        If Situacao_Terminal(False, "SDC", "0") = "0" Then
        End If

        If Usuario_Acesso("CadastroProdutos", 3, varSNO.S, "") = False Then
            Exit Sub
        End If

        ' "ERRO" in the code field blocks the save.
        If txtCodigo.Text = "ERRO" Then
            Exit Sub
        End If

        ' After a successful save, the form is cleared and reset to the first tab, with focus on
        ' the code field.
        If Grava_Registro(False) Then 'Grava Registro

            'AutoCadastro
            If LblAutoCadastro.Visible = True Then
                AutoCadastro()
            End If

            Limpa_Tela()
            cmdEstSubproduto.Visible = False
            cmdGrade.Visible = False
            tab1.SelectedIndex = 0
            txtCodigo.Select()
        End If
    End Sub

    Private Sub AutoCadastro()
        Dim varNovaLinha As Boolean
        ' Records whether the purchase row was empty beforehand; only then does focus move on to
        ' the next row.
        If f_Compras_Add.grdProd.Rows(f_Compras_Add.grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString = "" Then
            varNovaLinha = True
        Else
            varNovaLinha = False
        End If
        f_Compras_Add.grdProd.Rows(f_Compras_Add.grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = txtCodigo.Text
        ' Runs the purchase form's lookup with the code just written.
        f_Compras_Add.Procura_Produto()
        If varNovaLinha = True Then
            ' On the last row, Rows(index + 1) throws, and the empty Catch leaves the current cell
            ' unchanged.
            Try
                f_Compras_Add.grdProd.CurrentCell = f_Compras_Add.grdProd.Rows(f_Compras_Add.grdProd.CurrentCell.RowIndex + 1).Cells("CodigoProduto")
            Catch ex As Exception

            End Try
        End If
        Me.Close()
    End Sub

End Class
