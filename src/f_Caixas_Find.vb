' Lists the current store's cash boxes in a picker grid and passes the chosen box code back to
' whichever form opened it. On load the grid is filled from the caixas table, and SaldoPDVs then
' writes today's cash payment totals into each box's Fisico cell. It also sets the administrative
' box's Fisico to its Saldo minus the sum of those totals. The caller must set varTela before
' showing the form; confirming uses it to pick which form receives the code.
Imports MySql.Data.MySqlClient

Public Class f_Caixas_Find

    ''' <summary>
    ''' Key that selects the receiving form in cmdConfirma_Click; a value matching no branch updates
    ''' nothing, but the form still closes.
    ''' </summary>
    Public varTela As String
    ''' <summary>
    ''' Lets the entrance effect run only on the first activation, while column visibility is
    ''' rechecked on every activation.
    ''' </summary>
    Private varShow As Boolean = True


    Private Sub f_Caixas_Find_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' Both balance columns follow the same CaixasSaldos permission, so they are shown or
        ' hidden together.
        grd1.Columns.Item("Saldo").Visible = Usuario_Acesso("CaixasSaldos", 1, varSNO.N, "")
        grd1.Columns.Item("Fisico").Visible = Usuario_Acesso("CaixasSaldos", 1, varSNO.N, "")

        If varShow = True Then
            FuncoesForm.Efect_Form(Me, "Down", "D")

            varShow = False
        End If


    End Sub

    Private Sub Procura_Registros()

        '------------------------------------------------------------------- TABELA
        Dim Ds As New DataTable

        Dim Str, Str_g As String

        Str_g = ""

        Str_g = "Select caixas.* " & _
                "from caixas Where CodigoLoja = @CodigoLoja Order by Descricao ;"


        Dim ADOCmd2 As New MySqlDataAdapter(Str_g, ADOCom)
        ' Only boxes of the active store are listed, and SaldoPDVs relies on this when it searches
        ' the grid by code.
        ADOCmd2.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        Dim dt2 As DataTable = New DataTable()
        ADOCmd2.Fill(dt2)

        grd1.AutoGenerateColumns = False
        grd1.DataSource = dt2

        ' Must run after the DataSource is set, because it writes into the grid rows found by
        ' Find_Row.
        SaldoPDVs()

    End Sub

    Private Sub SaldoPDVs()

        Dim ds As New DataTable
        Dim da As MySqlDataAdapter

        Dim qtd As Integer
        Dim Str, Str_g As String
        Dim varData As String
        varData = DateTime.Now

        ' Counts only payments coded 'Din' whose DataIND matches today's date in yyyyMMdd form,
        ' and gives one total per caixa.
        Str_g = " Where Codigoloja = @CodigoLoja and codigopagamento = 'Din' and DataIND = @DataIND "
        Str_g = Str_g & " Group by pagamentos.codigopagamento, pagamentos.caixa Order by pagamentos.id "

        Str = "Select pagamentos.caixa, sum(pagamentos.Valor) as valor " & _
              "from pagamentos " & Str_g

        da = New MySqlDataAdapter(Str, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        da.SelectCommand.Parameters.AddWithValue("@DataIND", Format(CDate(varData), "yyyyMMdd"))
        da.Fill(ds)

        Dim varSaldo As Double = 0
        Dim varCaixa As String
        Dim varValor As String

        For I As Integer = 0 To ds.Rows.Count - 1

            varCaixa = ds.Rows(I)("caixa").ToString
            varValor = ds.Rows(I)("Valor").ToString

            ' Multiplying by 1 converts the text value to a number so it can be added. The sum
            ' covers every returned box, including the administrative one if it has payments.
            varSaldo = varSaldo + (varValor * 1)

            ' Fills the Fisico cell of the grid row whose Codigo matches the payment's caixa. This
            ' loop is outside the Try, so a failure here is not caught by the message below.
            qtd = Find_Row(grd1, "Codigo", varCaixa, True)
            grd1.Rows(qtd).Cells("Fisico").Value = (varValor * 1)

        Next

        Try
            qtd = Find_Row(grd1, "TipoCaixa", "Administrativo", True)

            ' An empty or non-numeric Saldo is set to 0 first so the subtraction below still
            ' works.
            If IsNumeric(grd1.Rows(qtd).Cells("Saldo").FormattedValue.ToString()) = False Then
                grd1.Rows(qtd).Cells("Saldo").Value = 0
            End If

            ' For example, a Saldo of 500 with today's cash totals of 120 and 80 gives 500 - 200 =
            ' 300 as the administrative Fisico.
            varSaldo = (grd1.Rows(qtd).Cells("Saldo").FormattedValue.ToString() * 1) - varSaldo

            grd1.Rows(qtd).Cells("Fisico").Value = (varSaldo * 1)

        Catch ex As Exception
            ' Any failure in the administrative step, such as no row with TipoCaixa
            ' Administrativo, ends here.
            MsgBox("Caixa administrativo não definido.", MsgBoxStyle.Information, "Aviso")
        End Try

    End Sub

    Private Sub f_Caixas_Find_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        FuncoesForm.Skin_Form(Me, 4)

        Procura_Registros()

    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click

        FuncoesForm.Efect_Form(Me, "OpacyOff", "D")

    End Sub

    Private Sub cmdConfirma_Click(sender As Object, e As EventArgs) Handles cmdConfirma.Click

        ' Reads the code and description from the row under the grid cursor. The description is
        ' read but not used.
        Dim varCodigo As String = grd1.Rows(grd1.CurrentRow.Index).Cells("Codigo").FormattedValue.ToString()
        Dim varDesc As String = grd1.Rows(grd1.CurrentRow.Index).Cells("Descricao").FormattedValue.ToString()

        ' With an empty code the form is not closed and only the fade-out effect runs.
        If varCodigo <> "" Then

            If varTela = "caixas_cad" Then
                ' Writes the code into the target form's field, then calls that form's own lookup
                ' so it loads the box details.
                f_Caixas_Cad.txtCodigo.Text = varCodigo
                f_Caixas_Cad.Procura_Registro()
            End If


            If varTela = "Caixa-FD" Then
                f_Caixa_FD_Cad.lblCaixaCod.Text = varCodigo
                f_Caixa_FD_Cad.Procura_Caixa()
            End If

            If varTela = "Caixa-FD-Dest" Then
                f_Caixa_FD_Cad.lblCodCaixaDest.Text = varCodigo
                f_Caixa_FD_Cad.Procura_CaixaDest()
            End If


            If varTela = "Caixa-DC-Orig" Then
                f_CaixaDemonstrativo_Add.lblCodCaixaOrig.Text = varCodigo
                f_CaixaDemonstrativo_Add.Procura_CaixaOrigem()
            End If

            If varTela = "Caixa-DC-Dest" Then
                f_CaixaDemonstrativo_Add.lblCodCaixaDest.Text = varCodigo
                f_CaixaDemonstrativo_Add.Procura_CaixaDest()
            End If


            If varTela = "ContasPagar" Then
                f_ContasP_Add.lblCaixaCod.Text = varCodigo
                f_ContasP_Add.Procura_Caixa()
            End If

            If varTela = "ContasReceber" Then
                f_ContasR_Add.lblCaixaCod.Text = varCodigo
                f_ContasR_Add.Procura_Caixa()
            End If

            If varTela = "CaixaDemonstrativo" Then
                f_CaixaDemonstrativo_Add.lblCaixaCod.Text = varCodigo
                f_CaixaDemonstrativo_Add.Procura_Caixa()
            End If

            If varTela = "VendasConsE" Then
                f_Vendas_ConsE.lblCaixaCod.Text = varCodigo
                f_Vendas_ConsE.Procura_Caixa()
            End If

            Me.Close()

        End If

        FuncoesForm.Efect_Form(Me, "OpacyOff", "D")

    End Sub

    Private Sub grd1_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grd1.CellContentDoubleClick
        ' Double-clicking a cell and pressing Enter both go through the same confirm path.
        cmdConfirma.PerformClick()
    End Sub

    Private Sub grd1_KeyDown(sender As Object, e As KeyEventArgs) Handles grd1.KeyDown

        If e.KeyCode = Keys.Return Then
            cmdConfirma.PerformClick()
        End If

    End Sub

    '------------------------------------------------------------------
    '   Fim do Codigo
    '------------------------------------------------------------------

End Class
