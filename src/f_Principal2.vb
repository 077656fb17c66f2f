' Runs the main borderless window. On load it fills the primary screen's working area and opens
' the start side menu. The user can drag the window by its title panel. Top-bar buttons go through
' openMenu, which swaps the side-menu form hosted in pnlMenuL and highlights the matching top-bar
' button. Some buttons also call openChildForm.
Imports FontAwesome.Sharp

Public Class f_Principal2
    'Novo Menu
    Private Sub f_Principal2_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Uses the working area, not the full screen bounds, so the taskbar stays visible.
        Me.Top = 0
        Me.Left = 0
        Me.Height = Screen.PrimaryScreen.WorkingArea.Height
        Me.Width = Screen.PrimaryScreen.WorkingArea.Width

        openMenu(ml_Inicio)
    End Sub

    Private Sub cmdMin_MouseMove(sender As Object, e As MouseEventArgs) Handles cmdMin.MouseMove
        ' sender is Object, so IconColor is resolved late-bound at run time, and the handled
        ' control must expose that property.
        sender.IconColor = Color.DarkOrange
    End Sub

    Private Sub cmdMin_MouseLeave(sender As Object, e As EventArgs) Handles cmdMin.MouseLeave
        sender.IconColor = Color.White
    End Sub


    Private Sub cmdSair_MouseMove(sender As Object, e As MouseEventArgs) Handles cmdSair.MouseMove
        sender.IconColor = Color.DarkOrange
    End Sub

    Private Sub cmdSair_MouseLeave(sender As Object, e As EventArgs) Handles cmdSair.MouseLeave
        sender.IconColor = Color.White
    End Sub

    Private Sub btnMenuH_MouseMove(sender As Object, e As MouseEventArgs) Handles btnMenuH.MouseMove
        sender.IconColor = Color.DarkOrange
    End Sub

    Private Sub btnMenuH_MouseLeave(sender As Object, e As EventArgs) Handles btnMenuH.MouseLeave
        sender.IconColor = Color.White
    End Sub
    Private Sub btnMHome_Paint(sender As Object, e As PaintEventArgs) Handles btnMHome.Paint
        GBordaArredondada(sender, e, sender.Parent.BackColor, 4)
    End Sub

    Private Sub btnMEstoque_Paint(sender As Object, e As PaintEventArgs) Handles btnMEstoque.Paint
        GBordaArredondada(sender, e, sender.Parent.BackColor, 4)
    End Sub
    Private Sub cmdMVendas_Paint(sender As Object, e As PaintEventArgs) Handles cmdMVendas.Paint
        GBordaArredondada(sender, e, sender.Parent.BackColor, 4)
    End Sub
    Private Sub btnMFinanceiro_Paint(sender As Object, e As PaintEventArgs) Handles btnMFinanceiro.Paint
        GBordaArredondada(sender, e, sender.Parent.BackColor, 4)
    End Sub
    'Move
    Dim X, Y As Single

    Private Sub pnlTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlTitulo.MouseMove
        ' While no button is held, the cursor position inside the panel is saved as the grab
        ' point. Once a button is held, the form shifts by the cursor's offset from that point.
        ' Example: grabbed at X=100, a move to e.X=112 adds 12 to Left.
        If e.Button = Windows.Forms.MouseButtons.None Then
            X = e.X
            Y = e.Y

        Else
            Me.Left = Me.Left + (e.X - X)
            Me.Top = Me.Top + (e.Y - Y)

        End If
    End Sub
    Private Sub btnMenuH_Click(sender As Object, e As EventArgs) Handles btnMenuH.Click

        pnlMenuLFixo.Visible = True
        btnMenuH.Visible = False

    End Sub

    Private Sub pnlMenuSup_DoubleClick(sender As Object, e As EventArgs) Handles pnlMenuSup.DoubleClick, pnlTitulo.DoubleClick

        Me.Top = 0
        Me.Left = 0
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click

        Me.Close()

    End Sub

    Private Sub cmdMin_Click(sender As Object, e As EventArgs) Handles cmdMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    'Menu Lateral
    Private varShow As Boolean = True
    Private currentMenu As Form = Nothing
    Private Sub openMenu(childForm As Form)
        If currentMenu IsNot Nothing Then
            ' The previous menu is closed only when its caption differs, so reopening a form with
            ' the same Text keeps it alive.
            If currentMenu.Text <> childForm.Text Then
                currentMenu.Close()
            End If
        End If
        currentMenu = childForm
        childForm.TopLevel = False
        childForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        childForm.Dock = DockStyle.Fill
        pnlMenuL.Controls.Add(childForm)
        pnlMenuL.Tag = childForm
        childForm.BringToFront()
        childForm.Show()

        pnlMenuLFixo.Visible = True
        btnMenuH.Visible = False

        ' Every top-bar control is reset to the bar color, then any control whose Text equals the
        ' menu's caption turns light blue.
        For iAux As Integer = 0 To pnlMenuSup.Controls.Count - 1 Step 1
            pnlMenuSup.Controls(iAux).BackColor = pnlMenuSup.BackColor

            If pnlMenuSup.Controls(iAux).Text = childForm.Text Then
                pnlMenuSup.Controls(iAux).BackColor = Color.FromArgb(41, 182, 246)

            End If
        Next

        ' Processes pending messages so the new menu and highlight paint immediately.
        Application.DoEvents()
    End Sub

    Private Sub btnMHome_Click(sender As Object, e As EventArgs) Handles btnMHome.Click
        openMenu(ml_Inicio)

    End Sub

    Private Sub cmdMVendas_Click(sender As Object, e As EventArgs) Handles cmdMVendas.Click
        openMenu(ml_Vendas)
        openChildForm(f_VendasPI)

    End Sub

    Private Sub btnMEstoque_Click(sender As Object, e As EventArgs) Handles btnMEstoque.Click
        ' Calls only openChildForm, so the current side menu stays in place.
        openChildForm(f_Compras_Add)

    End Sub
End Class
