' Maintains rows of the centrocusto table in two modes chosen by PN_Tab1: a tree of cost centers
' whose child codes extend the parent code with a dot and two digits, and flat events (TipoCCEv
' "EV") that carry a start date and a financial summary. Procura_Registros rebuilds the tree from
' the non-event rows. cmdNew_Click works out the next code, adds a placeholder node and saves it
' at once, and a label edit saves it again through Grava_Registro, which inserts or updates by
' Codigo. txtCodigo is the shared state: selecting, looking up, saving and deleting all read the
' code from it, so it must hold the right code before each call. For events, Procura_Registro
' loads the row and EventoResumo totals sales, consumption and payables into grdHistCC and
' LblSaldoEv.
Imports MySql.Data.MySqlClient


Public Class f_Caixa_CC_Cad

    ''' <summary>
    ''' Set while the mouse button is held on barTitulo; MouseMove moves the form only while it is
    ''' True.
    ''' </summary>
    Dim drag As Boolean
    ''' <summary>
    ''' Cursor offset from the form's left and top edges, taken on MouseDown, so the form keeps the
    ''' same position relative to the cursor while dragging.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' True until the first activation has run the fade-in effect.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_Caixa_CC_Cad_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The fade-in runs on the first activation, and again on any activation while the form
        ' height is not 505.
        If varShow = True Or Not Me.Height = 505 Then
            FuncoesForm.Efect_Form(Me, "OpacyON", "D")
            varShow = False
        End If
    End Sub

    Private Sub f_Caixa_CC_Cad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

        If e.KeyChar = Chr(Keys.Escape) Then ' Preciona ESC
            cmdCancelar.PerformClick()
        End If

    End Sub

    Private Sub f_Caixa_CC_Cad_Load(sender As Object, e As EventArgs) Handles Me.Load
        FuncoesForm.Skin_Form(Me, 6)

        '--------------------------------------------------------------------------------Estilização Grid
        grdHistCC.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        ' Selection colors are set equal to the normal colors, so selecting a row or cell does not
        ' change how the grid looks.
        grdHistCC.BackgroundColor = Me.BackColor

        grdHistCC.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        grdHistCC.ColumnHeadersDefaultCellStyle.BackColor = Me.BackColor
        grdHistCC.ColumnHeadersDefaultCellStyle.ForeColor = Label3.ForeColor


        grdHistCC.DefaultCellStyle.BackColor = Me.BackColor
        grdHistCC.DefaultCellStyle.ForeColor = Color.FromArgb(130, 110, 80)
        grdHistCC.DefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)
        grdHistCC.DefaultCellStyle.SelectionBackColor = Me.BackColor

        grdHistCC.AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
        grdHistCC.AlternatingRowsDefaultCellStyle.ForeColor = Color.FromArgb(130, 110, 80)
        grdHistCC.AlternatingRowsDefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)
        grdHistCC.AlternatingRowsDefaultCellStyle.SelectionBackColor = Me.BackColor
        '--------------------------------------------------------------------------------


        PN_Tab1.ItemSize = New Size(1, 1)

        Procura_Registros()
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        FuncoesForm.Efect_Form(Me, "OpacyOff", "D")
    End Sub

    ''' <summary>
    ''' Reads the row for txtCodigo, or creates one if none exists, fills it for the active mode and
    ''' writes it back through a command builder. When it returns, the result is always True, so a
    ''' failed save shows up as an exception, not as False.
    ''' </summary>
    Private Function Grava_Registro(varDescricao As String) As Boolean
        '-----------------------------------------------------------------------------------------------------------Preenchimento de Tabela de dados
        Dim varAcao As Boolean = False

        Dim comandoSql As String = "Select * from centrocusto Where Codigo = @Codigo;"
        Dim dadosSql As New MySqlDataAdapter(comandoSql, BancoDados.ADOCom)
        dadosSql.SelectCommand.Parameters.AddWithValue("@Codigo", txtCodigo.Text)
        Dim Datat As New DataTable
        ''Declarando o CommandBuilder
        Dim CMB As New MySqlCommandBuilder(dadosSql)
        dadosSql.Fill(Datat)

        Dim varDados As DataRow
        If Datat.Rows.Count > 0 Then
            varDados = Datat.Rows(0)
        Else
            varDados = Datat.NewRow()
            Datat.Rows.Add(varDados)
            ' The user stamp is written only when the row is new, so later saves keep the original
            ' creator.
            varDados.Item("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
        End If

        varDados.Item("Codigo") = txtCodigo.Text
        If PN_Tab1.SelectedIndex = 0 Then
            ' An empty description falls back to the selected node's text. AfterLabelEdit relies
            ' on this when an edit is cancelled.
            If varDescricao = "" Then varDescricao = tvGrupo.SelectedNode.Text
            varDados.Item("Descricao") = varDescricao
            varDados.Item("TipoCCEv") = "CC"
        Else
            varDados.Item("Descricao") = txtDescricao.Text
            varDados.Item("TipoCCEv") = "EV"
            varDados.Item("DataEventoINI") = cmdDataINI.Value
        End If

        ' Makes the builder generate its commands before Update runs. Update then sends an INSERT
        ' for a row added above, or an UPDATE for a fetched row that was changed.
        CMB.GetUpdateCommand()
        Dim ct As Integer
        ct = dadosSql.Update(Datat)
        varAcao = True
        '-----------------------------------------------------------------------------------------------------------

        Return varAcao
    End Function
    ''' <summary>
    ''' Loads the event fields for the code in txtCodigo. It does nothing unless the code is
    ''' numeric, and it pads the code to three digits first, so "7" becomes "007" before the query
    ''' runs.
    ''' </summary>
    Public Sub Procura_Registro()
        If Not IsNumeric(txtCodigo.Text) Then
            Exit Sub
        End If

        '----------------------------------------------------------------------------------------------------------
        '----------------------------------------------------------------------------------------------------------Busca na Base
        txtCodigo.Text = Format(CDbl(txtCodigo.Text) * 1, "000")
        Dim varCod As String = txtCodigo.Text
        Dim comandoSql As String = "Select * from centrocusto Where Codigo = @Codigo"
        Dim dadosSql As New MySqlDataAdapter(comandoSql, BancoDados.ADOCom)
        dadosSql.SelectCommand.Parameters.AddWithValue("@Codigo", txtCodigo.Text)
        Dim Dt As New DataTable
        dadosSql.Fill(Dt)

        ' Clears the old summary and collapses the grid before loading, so a code that is not
        ' found or is not an event shows no stale totals.
        LblSaldoEv.Text = ""
        grdHistCC.Height = 5

        If Dt.Rows.Count > 0 Then
            txtDescricao.Text = Dt.Rows(0).Item("Descricao").ToString
            ' The date picker changes only when the stored value parses as a date, so a null
            ' DataEventoINI leaves the previous date in place.
            If IsDate(Dt.Rows(0).Item("DataEventoINI").ToString) Then cmdDataINI.Value = Dt.Rows(0).Item("DataEventoINI").ToString

            If Dt.Rows(0).Item("TipoCCEv").ToString = "EV" Then
                EventoResumo()
            End If

        End If
        '----------------------------------------------------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Rebuilds the tree under a root node keyed "GP" from every non-event row. Each node is keyed
    ''' by its code and shows its description.
    ''' </summary>
    Public Sub Procura_Registros()
        '----------------------------------------------------------------------------------------------------------
        '----------------------------------------------------------------------------------------------------------Busca na Base
        Dim varCod As String = txtCodigo.Text

        Dim varCodigoCC As String

        tvGrupo.Nodes.Clear()
        tvGrupo.Nodes.Add("GP", "(Centro de Custos)")
        '-------------------------------------------------------------------------------------------------- Nodes dos Grupo
        Dim comandoSql As String = "Select * from centrocusto Where Codigo <> 'GP' and (tipoccev <> 'EV' or tipoccev is null) order by Codigo;"
        Dim dadosSql As New MySqlDataAdapter(comandoSql, BancoDados.ADOCom)
        Dim DTGrupo As New DataTable
        dadosSql.Fill(DTGrupo)

        Dim WNode() As TreeNode = tvGrupo.Nodes.Find("GP", True)
        tvGrupo.SelectedNode = WNode(0)
        For i As Integer = 0 To DTGrupo.Rows.Count - 1
            varCodigoCC = DTGrupo.Rows(i).Item("Codigo").ToString
            ' A dotted code's parent is the code without its last three characters, so "002.03"
            ' goes under "002". A code with no dot goes under the root.
            If InStr(varCodigoCC, ".") Then
                varCodigoCC = Mid(varCodigoCC, 1, Len(varCodigoCC) - 3)
            Else
                varCodigoCC = "GP"
            End If

            WNode = tvGrupo.Nodes.Find(varCodigoCC, True)
            tvGrupo.SelectedNode = WNode(0)
            tvGrupo.SelectedNode.Nodes.Add(DTGrupo.Rows(i).Item("Codigo").ToString, DTGrupo.Rows(i).Item("Descricao").ToString)

            If varCodigoCC = "GP" Then
                WNode = tvGrupo.Nodes.Find(DTGrupo.Rows(i).Item("Codigo").ToString, True)
                tvGrupo.SelectedNode = WNode(0)
                ' Only top-level centers (direct children of the root) are shown in bold.
                tvGrupo.SelectedNode.NodeFont = New Font("Segoe UI", 10, FontStyle.Bold)
            End If
        Next


        ' Selecting a node fires AfterSelect, which copies the node into txtCodigo and
        ' txtDescricao. Reselecting the root at the end therefore leaves txtCodigo set to "GP".
        WNode = tvGrupo.Nodes.Find("GP", True)
        tvGrupo.SelectedNode = WNode(0)
        tvGrupo.ExpandAll()

        '----------------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Resets the fields and the event summary. The tree is rebuilt only in tree mode; in event
    ''' mode it stays empty.
    ''' </summary>
    Private Sub Limpa_Tela()
        cmdExcluir.Enabled = False
        FuncoesForm.LimpaForm(Me, True, True, True, True)

        LblSaldoEv.Text = ""
        grdHistCC.Height = 5

        LblGrupo.Text = "Grupo principal"
        tvGrupo.Nodes.Clear()

        If PN_Tab1.SelectedIndex = 0 Then Procura_Registros()
        cmdNew.Enabled = True
    End Sub

    ''' <summary>
    ''' True when at least one row has exactly this code. cmdNew_Click uses it to skip top-level
    ''' codes that are already taken.
    ''' </summary>
    Private Function Codigo_Existe(varCod As String) As Boolean
        Dim SqlCmd As New MySqlCommand("Select count(*) from centrocusto Where Codigo = @Codigo", BancoDados.ADOCom)
        SqlCmd.Parameters.AddWithValue("@Codigo", varCod)
        Return CInt(SqlCmd.ExecuteScalar()) > 0
    End Function

    ''' <summary>
    ''' Creates a child of the selected node (the root if none is selected), saves it straight away
    ''' with a placeholder description, and opens the label for editing. AfterLabelEdit then saves
    ''' the name the user types.
    ''' </summary>
    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Dim varCodigo As String = "0"
        Dim varCodPai As String

        If tvGrupo.SelectedNode Is Nothing Then tvGrupo.SelectedNode = tvGrupo.Nodes(0)
        With tvGrupo.SelectedNode
            If tvGrupo.SelectedNode.Nodes.Count > 0 Then
                ' Se tem subNodes, dar sequencia
                For Each n As TreeNode In tvGrupo.SelectedNode.Nodes
                    varCodPai = n.Name
                    varCodigo = n.Name
                Next
                If InStr(varCodigo, ".") Then
                    ' Removing the last ".NN" from the last child gives the selected node's own
                    ' code, which becomes the prefix of the new code.
                    varCodPai = Mid(varCodPai, 1, Len(varCodPai) - 3)
                End If

                ' Keeps only the segment after the last dot, so "002.02.05" becomes "02.05" and
                ' then "05". Adding one gives "06", and the new code is "002.02.06".
                Do While InStr(varCodigo, ".")
                    varCodigo = Mid(varCodigo, InStr(varCodigo, ".") + 1, 100)
                Loop

                varCodigo = Format(CDbl(varCodigo) * 1 + 1, "00")
            Else
                ' Se não tem subNodes
                varCodPai = tvGrupo.SelectedNode.Name
                varCodigo = "01"
            End If

            ' Verifica se é o topo
            If tvGrupo.SelectedNode.Name = "GP" Then
                ' Top-level codes use three digits. If the root's last child is "002", the code
                ' steps from "03" to "003", and it keeps going up while Codigo_Existe finds the
                ' code taken.
                varCodigo = Format(CDbl(varCodigo) * 1, "000")
                Do While Codigo_Existe(varCodigo)
                    varCodigo = Format(CDbl(varCodigo) * 1 + 1, "000")
                Loop
            Else
                varCodigo = varCodPai & "." & varCodigo
            End If

            If varCodigo <> "" Then
                tvGrupo.SelectedNode.Nodes.Add(varCodigo, "Digite o nome da conta ou grupo de conta aqui")
                tvGrupo.ExpandAll()

                Dim WNode() As TreeNode = tvGrupo.Nodes.Find(varCodigo, True)
                ' Selecting the new node fires AfterSelect, which puts the new code into txtCodigo
                ' before BeginEdit opens the label.
                tvGrupo.SelectedNode = WNode(0)
                tvGrupo.LabelEdit = True
                tvGrupo.SelectedNode.BeginEdit()
            End If


        End With
        txtCodigo.Text = varCodigo

        ' The record is inserted now, before the user finishes typing, with "Nome da Conta" as its
        ' description until the label edit saves the real name.
        Grava_Registro("Nome da Conta")

    End Sub

    Private Sub tvGrupo_AfterLabelEdit(sender As Object, e As NodeLabelEditEventArgs) Handles tvGrupo.AfterLabelEdit
        Try
            ' e.Label is Nothing when the user cancels or leaves the text unchanged. ToString then
            ' throws, and the handler saves with an empty description, so Grava_Registro falls
            ' back to the node's current text.
            Grava_Registro(e.Label.ToString)
        Catch ex As Exception
            Grava_Registro("")
        End Try
    End Sub
    Private Sub tvGrupo_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvGrupo.AfterSelect
        Try
            ' Copies the selected node's code and name into the shared fields that save, delete
            ' and new-child creation read. Any error here is swallowed by the empty Catch.
            txtCodigo.Text = tvGrupo.SelectedNode.Name.ToString
            txtDescricao.Text = tvGrupo.SelectedNode.Text.ToString
            If txtCodigo.Text = "GP" Then
                LblGrupo.Text = "Incluir Conta ->"
            Else
                LblGrupo.Text = "Incluir Subconta da conta : " & tvGrupo.SelectedNode.Text.ToString & " ->"
            End If

            cmdExcluir.Enabled = True
        Catch
        End Try

    End Sub
    Private Sub PrintRecursive(n As TreeNode)
        ' Visit each node recursively.
        Dim tn As TreeNode

        For Each tn In n.Nodes
            PrintRecursive(tn)
        Next tn
    End Sub


    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click

        Dim varOp As MsgBoxResult = MsgBox("Confirma a exclusão deste centro de custo e seus subcentros ?" & vbCrLf &
                                            tvGrupo.SelectedNode.Text.ToString, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmação")
        If varOp = MsgBoxResult.No Then Exit Sub

        ' The trailing "%" makes LIKE match the code and every code that starts with it, so
        ' deleting "002" also removes "002.01" and "002.01.03".
        Dim SqlNonQuery As New MySqlCommand("DELETE FROM centrocusto Where Codigo like @Codigo", BancoDados.ADOCom)
        SqlNonQuery.Parameters.AddWithValue("@Codigo", txtCodigo.Text & "%")
        SqlNonQuery.ExecuteNonQuery()


        Limpa_Tela()
    End Sub

    Private Sub barTitulo_MouseDown(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseDown
        drag = True
        ' Cursor position minus form position gives the grab offset. MouseMove subtracts it back
        ' out, so the form follows the cursor without jumping.
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove
        If drag Then
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub
    Private Sub barTitulo_MouseUp(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseUp
        drag = False
    End Sub

    Private Sub picIcone_Click(sender As Object, e As EventArgs) Handles picIcone.Click
        ' Only when BancoDados.varVeltaTiaLocal is set, exports the form to HTML and then builds a
        ' PDF from the Modelo.html report template.
        If BancoDados.varVeltaTiaLocal Then
            Af_html.ExpForm_to_HTML(Me)
            Af_PDF.GeraPDF(Me, AFuncoes.App_Path() & "\Relatorios\Modelo.html", True)
        End If

    End Sub

    ''' <summary>
    ''' Starts a new event entry: clears the screen, takes the next free code from
    ''' BancoDados.Proximo_Codigo and pads it to three digits.
    ''' </summary>
    Private Sub PN_BotaoFlat1_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat1.Click
        Limpa_Tela()
        txtCodigo.Text = BancoDados.Proximo_Codigo("CentroCusto", "Codigo", "", False)
        txtCodigo.Text = Format(CDbl(txtCodigo.Text) * 1, "000")
        txtDescricao.Text = ""
        txtDescricao.Select()

    End Sub

    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        f_FindGeral.LblTitulo.Text = "Pesquisa de Eventos"
        f_FindGeral.varTabela = "centrocusto"
        f_FindGeral.varCampoCodigo = "Codigo"
        f_FindGeral.varCampoDescricao = "Descricao"

        ' The extra filter limits the search to event rows, so cost centers from the tree cannot
        ' be picked here.
        f_FindGeral.varWhereG = " and (tipoccev = 'EV') "

        f_FindGeral.ShowDialog()
        txtCodigo.Text = f_FindGeral.lblCodigo.Text

        Procura_Registro()
        ' Disposing the default instance means the next search opens a fresh dialog and does not
        ' keep this search's settings.
        f_FindGeral.Dispose()
    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles cmdGravar.Click
        ' Saves in the active mode, which is event mode when cmdGravar is visible, and clears the
        ' screen after the save.
        If Grava_Registro("") Then
            Limpa_Tela()
        End If
        
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        ' Moving focus to the description makes txtCodigo lose focus, which runs the lookup.
        If e.KeyCode = Keys.Enter Then txtDescricao.Select()
    End Sub

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        Procura_Registro()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Limpa_Tela()
        txtCodigo.Select()
    End Sub

    ''' <summary>
    ''' Builds the event summary. The balance starts at zero, sales are added, and consumption and
    ''' payables are subtracted. Grid rows are keyed by CodigoHist, and the label ends up as a
    ''' currency string colored by sign.
    ''' </summary>
    Private Sub EventoResumo()

        Dim varDT As New DataTable
        Dim comandoSql As String
        Dim varRow As Integer


        '--------------------------------------------------------Zera tudo
        LblSaldoEv.Text = "0"
        grdHistCC.Rows.Clear()
        varDT.Rows.Clear()
        '-----------------------------------------------------

        '----------------------------------------------Faturamento
        comandoSql = "select sum(totalvenda) as TValor from VendaC Where CodigoTipoVenda = '001' and CodigoCentroCusto = @CentroCusto "
        Dim dadosSql As New MySqlDataAdapter(comandoSql, BancoDados.ADOCom)
        dadosSql.SelectCommand.Parameters.AddWithValue("@CentroCusto", txtCodigo.Text)
        dadosSql.Fill(varDT)

        If varDT.Rows.Count > 0 Then
            varRow = AFuncoes.Find_Row(grdHistCC, "CodigoHist", "Faturamento", True)
            grdHistCC.Rows(varRow).Cells("Historico").Value = "Faturamento"
            If IsNumeric(varDT.Rows(0).Item("TValor").ToString) Then
                grdHistCC.Rows(varRow).Cells("Valor").Value = CDbl(varDT.Rows(0).Item("TValor").ToString) * 1
                grdHistCC.Rows(varRow).Cells("Valor").Style.ForeColor = Color.Green
                LblSaldoEv.Text = CDbl(varDT.Rows(0).Item("TValor").ToString) * 1
            End If
        End If
        ' Each Fill appends to the same table, so its rows are cleared between queries. Columns
        ' left over from earlier queries stay but are not read.
        varDT.Rows.Clear()
        '---------------------------------------------------------


        '----------------------------------------------Uso e Consumo
        comandoSql = "select sum(totalvenda) as TValor from VendaC Where CodigoTipoVenda = '048' and CodigoCentroCusto = @CentroCusto "
        dadosSql = New MySqlDataAdapter(comandoSql, BancoDados.ADOCom)
        dadosSql.SelectCommand.Parameters.AddWithValue("@CentroCusto", txtCodigo.Text)
        dadosSql.Fill(varDT)

        If varDT.Rows.Count > 0 Then
            varRow = AFuncoes.Find_Row(grdHistCC, "CodigoHist", "UsoConsumo", True)
            grdHistCC.Rows(varRow).Cells("Historico").Value = "Uso e consumo"
            If IsNumeric(varDT.Rows(0).Item("TValor").ToString) Then
                grdHistCC.Rows(varRow).Cells("Valor").Value = CDbl(varDT.Rows(0).Item("TValor").ToString) * 1
                grdHistCC.Rows(varRow).Cells("Valor").Style.ForeColor = Color.Firebrick

                ' With a String on the left and a number on the right, + adds numerically, so a
                ' label of "1500" and 400 of consumption become 1100.
                LblSaldoEv.Text += CDbl(varDT.Rows(0).Item("TValor").ToString) * -1
            End If
        End If
        varDT.Rows.Clear()
        '-------------------------------------------------------


        '----------------------------------------------Itens
        Dim varCod As String
        ' Lists the consumption sales (type '048') for this center grouped by product, with total
        ' quantity and subtotal. These rows give detail only and do not change the balance.
        comandoSql = "select vendai.id, sum(quantidade) as Qtd, sum(subtotal) as valor, produtos.descricao from vendai "
        comandoSql += " LEFT JOIN vendac ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) "
        comandoSql += " left join produtos on produtos.codigoproduto = vendai.CodigoProduto "
        comandoSql += " where Vendac.CodigoTipoVenda = '048' and Vendac.CodigoCentroCusto = @CentroCusto group by vendai.CodigoProduto "
        dadosSql = New MySqlDataAdapter(comandoSql, BancoDados.ADOCom)
        dadosSql.SelectCommand.Parameters.AddWithValue("@CentroCusto", txtCodigo.Text)
        dadosSql.Fill(varDT)

        For I = 0 To varDT.Rows.Count - 1
            varCod = varDT.Rows(I).Item("Id").ToString
            ' Prefixing "Item" keeps these keys apart from the plain Contas_RP ids used as keys
            ' below.
            varRow = AFuncoes.Find_Row(grdHistCC, "CodigoHist", "Item" & varCod, True)
            grdHistCC.Rows(varRow).Cells("Historico").Value = "   -> " & Format(CDbl(varDT.Rows(I).Item("Qtd").ToString) * 1, "00") & " - " & varDT.Rows(I).Item("Descricao").ToString
            grdHistCC.Rows(varRow).Cells("Valor").Value = CDbl(varDT.Rows(I).Item("Valor").ToString) * 1

            grdHistCC.Rows(varRow).Cells("Historico").Style.ForeColor = Color.DimGray
            grdHistCC.Rows(varRow).Cells("Valor").Style.ForeColor = Color.DimGray

        Next
        varDT.Rows.Clear()
        '-------------------------------------------------------


        '----------------------------------------------Uso e Consumo
        Dim varWhere As String = " Where TipoRP = 'P' and CCentroCusto = @CentroCusto "
        Dim varJOIN As String = "left join caixa_planocontas on caixa_planocontas.Codigo = Contas_RP.CPlanoContas "

        dadosSql = New MySqlDataAdapter("Select Contas_RP.*, caixa_planocontas.Descricao as PlanoContas, Clientes.nome as Participante from Contas_RP left join Clientes on clientes.codigo = Contas_RP.CodigoParticipante " & varJOIN & varWhere, BancoDados.ADOCom)
        dadosSql.SelectCommand.Parameters.AddWithValue("@CentroCusto", txtCodigo.Text)
        dadosSql.Fill(varDT)

        For I = 0 To varDT.Rows.Count - 1
            Dim varCodigo As String = varDT.Rows(I).Item("Id").ToString
            Dim varValor As Double = CDbl(varDT.Rows(I).Item("ValorParcela").ToString)
            '----------------------------------------------------Descrição
            Dim varDescricao As String = varDT.Rows(I).Item("PlanoContas").ToString
            varDescricao += " - " & varDT.Rows(I).Item("Participante").ToString
            '----------------------------------------------------

            varRow = AFuncoes.Find_Row(grdHistCC, "CodigoHist", varCodigo, True)
            grdHistCC.Rows(varRow).Cells("Historico").Value = varDescricao
            grdHistCC.Rows(varRow).Cells("Valor").Value = varValor

            grdHistCC.Rows(varRow).Cells("Valor").Style.ForeColor = Color.Firebrick

            ' The label holds the running balance as text, so it is converted back to a number
            ' before each subtraction.
            LblSaldoEv.Text = CDbl(LblSaldoEv.Text) * 1 - varValor
        Next
        '-------------------------------------------------------


        grdHistCC.Height = 40 * grdHistCC.Rows.Count

        LblSaldoEv.Text = FormatCurrency(LblSaldoEv.Text)
        ' CDbl reads the currency-formatted text back as a number, so a balance of zero or more is
        ' shown in green and a negative one in firebrick.
        If (CDbl(LblSaldoEv.Text) * 1) >= 0 Then
            LblSaldoEv.ForeColor = Color.Green
        Else
            LblSaldoEv.ForeColor = Color.Firebrick
        End If

    End Sub

    ''' <summary>
    ''' Switches to event mode and shows the save, cancel and print buttons. These are needed here
    ''' because event fields are saved only by an explicit save.
    ''' </summary>
    Private Sub cmdEvento_Click(sender As Object, e As EventArgs) Handles cmdEvento.Click
        txtCodigo.Text = ""
        txtDescricao.Text = ""
        PN_Tab1.SelectedIndex = 1
        cmdGravar.Visible = True
        cmdCancelar.Visible = True
        cmdImprimir.Visible = True
    End Sub

    ''' <summary>
    ''' Switches back to tree mode and rebuilds the tree. The buttons are hidden because tree nodes
    ''' are saved when they are created and when their labels are edited.
    ''' </summary>
    Private Sub cmdCC_Click(sender As Object, e As EventArgs) Handles cmdCC.Click
        PN_Tab1.SelectedIndex = 0
        Procura_Registros()
        cmdGravar.Visible = False
        cmdCancelar.Visible = False
        cmdImprimir.Visible = False
    End Sub

    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click
        Af_PDF.GeraPDF(Me, AFuncoes.App_Path() & "\Relatorios\Caixa\PDF-Evento.html", True)
    End Sub
End Class
