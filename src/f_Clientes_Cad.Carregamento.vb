' Sets up and drives the customer registration form's loading, activation and keyboard handling.
' Load first checks "CadastroClientes" access and disposes the form if it is denied. Otherwise it
' styles controls, fills the UF list, adjusts buttons to the database type and finally clicks
' Cancel. Each activation re-checks "CreditoClientes" access to enable or disable the credit
' fields. Enter moves between fields and Escape acts as Cancel.
Partial Public Class f_Clientes_Cad
    Inherits System.Windows.Forms.Form

    Private Sub f_Clientes_Cad_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' The fade-in and "Abrir" log run when varShow is set or the height differs from 505.
        ' Clearing varShow stops repeats on later activations at that height.
        If varShow = True Or Me.Height <> 505 Then
            Call Efect_Form(Me, "OpacyON", "D")
            varShow = False
            Call Grava_Log_US("Geral", Me.Name, "Abrir", "")
        End If

        ' This check runs on every activation, so a change in the user's credit access takes
        ' effect the next time the form gains focus.
        If Usuario_Acesso("CreditoClientes", 1, varSNO.N, "") = False Then
            chkBloquearCredito.Enabled = False
            chkSPC.Enabled = False
            txtLimite.Enabled = False
            chkPrecoCusto.Enabled = False
        Else
            chkBloquearCredito.Enabled = True
            chkSPC.Enabled = True
            txtLimite.Enabled = True
            chkPrecoCusto.Enabled = True
        End If

    End Sub

    Private Sub f_Clientes_Cad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves to the next tab-stop control and wraps around. In txtObservacao, Enter is
        ' left to the box itself.
        If e.KeyChar = Chr(13) And Me.ActiveControl.Name <> "txtObservacao" Then
            CType(sender, Control).SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
        If e.KeyChar = Chr(27) Then
            cmdCancelar.PerformClick()
        End If
    End Sub

    Private Sub f_Clientes_Cad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' When access is denied, the form is disposed and none of the setup below runs.
        If Usuario_Acesso("CadastroClientes", 1, varSNO.S, "") = False Then
            MyBase.Dispose()
            Exit Sub
        End If
        LblID.Visible = varClienteID
        Call Skin_Form(Me, 7)

        txtDescEspecial.BackColor = Me.BackColor
        lblSPC.BackColor = System.Drawing.Color.Maroon
        lblSPC.ForeColor = System.Drawing.Color.Yellow

        Dim oBMP As Bitmap = My.Resources.Home_B
        ' The resized bitmap is a separate copy, so the resource bitmap can be disposed right
        ' after.
        Dim oResized As New Bitmap(oBMP, 28, 23)
        oBMP.Dispose()
        optJuridico.Image = oResized

        oBMP = My.Resources.Clientes
        oResized = New Bitmap(oBMP, 16, 21)
        oBMP.Dispose()
        optFisico.Image = oResized

        ' A 1x1 item size shrinks the tab headers so they are hardly visible.
        tab1.ItemSize = New Size(1, 1)
        tabEnd.ItemSize = New Size(1, 1)
        tabDoc.ItemSize = New Size(1, 1)

        fraEnds.Left = 435

        optFisico.FlatAppearance.CheckedBackColor = grdTelefone.BackgroundColor
        optFisico.FlatAppearance.MouseOverBackColor = grdTelefone.BackgroundColor
        optJuridico.FlatAppearance.CheckedBackColor = grdTelefone.BackgroundColor
        optJuridico.FlatAppearance.MouseOverBackColor = grdTelefone.BackgroundColor

        ToolTip1.SetToolTip(cmdEnd1, "Endereço principal")
        ToolTip1.SetToolTip(cmdEnd2, "Segundo endereço")
        ToolTip1.SetToolTip(cmdEnd3, "Terceiro endereço")
        ToolTip1.SetToolTip(cmdEstrangeiro, "Cliente de origem estrangeira <-> brasileiro")

        lblCredUtilizado.ForeColor = Color.Firebrick

        Call CarregaUFs()
        Call Configura_Sistema()
        Panel1.AutoScrollPosition = New Point(0, 0)  ' Forca a barra a ficar no inicio
        cmdCancelar.PerformClick()

    End Sub

    Private Sub Configura_Sistema()

        ' "nfe" hides Save, while "gold" and any other value change nothing.
        Select Case f_Sobre.lblPadraoBD.Text
            Case "nfe"
                cmdGravar.Visible = False

            Case "gold"
        End Select

        If varSistemaPadraoBD = "prime" Then
            cmdTassociada.Visible = False
        End If
    End Sub

End Class
