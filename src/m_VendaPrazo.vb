''' <summary>
''' Collects installment terms for a sale: varConfirmado records whether Confirm was pressed, and
''' both buttons only hide the form, so its state remains afterwards. Pressing Enter in txtParcelas
''' rebuilds the due-date grid from the sale total through f_Pagamentos.Gera_Parcelas. Dragging the
''' title label moves the form.
''' </summary>
Public Class m_VendaPrazo

    ''' <summary>
    ''' Only btnConfirma sets this, and nothing here resets it, so a reused instance stays True
    ''' after a later cancel.
    ''' </summary>
    Public varConfirmado As Boolean = False

#Region "Eventos do Form"
    Private Sub m_VendaPrazo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lblTitulo.Width = Me.Width

        grdVencimentos.Columns.Item("Vencimento").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdVencimentos.Columns.Item("ValorPrazo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

    End Sub

    Private Sub btnConfirma_Click(sender As Object, e As EventArgs) Handles btnConfirma.Click

        varConfirmado = True

        Me.Hide()

    End Sub

    Private Sub txtParcelas_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParcelas.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Calcula_Parcelas()
            ' Selecting the text lets the next typed count replace the old one.
            sender.SelectAll()
        End If

    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Reparte o total da venda (lblTotalVenda) nas parcelas de txtParcelas, de mês em mês.
    ''' </summary>
    Private Sub Calcula_Parcelas()
        ' A non-numeric count falls back to one installment.
        If Not IsNumeric(txtParcelas.Text) Then txtParcelas.Text = "1"
        If Not IsNumeric(lblTotalVenda.Text) Then Exit Sub
        ' CInt(CDbl(...)) accepts fractional text and rounds it, so "2.6" gives 3 and "2.5" gives
        ' 2 (banker's rounding).
        f_Pagamentos.Gera_Parcelas(grdVencimentos, CDbl(lblTotalVenda.Text), CInt(CDbl(txtParcelas.Text)))
    End Sub

#End Region

#Region "Controle de Mouse"
    Private mX As Single
    Private mPosY As Single

    Private Sub lblTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles lblTitulo.MouseMove

        ' With no button held, the grab point is recorded; while dragging, the form moves by the
        ' cursor's offset from it.
        If e.Button = Windows.Forms.MouseButtons.None Then
            mX = e.X
            mPosY = e.Y
        Else
            Me.Left = Me.Left + (e.X - mX)
            Me.Top = Me.Top + (e.Y - mPosY)
        End If

    End Sub
#End Region

End Class
