Imports MySql.Data.MySqlClient

Public Class f_Caixa_CC_Find

    ' Tela que pediu a pesquisa e recebe o centro de custo escolhido (definida por quem abre).
    Public varTela As String = ""
    ' Pesquisas (consultas) aceitam também um grupo de centros de custo.
    Public varTelaPesquisa As Boolean = False
    Dim varShow As Boolean = True

    Private Sub f_Caixa_CC_Find_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow Then
            Efect_Form(Me, "Down", "D")
            varShow = False
        End If
    End Sub

    Private Sub f_Caixa_CC_Find_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Procura_Registros()
    End Sub

    '----------------- MONTA ARVORE DOS CENTROS DE CUSTO (sem eventos), como em f_Caixa_CC_Cad
    Sub Procura_Registros()
        Dim varCodigoCC As String

        tvGrupo.Nodes.Clear()
        tvGrupo.Nodes.Add("GP", "(Centro de Custos)")

        Dim comandoSql As String = "Select * from centrocusto Where Codigo <> 'GP' and (tipoccev <> 'EV' or tipoccev is null) order by Codigo;"
        Dim dadosSql As New MySqlDataAdapter(comandoSql, BancoDados.ADOCom)
        Dim DTGrupo As New DataTable
        dadosSql.Fill(DTGrupo)

        Dim WNode() As TreeNode
        For i As Integer = 0 To DTGrupo.Rows.Count - 1
            varCodigoCC = DTGrupo.Rows(i).Item("Codigo").ToString
            ' O pai é o código sem os três últimos caracteres ("001.02" fica sob "001").
            If InStr(varCodigoCC, ".") Then
                varCodigoCC = Mid(varCodigoCC, 1, Len(varCodigoCC) - 3)
            Else
                varCodigoCC = "GP"
            End If
            WNode = tvGrupo.Nodes.Find(varCodigoCC, True)
            WNode(0).Nodes.Add(DTGrupo.Rows(i).Item("Codigo").ToString, DTGrupo.Rows(i).Item("Descricao").ToString)
        Next

        tvGrupo.SelectedNode = tvGrupo.Nodes(0)
        tvGrupo.ExpandAll()
    End Sub

    Private Sub tvGrupo_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvGrupo.AfterSelect
        lblCodigo.Text = tvGrupo.SelectedNode.Name.ToString
    End Sub

    Sub Confirma_Codigo()
        If tvGrupo.SelectedNode Is Nothing Then Exit Sub
        If lblCodigo.Text = "GP" Or lblCodigo.Text = "" Then Exit Sub

        ' Fora das pesquisas, um centro de custo com subdivisões não recebe lançamento.
        If varTelaPesquisa = False And tvGrupo.SelectedNode.Nodes.Count > 0 Then
            MsgBox("Este centro de custo possui subdivisões e não permite lançamento.", vbInformation, "Aviso")
            Exit Sub
        End If

        If varTela = "DemCaixa" Then
            f_CaixaDemonstrativo_Add.txtCCusto.Text = lblCodigo.Text
            f_CaixaDemonstrativo_Add.Procura_CCusto()
        End If

        If varTela = "AporteCapital" Then
            f_CaixaDemonstrativo_Add.txtCCusto2.Text = lblCodigo.Text
            f_CaixaDemonstrativo_Add.txtCCusto.Text = lblCodigo.Text
            f_CaixaDemonstrativo_Add.Procura_CCusto()
        End If

        If varTela = "condicional_add" Then
            f_Condicional_Add.txtCCusto.Text = lblCodigo.Text
            f_Condicional_Add.Procura_CCusto()
        End If

        If varTela = "ContaPagar" Then
            f_ContasP_Add.txtCCusto.Text = lblCodigo.Text
            f_ContasP_Add.Procura_CCusto()
        End If

        If varTela = "ConsContaPagar" Then
            f_ContasP_ConsE.txtCCusto.Text = lblCodigo.Text
            f_ContasP_ConsE.Procura_CCusto()
        End If

        If varTela = "ContaReceber" Then
            f_ContasR_Add.txtCCusto.Text = lblCodigo.Text
            f_ContasR_Add.Procura_CCusto()
        End If

        If varTela = "ContaReceberMensal" Then
            f_ContasR_Mensais.txtCCusto.Text = lblCodigo.Text
            f_ContasR_Mensais.lblCentroCusto.Text = tvGrupo.SelectedNode.Text
        End If

        ' Grade de contas em aberto: colunas CCentroCusto (código) e CentroCusto (descrição).
        If varTela = "ContasRecGrdAb" Then
            f_ContasR_Add.grdAbertas.Rows(f_ContasR_Add.grdAbertas.CurrentRow.Index).Cells("CCentroCusto").Value = lblCodigo.Text
            f_ContasR_Add.grdAbertas.Rows(f_ContasR_Add.grdAbertas.CurrentRow.Index).Cells("CentroCusto").Value = tvGrupo.SelectedNode.Text
        End If

        ' As duas telas de venda usam "Vendas": vai para a que estiver aberta.
        If varTela = "Vendas" Then
            If Tela_Aberta(GetType(f_VendasPI)) Then
                f_VendasPI.txtCCusto.Text = lblCodigo.Text
                f_VendasPI.Procura_CCusto()
            Else
                f_Vendas_Add.txtCCusto.Text = lblCodigo.Text
                f_Vendas_Add.Procura_CCusto()
            End If
        End If

        Me.Close()
    End Sub

    Private Function Tela_Aberta(varTipo As Type) As Boolean
        For Each frm As Form In My.Application.OpenForms
            If frm.GetType() Is varTipo Then Return True
        Next
        Return False
    End Function

    Private Sub tvGrupo_DoubleClick(sender As Object, e As EventArgs) Handles tvGrupo.DoubleClick
        Confirma_Codigo()
    End Sub

    Private Sub tvGrupo_KeyDown(sender As Object, e As KeyEventArgs) Handles tvGrupo.KeyDown
        If e.KeyCode = Keys.Enter Then
            Confirma_Codigo()
        End If
    End Sub

    Private Sub cmdConfirma_Click(sender As Object, e As EventArgs) Handles cmdConfirma.Click
        Confirma_Codigo()
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "Up", "D")
    End Sub

End Class
