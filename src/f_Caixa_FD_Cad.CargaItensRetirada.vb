' Runs a cash register's daily-closing screen, where money is withdrawn to another register or
' entered from one, and where currency quotes are read and saved. Load checks access, finds the
' source and destination registers and switches to withdrawal mode, which fills the item combo
' through Carrega_Itens. Each combo entry carries its item Id after a ◘ marker, and Grava_AutoItem
' reads that Id back. It then records an entry on the destination register, creates a payable row
' through Grava_CP and records an outflow linked to that row's key. The title-bar handlers share
' the drag, mousex and mousey fields to move the borderless form.
Imports MySql.Data.MySqlClient
Partial Public Class f_Caixa_FD_Cad
    Inherits System.Windows.Forms.Form

    Private Sub cmdMinimizar_Click(sender As Object, e As EventArgs) Handles cmdMinimizar.Click
        Efect_Form(Me, "Minimize", "D")
    End Sub
    ''' <summary>
    ''' Stores the cursor's offset from the form's corner so MouseMove keeps the grab point fixed; a
    ''' cursor at X=500 with Left=300 gives mousex=200.
    ''' </summary>
    Private Sub barTitulo_MouseDown(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseDown
        ' ao clicar com o mouse, se posiciona sobre o form e inicializa o arraste
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove
        ' Move o form
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub
    Private Sub barTitulo_MouseUp(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseUp
        drag = False
    End Sub
    Private Sub f_Caixa_FD_Cad_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Apresenta o Form 
        If varShow = True Or Me.Height <> 505 Then
            Efect_Form(Me, "OpacyON", "D")
            varShow = False
            '----------------------------------------------- Grava_Log 
            Grava_Log_US("Caixa", Me.Name, "Abrir", "")
        End If

        ' These access checks repeat Load's checks on every activation, so the totals stay hidden
        ' whenever the form regains focus.
        If Usuario_Acesso("CaixaPDVTotais", 1, varSNO.N, "") = False Then
            pnlTotais.Visible = False
            lblDiferenca.Visible = False
            cmdDetalhar.Visible = False
            cmdImprimir.Visible = False
        End If

        If Usuario_Acesso("CaixaCotacoes", 1, varSNO.N, "") = False Then
            pnlCotacoes.Enabled = False
            pnlCotacoes.BackColor = Color.Silver
        End If
        lblUsuario.Text = f_Principal.lblUsuarioNome.Text
    End Sub
    Private Sub f_Caixa_FD_Cad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves focus to the next tab stop, wrapping at the end, and is marked handled so
        ' the control doesn't receive the keystroke.
        If e.KeyChar = ChrW(Keys.Return) Then
            Dim tabctrl As Control = CType(sender, Control)
            tabctrl.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
        '----------------------------------------------------------------- ESC
        If e.KeyChar = ChrW(Keys.Escape) Then ' Saiu
        End If
    End Sub
    Private Sub f_Caixa_FD_Cad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Skin_Form(Me, 9)
        LblStatus.BackColor = barRodape.BackColor

        ' A 1x1 item size shrinks the tab headers to almost nothing on both tab controls.
        tab1.ItemSize = New Size(1, 1)
        tabRet.ItemSize = New Size(1, 1)
        lblCaixaCod.Text = Config_VeltaTia("PDV-Caixa", "001", True, False, "*", "")
        ' Multiplying by 1 turns the text into a number, so "001" gives 1; text that isn't numeric
        ' throws here.
        varGSerieNFCe = lblCaixaCod.Text * 1

        If Config_VeltaTia("Caixa-SequenciaDiaria", "0", False, False, "*", "") = "0" Then
            chkSequencia.Visible = False
            txtSequencia.Visible = False
        End If

        ' Without access the form closes and Exit Sub skips the rest of Load, including the final
        ' PerformClick.
        If Usuario_Acesso("CaixaFechamentoDiario", 1, varSNO.S, "") = False Then
            Me.Close()
            Exit Sub
        Else
            Procura_Caixa()
            lblCodCaixaDest.Text = Config_VeltaTia("DC-CaixaAdmPadrao", "010", False, False, "*", "")
            Procura_CaixaDest()
            Carrega_Itens()
        End If

        If Usuario_Acesso("CaixaPDVTotais", 1, varSNO.N, "") = False Then
            pnlTotais.Visible = False
            lblDiferenca.Visible = False
            cmdDetalhar.Visible = False
            cmdImprimir.Visible = False
        End If
        If Usuario_Acesso("CaixaQuebra", 1, varSNO.N, "") = False Then
            cmdTransferencias.Visible = False
        End If
        ' The config string is converted to Boolean, so "0" hides the panel and "1" shows it.
        pnlCotacoes.Visible = Config_VeltaTia("Caixa-CotacaoMoedas", "0", False, False, "*", "")
        If pnlCotacoes.Visible = True Then
            ' Any error while reading quotes, such as a missing quote row, is discarded so the
            ' form still opens.
            Try
                Le_Cotacoes()
            Catch ex As Exception

            End Try
        End If

        ' Starts in withdrawal mode, which reloads the items with TipoES 'S'.
        cmdRetirada.PerformClick()
    End Sub

    Private Sub Carrega_Itens()
        Dim varComando As String = "Select * from caixa_fditens "

        ' The mode is detected from the label text, so the text set in cmdRetirada_Click must keep
        ' containing "Retirada de caixa"; any other text loads entry items ('E').
        If InStr(LblTipoES.Text, "Retirada de caixa", CompareMethod.Binary) Then
            varComando = varComando & " Where TipoES = 'S';"
        Else
            varComando = varComando & " Where TipoES = 'E';"
        End If

        Dim DAplicacao As New MySqlDataAdapter(varComando, ADOCom)
        Dim DTabela As New DataTable
        DAplicacao.Fill(DTabela)
        ' The long run of spaces separates the description from the ◘ marker and Id, so the entry
        ' starts with the readable description.
        Dim varTit As String = "                                                                                                                                    ◘"

        cboItensRet.Items.Clear()
        For J = 0 To DTabela.Rows.Count - 1
            ' Description "Sangria" with Id 7 becomes "Sangria", then the spaces, then "◘7".
            cboItensRet.Items.Add(DTabela.Rows(J).Item("Descricao").ToString & varTit & DTabela.Rows(J).Item("Id").ToString)
        Next
        If cboItensRet.Items.Count > 0 Then
            cboItensRet.Visible = True
        Else
            cboItensRet.Visible = False
        End If
    End Sub

    Private Sub Grava_AutoItem()
        ' Takes up to 100 characters after the first ◘, so "...◘7" yields "7". Without a marker
        ' InStr returns 0, Mid starts at 1 and the whole text is used as the Id.
        Dim varID As String = Mid(cboItensRet.Text, InStr(cboItensRet.Text, "◘", CompareMethod.Binary) + 1, 100)
        ' Only 'S' items are looked up, whatever the current mode.
        Dim varComando As String = "Select * from caixa_fditens Where TipoES = 'S' and Id = @Id;"
        Dim ADados As New MySqlDataAdapter(varComando, ADOCom)
        ADados.SelectCommand.Parameters.AddWithValue("@Id", varID)
        Dim Tb1 As New DataTable

        ADados.Fill(Tb1)
        If Tb1.Rows.Count > 0 Then
            ' Non-numeric value text throws here, before anything is recorded.
            Dim varValor As Double = txtValor.Text * 1

            ' The entry ('E', type "TE") goes onto the destination register first. The payable is
            ' then created and the outflow ('S') is recorded with the payable's key in its "CPg-"
            ' reference.
            Caixa_Demonstrativo("FD", Date.Now, Tb1.Rows(0).Item("CaixaDestino").ToString, "E", "", "", "", "Transferência do Caixa : " & lblCaixaDescricao.Text, txtValor.Text, "TE", "", "")

            Dim varSerie As String = ""
            Dim varPart As String = Tb1.Rows(0).Item("CodigoParticipante").ToString
            Dim varDoc As String = "-> " & cboItensRet.Text
            Dim varPC As String = Tb1.Rows(0).Item("PlanoContas").ToString
            Dim varComp As String = txtMotivo.Text
            Dim varIdChave As String = Grava_CP(Tb1.Rows(0).Item("CodigoParticipante").ToString, Tb1.Rows(0).Item("PlanoContas").ToString)
            Caixa_Demonstrativo("CPg-" & varIdChave, Date.Now, Tb1.Rows(0).Item("CaixaDestino").ToString, "S", varPart, varDoc, varSerie, varComp, varValor, varPC, "", "")
        End If
    End Sub

    Private Function Grava_CP(ByVal varCodParticipante As String, ByVal varCodPC As String) As String
        Dim varValor As Double = txtValor.Text * 1
        Dim Rnd As New Random
        ' The key joins the date, the time, the unpadded milliseconds and a random 0–998, so its
        ' length varies.
        Dim varIdCP As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & Rnd.Next(0, 999)
        ' Only the row added below is inserted by Update; the select also gives
        ' MySqlCommandBuilder the columns it uses to build the insert command.
        Dim varComando As String = "Select * from Contas_RP Where Id_Chave = 'NovoNovoNovo';"
        Dim ADados As New MySqlDataAdapter(varComando, ADOCom)
        Dim Tb1 As New DataTable
        Dim wAddCP As DataRow
        Dim varCmd As New MySqlCommandBuilder(ADados)
        ADados.Fill(Tb1)

        ' *** Addiciona  E sempre
        wAddCP = Tb1.NewRow
        Tb1.Rows.Add(wAddCP)
        ' The key is rebuilt with the same pattern just before it is stored in the new row.
        varIdCP = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & Rnd.Next(0, 999)
        wAddCP.Item("Id_Chave") = varIdCP
        wAddCP.Item("Cabin_Loja") = varVG_Empresa.CodigoLoja
        wAddCP.Item("CodigoParticipante") = varCodParticipante
        wAddCP.Item("DataFaturaIND") = Format(Date.Now, "yyyyMMdd")
        wAddCP.Item("DataFaturamento") = Date.Now
        wAddCP.Item("TipoOC") = "C"
        wAddCP.Item("TipoRP") = "P"
        wAddCP.Item("Id_Referencia") = "" ' p/Evitar Geraca de servico
        wAddCP.Item("NumeroDocumento") = ""
        wAddCP.Item("TipoCobranca") = ""
        wAddCP.Item("NumeroFaturaBco") = ""
        wAddCP.Item("Vencimento") = Format(Date.Now, "yyyy-MM-dd")
        wAddCP.Item("Situacao") = "90"
        wAddCP.Item("ValorParcela") = varValor
        ' The payable is created with the received value equal to its amount and today as its
        ' payment date.
        wAddCP.Item("ValorRecebido") = varValor
        wAddCP.Item("DataPagamento") = Format(Date.Now, "yyyy-MM-dd")
        wAddCP.Item("Observacao") = txtMotivo.Text
        wAddCP.Item("CPlanoContas") = varCodPC

        '------------------------------------------------------------------ GRAVA TABELA
        varCmd.GetUpdateCommand()
        ' The builder's insert command writes the added row; the fetched rows are left unchanged.
        ADados.Update(Tb1)
        ' *** Retorna Id_Chave
        Grava_CP = BD_Id_Chave("Contas_RP", varIdCP)
    End Function

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub Limpa_Tela()
        lblID.Text = ""
        LimpaForm(Me, True, True, True, True)
    End Sub

    Private Sub cmdRetirada_Click(sender As Object, e As EventArgs) Handles cmdRetirada.Click
        ' Each mode button hides itself and shows the other, then reloads the items for the newly
        ' chosen mode.
        pnES.Visible = True
        LblTipoES.Text = "Retirada de caixa - Transferência"
        LblTitCaixaOD.Text = "Caixa destino"
        LblTipoES.ForeColor = Color.Red
        cmdEntrar.Visible = True
        cmdRetirada.Visible = False
        Carrega_Itens()
    End Sub

    Private Sub cmdEntrar_Click(sender As Object, e As EventArgs) Handles cmdEntrar.Click
        pnES.Visible = True
        LblTipoES.Text = "Entrada de valor no caixa"
        LblTitCaixaOD.Text = "Caixa origem"
        LblTipoES.ForeColor = Color.Green
        cmdEntrar.Visible = False
        cmdRetirada.Visible = True
        Carrega_Itens()
    End Sub

    Private Sub Le_Cotacoes()
        Dim db As New cBancoDados(CType(Nothing, MySqlConnection))
        Dim rw As DataRow

        ' Only quotes dated after the start of today qualify, newest first. The value is
        ' reformatted to four decimals, so "0.2" shows "0.2000".
        rw = db.FindRow("cotacoes", "Moeda = 'Peso' and DataCotacao > '" & Format(Now, "yyyy-MM-dd") & "' Order by DataCotacao Desc")
        txtPeso.Text = Format(rw("Valor").ToString * 1, "0.0000")

        rw = db.FindRow("cotacoes", "Moeda = 'Dolar' and DataCotacao > '" & Format(Now, "yyyy-MM-dd") & "' Order by DataCotacao Desc")
        txtDolar.Text = FormatMoeda(rw("Valor").ToString, "")
    End Sub

    Private Sub Grava_Cotacoes()
        Dim db As New cBancoDados(CType(Nothing, MySqlConnection))
        Dim rw As DataRow

        ' The peso result is kept in varPesoOk before db is reused for the dollar row.
        rw = db.FindRow("cotacoes", "Id = 'New'")
        rw("DataCotacao") = Date.Now
        rw("Moeda") = "Peso"
        rw("Valor") = txtPeso.Text
        Dim varPesoOk As Boolean = db.UpdateRow()

        rw = db.FindRow("cotacoes", "Id = 'New'")
        rw("DataCotacao") = Date.Now
        rw("Moeda") = "Dolar"
        rw("Valor") = txtDolar.Text
        ' Both writes decide the message shown.
        If db.UpdateRow And varPesoOk Then
            MsgBox("Cotações atualizadas.", MsgBoxStyle.Information, "Aviso")
        Else
            MsgBox("Erro ao atualizar cotação", MsgBoxStyle.Critical, "Erro")
        End If
    End Sub

End Class
