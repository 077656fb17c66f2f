Partial Public Class f_VendasPI
    Inherits System.Windows.Forms.Form

    Private Sub btnFechar_Click(sender As Object, e As EventArgs) Handles btnFechar.Click
        ' Resetting blank or non-numeric text keeps CDbl from throwing, so an empty screen can
        ' still close.
        If Not IsNumeric(lblTotalFinal.Text) Then lblTotalFinal.Text = "0,00"
        If CDbl(lblTotalFinal.Text) * 1 > 0 Then
            MsgBox("Você deve primeiramente cancelar a operação", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        ' The button stays disabled while saving so a second click cannot save twice. It is
        ' re-enabled whether or not the save succeeded.
        sender.Enabled = False
        If Confere_Dados("G") = True Then
            ' The screen is cleared only after a successful save, so a failed save keeps the
            ' entered sale.
            If Grava_Registro("") = True Then
                Cancelar()
            End If
        End If
        sender.Enabled = True
        Try
            grdProd.Select()
            Me.grdProd.BeginEdit(True)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' When varCancelaVenda is set, the sale is cancelled without a supervisor's approval.
        If Not varCancelaVenda Then
            f_Login.Login_Autorizar("CO-CancelamentoVenda")
            f_Login.ShowDialog()
            If (f_Login.LblOK.Text <> "OK") Then
                MsgBox("Cancelamento não autorizado.", MsgBoxStyle.Information, "Aviso")

                Exit Sub
            Else
                f_Login.Dispose()
            End If
        End If
        Cancelar()
    End Sub

    Private Sub btnPagamento_Click(sender As Object, e As EventArgs) Handles btnPagamento.Click
        ' A seller is required only when the seller panel is shown and the operation code is 001
        ' or 003.
        If fraVendedor.Visible = True And (lblCodigoOperacao.Text = "001" Or lblCodigoOperacao.Text = "003") Then
            If cboVendedor.Text = "" Then
                MsgBox("É necessário selecionar um vendedor.", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            End If
        End If
        If LblCredSusp.Visible Then
            If LblCredSusp.ForeColor = Color.Yellow Then
                Dim varMsg As MsgBoxResult = MsgBoxResult.No
                varMsg = MsgBox("Cliente C.S. verifique o cadastro." & vbCrLf & "Deseja autorizar esta operação ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmação")
                If varMsg = MsgBoxResult.No Then
                    Exit Sub
                Else
                    f_Login.Login_Autorizar("CreditoClientes")
                    f_Login.ShowDialog()
                    If (f_Login.LblOK.Text <> "OK") Then
                        MsgBox("Não autorizado.", MsgBoxStyle.Information, "Aviso")
                        Exit Sub
                    Else
                        Dim varLog As String
                        ' The log text is built before Dispose because it reads the approver's
                        ' name from the login form.
                        varLog = f_Login.LblUsuarioNome.Text & " -> Cliente liberado : " & txtCliente.Text & " - " & lblCliente.Text
                        f_Login.Dispose()
                        LblCredSusp.ForeColor = Color.DimGray
                        ''GRAVA LOG
                        Grava_Log_M("Venda", "CreditoLiberado", "", varLog)
                    End If
                End If
                ' After an approval, payment is not opened on the same click. The grey colour set
                ' above makes the next click skip this check.
                Exit Sub
            End If
        End If
        ' Payment opens only for a total above zero.
        If CDbl(lblTotalFinal.Text) * 1 > 0 Then
            btnPagamento.Enabled = False
            Try
                grdProd.Select()
            Catch ex As Exception

            End Try
            Try
                ' Any earlier payment window is closed first, and errors are ignored if none is
                ' open. DoEvents lets the close finish before it is shown again.
                f_Pagamentos.Close()
                Application.DoEvents()
            Catch ex As Exception

            End Try
            DesabilitaControles(False, False)
            f_Pagamentos.Show()
            f_Pagamentos.Select()
            f_Pagamentos.varTela = "vendas_add"
            If varCheckOut = True Then
                f_Pagamentos.LblComando.Text = "Imprimir"
            End If
            Try
                f_Pagamentos.lblValorTotal.Text = lblTotalFinal.Text
                f_Pagamentos.cmdCancelar.PerformClick()
                f_Pagamentos.txtDinheiro.Select()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Public Structure tyClientes
        Dim Nome As String
        Dim NomeFantasia As String
        Dim Telefone As String
        Dim CPF As String
        Dim InscEst As String
        Dim IM As String
        Dim Endereco As String
        Dim End_Numero As String
        Dim End_Complemento As String
        Dim End_Bairro As String
        Dim End_Municipio As String
        Dim Municipio_Cod As String
        Dim End_UF As String
        Dim End_CEP As String
        Dim E_mail As String
        Dim LimiteCredito As Double
        Dim SubstitutoTrib As Boolean
        Dim PaisOrigem As String
        Dim DocEstrangeiro As String
    End Structure

    Public Structure tyOperacao
        Dim Descricao As String
        Dim CFOP_N As String
        Dim CFOP_ST As String
        Dim CFOP_PA_N As String
        Dim CFOP_PA_ST As String
        Dim TipoES As String
        Dim TipoCxES As String
        Dim TipoNF As String
        Dim GeraCaixa As Boolean
        Dim TipoCaixa As String
        Dim CodPlanoContas As String
        Dim MovEstoque As Boolean
        Dim TributaNF As Boolean
        Dim NFReferenciada As Boolean
        Dim TipoPreco As String
    End Structure

End Class
