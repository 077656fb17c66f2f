' Runs the sale form's first-open work, its keyboard shortcuts, its full-screen layout and the
' enabling of its entry controls. The VisibleChanged handler forwards to the Activated handler
' while varShow is set. The first pass checks access, fades the form in unless the system version
' is "cusco", logs the opening, resets the sale and reads check-out mode, which calls Maximize.
' Maximize sets varMaximizar, so later activations take the branch that only reapplies the default
' printer for the selected document type.
Partial Public Class f_VendasPI
    Inherits System.Windows.Forms.Form

    ' A abertura do primeiro Activated roda quando a tela aparece: mostrada como filha num painel
    ' (openChildForm, f_Principal2) ela não recebe Activated, e no Mono ele vem só depois do Show.
    Private Sub f_VendasPI_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible And varShow Then f_VendasPI_Activated(sender, e)
    End Sub

    Private Sub f_VendasPI_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim bt As String = "LancarVendas"
        Dim bseq As Integer = 1
        ' If access is denied, the form is hidden and none of the opening or printer steps run.
        If Usuario_Acesso(bt, bseq, varSNO.S, "") Then
        Else
            Me.Visible = False
            Exit Sub
        End If
        ' This is the opening pass while varShow is set or the height differs from 505. Once
        ' Maximize has set varMaximizar, every later activation goes to the printer branch.
        If (varShow = True Or Me.Height <> 505) And varMaximizar = False Then
            If varSistemaVersao <> "cusco" Then
                Efect_Form(Me, "OpacyON", "D")
            End If
            ' Clearing varShow stops VisibleChanged from forwarding to this handler again.
            varShow = False
            Grava_Log_US("Estoque", Me.Name, "Abrir", "")
            If varSistemaVersao = "cusco" Then
            Else
                Cancelar()
            End If

            ' Check-out mode is read for the current store code and defaults to False.
            varCheckOut = Config_VeltaTia("VendaTerminalCheckOut", False, True, False, varVG_Empresa.CodigoLoja, "")
            If varCheckOut = True Then
                Me.Maximize()
                Me.fraPDV.Visible = True
                Me.LblTitulo.Text = "Check.Out"
            End If
        Else
            Dim varImpress As String = ""
            If Me.cboTipoNF.Text = "Nota Fiscal" Then
                varImpress = Config_VeltaTia("NFe-ImpressoraPadrao", "", True, False, "*", "")
            ElseIf Me.cboTipoNF.Text = "Cupom Fiscal" Then
                varImpress = Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", "")
            End If
            ' For any other document type varImpress stays empty, and the printer is left
            ' unchanged.
            If varImpress <> "" Then DefineImpressoraPadrao(varImpress)
        End If

    End Sub

    Private Sub f_VendasPI_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then cmdProdutosFind.PerformClick()
        If e.KeyCode = Keys.F2 Then cmdClientesFind.PerformClick()
        If e.KeyCode = Keys.F3 Then
            tab1.SelectedIndex = 3
            ' F3 opens the tab at index 3 and focuses the quote or order number field, depending
            ' on a setting that defaults to "O".
            If Config_VeltaTia("VendaUltPesquisaOP", "O", True, False, "*", "") = "O" Then
                txtNumeroOrc.Select()
            Else
                txtNumeroPV.Select()
            End If

        End If
        If e.KeyCode = Keys.F4 Then
        End If
        ' Multiplying by 1 turns the label text into a number, so F5, F6 and F8 act only when the
        ' total is above zero.
        If lblTotalFinal.Text * 1 > 0 Then
            If e.KeyCode = Keys.F5 Then
                If btnGravar.Visible = True Then
                    btnPagamento.PerformClick()
                    f_Pagamentos.LblComando.Text = "Gravar"
                End If

            End If
            If e.KeyCode = Keys.F6 And cboTipoNF.SelectedIndex = 0 Then
                btnPagamento.PerformClick()
                f_Pagamentos.LblComando.Text = "Imprimir"
            End If
            If e.KeyCode = Keys.F8 Then
                cmdImprimir.PerformClick()
            End If
        End If
    End Sub

    Sub Maximize()
        varMaximizar = True
        Me.Top = 0
        Me.Left = 0
        ' Sizes follow the main form. If f_Principal is 800 high, this form is 840 high, the tab
        ' is 590, the grid is 340, and the total label and payment button sit at 490.
        Me.Height = f_Principal.Height + 40
        Me.Width = f_Principal.Width
        Me.tab1.Height = Me.Height - 250
        Me.grdProd.Height = Me.Height - 500
        Me.lblTotalFinal.Top = Me.Height - 350
        Me.lblTotalFinal.Left = 560
        Me.lblTotalFinal.Height = 80
        Me.lblTotalFinal.Width = 300
        Me.lblTotalFinal.Font = New System.Drawing.Font("Segoe UI", 26, FontStyle.Bold)
        Me.btnPagamento.Top = Me.Height - 350
        Me.btnPagamento.Left = 400
        Me.picLogo.Top = 80
        ' The logo and the PDV panel both start 422 pixels left of the main form's right edge.
        Me.picLogo.Left = (f_Principal.Width - 420) - 2
        Me.picLogo.Height = 400
        Me.fraPDV.Left = (f_Principal.Width - 420) - 2
        Me.cmdOperacaoFind.Visible = False
    End Sub

    ''' <summary>
    ''' With varPgtos left at True, the payment form is switched too. Passing False changes only
    ''' this form's controls.
    ''' </summary>
    Sub DesabilitaControles(ByVal varBool As Boolean, Optional ByVal varPgtos As Boolean = True)
        Me.txtCliente.Enabled = varBool
        Me.txtCPF.Enabled = varBool
        Me.cboVendedor.Enabled = varBool
        Me.grdProd.Enabled = varBool
        Me.cmdProdutosFind.Enabled = varBool
        Me.txtDesconto.Enabled = varBool
        Me.txtDescP.Enabled = varBool
        Me.btnPagamento.Enabled = varBool
        If varPgtos = True Then f_Pagamentos.Enabled = varBool
    End Sub

End Class
