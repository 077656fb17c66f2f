' Sets up a sales-and-goals screen and fills its controls. On load it styles the tabs, date
' pickers, labels and grids, applies the settings that decide which vendor controls show, and then
' runs the access check, disposing the form when that check fails. Activation snaps the form to a
' fixed width and a place relative to f_Principal, and dragging the title bar moves it.
' Monta_Calendario rebuilds grdCalendar for the month picked in cmdMesAno. Procura_Registro
' rebuilds tvGrupo from the produtos_grupos table, nesting each dotted code under its parent code.
Imports MySql.Data.MySqlClient
Imports System
Imports System.DBNull
Imports Bunifu
Imports BunifuAnimatorNS
Imports System.Management
Imports System.Media

Partial Public Class f_VendaMetas
    Inherits System.Windows.Forms.Form

    Private varMouseX, varMouseY As Single

    Private Sub cmdMinimizar_Click(sender As Object, e As System.EventArgs) Handles cmdMinimizar.Click
    End Sub

    ''' <summary>
    ''' Drags the form by its title bar. While no button is held, the pointer position is stored in
    ''' varMouseX and varMouseY. Once a button is held, the form moves by the distance from that
    ''' stored point.
    ''' </summary>
    Private Sub barTitulo_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles barTitulo.MouseMove
        If e.Button = Windows.Forms.MouseButtons.None Then 'se nao foi clicado o mouse pegamos as coordenadas deste ponto
            varMouseX = e.X
            varMouseY = e.Y
        Else 'se o mouse foi clicado entao podemos mover o form
            ' After the form moves, the pointer is back near the stored point in client
            ' coordinates, so each event adds only the new movement. For example, with a stored X
            ' of 10 and the pointer at 25, Left grows by 15.
            Me.Left = Me.Left + (e.X - varMouseX)
            Me.Top = Me.Top + (e.Y - varMouseY)
        End If
    End Sub

    Private Sub f_VendaMetas_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated

        ' Layout is reapplied only when varShow is set or the width has drifted from 1350.
        ' Clearing varShow stops later activations from moving the form again unless the width
        ' changed. For example, a main form 900 high gives this form a height of 720.
        If varShow Or Me.Width <> 1350 Then
            varShow = False
            Me.Width = 1350
            Me.Top = f_Principal.Top + 150
            Me.Left = f_Principal.Left + 10
            Me.Height = f_Principal.Height - 180
        End If

        ' The scroll position returns to the top on every activation, not only when the layout is
        ' reapplied.
        Panel1.AutoScrollPosition = New System.Drawing.Point(0, 0)

    End Sub

    Private Sub f_VendaMetas_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' A form-level KeyPress arrives here only when KeyPreview is on. Enter then moves focus
        ' forward through tab-stop controls, including nested ones, wrapping at the end. Handled
        ' stops the key from reaching the focused control.
        If e.KeyChar = ChrW(Keys.Return) Then
            Dim CurrentControl As Control = CType(sender, Control)
            CurrentControl.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If

        If e.KeyChar = ChrW(Keys.Escape) Then
        End If
    End Sub

    Private Sub f_VendaMetas_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        FuncoesForm.Skin_Form(Me, 12)

        ' Tab headers are shrunk to 1 pixel, so tabs are switched from code rather than by
        ' clicking.
        Tab1.ItemSize = New Size(1, 1)
        tabVd.ItemSize = New Size(1, 1)
        ' The start date defaults to 15 days before today.
        cmdDataIni.Value = Date.Now.AddDays(-15)

        Configura_Sistema()

        ToolTip1.SetToolTip(cmdCalendario, "Vendas por mês")
        ToolTip1.SetToolTip(cmdGrupos, "Vendas por grupo")

        ' A custom format with ShowUpDown makes this picker a month/year spinner, and
        ' Monta_Calendario reads its month and year.
        cmdMesAno.Format = DateTimePickerFormat.Custom
        cmdMesAno.CustomFormat = "MMMM/yyyy"
        cmdMesAno.ShowUpDown = True

        cmdAnoMesV.Format = DateTimePickerFormat.Custom
        cmdAnoMesV.CustomFormat = "MMMM/yyyy"
        cmdAnoMesV.ShowUpDown = True

        LblTotGrupo.ForeColor = Color.Gray
        LblTotPgto.ForeColor = Color.Gray
        LblTotVend.ForeColor = Color.Gray
        LblTotalCusto.ForeColor = Color.Black
        LblTotalVenda.ForeColor = Color.Black

        'cascateia o grid metaMensal
        grd1.BackgroundColor = BackColor
        ' Each grid below gets the same base styling so it blends into the form background with
        ' gray text. Some grids also restyle their headers and selection colours.
        grd1.DefaultCellStyle.BackColor = BackColor
        grd1.DefaultCellStyle.ForeColor = Color.Gray
        grd1.DefaultCellStyle.SelectionForeColor = Color.Gray
        grd1.AlternatingRowsDefaultCellStyle.BackColor = BackColor
        grd1.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal

        'cascateia o grid metas
        grd2.BackgroundColor = BackColor
        grd2.DefaultCellStyle.BackColor = BackColor
        grd2.DefaultCellStyle.ForeColor = Color.Gray
        grd2.DefaultCellStyle.SelectionForeColor = Color.Gray
        grd2.AlternatingRowsDefaultCellStyle.BackColor = BackColor
        grd2.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal

        'cascateia o grid metaMensal
        grd3.BackgroundColor = BackColor
        grd3.DefaultCellStyle.BackColor = BackColor
        grd3.DefaultCellStyle.ForeColor = Color.Gray
        grd3.DefaultCellStyle.SelectionForeColor = Color.Gray
        grd3.AlternatingRowsDefaultCellStyle.BackColor = BackColor
        grd3.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal

        'cascateia o grid pgto
        grdpG.BackgroundColor = BackColor
        grdpG.DefaultCellStyle.BackColor = BackColor
        grdpG.DefaultCellStyle.ForeColor = Color.Gray
        grdpG.DefaultCellStyle.SelectionForeColor = Color.Gray
        grdpG.AlternatingRowsDefaultCellStyle.BackColor = BackColor
        grdpG.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal

        'cascateia o grid meta Comissao
        grdComissao.BackgroundColor = BackColor
        grdComissao.DefaultCellStyle.BackColor = BackColor
        grdComissao.DefaultCellStyle.ForeColor = Color.Gray
        grdComissao.DefaultCellStyle.SelectionForeColor = Color.Gray
        grdComissao.AlternatingRowsDefaultCellStyle.BackColor = BackColor
        grdComissao.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        grdComissao.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(190, 175, 150)
        grdComissao.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(215, 205, 190)
        grdComissao.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        grdComissao.ColumnHeadersDefaultCellStyle.BackColor = BackColor
        grdComissao.ColumnHeadersDefaultCellStyle.ForeColor = Label18.ForeColor
        grdComissao.ColumnHeadersDefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)
        grdComissao.ColumnHeadersDefaultCellStyle.SelectionBackColor = BackColor

        'cascateia o grid meta Detalhe
        grdDet.BackgroundColor = BackColor
        grdDet.DefaultCellStyle.BackColor = BackColor
        grdDet.DefaultCellStyle.ForeColor = Color.Gray
        grdDet.DefaultCellStyle.SelectionForeColor = Color.Gray
        grdDet.AlternatingRowsDefaultCellStyle.BackColor = BackColor
        grdDet.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        grdDet.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(190, 175, 150)
        grdDet.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(215, 205, 190)
        grdDet.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        grdDet.ColumnHeadersDefaultCellStyle.BackColor = BackColor
        grdDet.ColumnHeadersDefaultCellStyle.ForeColor = Label18.ForeColor
        grdDet.ColumnHeadersDefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)
        grdDet.ColumnHeadersDefaultCellStyle.SelectionBackColor = BackColor


        'cascateia o grid VGrupos
        grdVGrupos.BackgroundColor = BackColor
        grdVGrupos.DefaultCellStyle.BackColor = BackColor
        grdVGrupos.DefaultCellStyle.ForeColor = Color.Gray
        grdVGrupos.DefaultCellStyle.SelectionForeColor = Color.Gray
        grdVGrupos.AlternatingRowsDefaultCellStyle.BackColor = BackColor
        grdVGrupos.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        grdVGrupos.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        grdVGrupos.ColumnHeadersDefaultCellStyle.BackColor = BackColor
        grdVGrupos.ColumnHeadersDefaultCellStyle.ForeColor = Label18.ForeColor
        grdVGrupos.ColumnHeadersDefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)
        grdVGrupos.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(215, 205, 190)


        'cascateia o grid grdProd2
        grdProd2.BackgroundColor = BackColor
        grdProd2.DefaultCellStyle.BackColor = BackColor
        grdProd2.DefaultCellStyle.ForeColor = Color.Gray
        grdProd2.DefaultCellStyle.SelectionForeColor = Color.Gray
        grdProd2.AlternatingRowsDefaultCellStyle.BackColor = BackColor
        grdProd2.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        grdProd2.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        grdProd2.ColumnHeadersDefaultCellStyle.BackColor = BackColor
        grdProd2.ColumnHeadersDefaultCellStyle.ForeColor = Label18.ForeColor
        grdProd2.ColumnHeadersDefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)
        grdProd2.ColumnHeadersDefaultCellStyle.SelectionBackColor = BackColor
        grdProd2.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(215, 205, 190)

        'cascateia o grid grdProd
        grdProd.BackgroundColor = BackColor
        grdProd.DefaultCellStyle.BackColor = BackColor
        grdProd.DefaultCellStyle.ForeColor = Color.Gray
        grdProd.DefaultCellStyle.SelectionForeColor = Color.Gray
        grdProd.AlternatingRowsDefaultCellStyle.BackColor = BackColor
        grdProd.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        grdProd.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        grdProd.ColumnHeadersDefaultCellStyle.BackColor = BackColor
        grdProd.ColumnHeadersDefaultCellStyle.ForeColor = Label18.ForeColor
        grdProd.ColumnHeadersDefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)
        grdProd.ColumnHeadersDefaultCellStyle.SelectionBackColor = BackColor
        grdProd.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(215, 205, 190)


        ' The access check runs last, after all styling. When Usuario_Acesso returns False, the
        ' form is disposed from inside its own Load handler.
        Dim NomeRotina As String = "ConsultaVendas"
        Dim varNivel As Integer = 1
        If Not AFuncoes.Usuario_Acesso(NomeRotina, varNivel, AFuncoes.varSNO.S, "") Then
            Dispose()
        End If

    End Sub

    Private Sub Configura_Sistema()

        Select Case f_Sobre.lblPadraoBD.Text
            Case "nfe"

        End Select

        If f_Sobre.lblPadraoBD.Text <> "silver" And f_Sobre.lblPadraoBD.Text <> "gold" Then


        End If

        ' cmdVendedores is only ever made visible here, for the silver and gold database profiles
        ' when the VendaMostraVendedor setting returns "1". Otherwise it keeps whatever visibility
        ' the designer gave it.
        If f_Sobre.lblPadraoBD.Text = "silver" Or f_Sobre.lblPadraoBD.Text = "gold" Then
            If BancoDados.Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "") = "1" Then
                cmdVendedores.Visible = True
            End If
        End If

        ' This block runs after the silver/gold check, so the prime version hides the vendor
        ' button even when that check has just shown it.
        If varSistemaVersao = "prime" Then

            cmdVendedores.Visible = False
            LblTotVend.Visible = False
            grd3.Visible = False
            Chart4.Visible = False
            Label5.Visible = False

        End If
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As System.EventArgs) Handles cmdSair.Click
        ' The form closes through a fade effect rather than a direct Close call.
        FuncoesForm.Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub Limpa_Tela()
        FuncoesForm.LimpaForm(Me, True, True, True, True)
    End Sub

    Private Sub Monta_Calendario()

        Dim varDate As String
        Dim varDia As String
        Dim varPrimeiro As String
        Dim Dcoluna As DataGridViewColumn

        'limpa grid
        grdCalendar.Rows.Clear()
        grdCalendar.Columns.Clear()


        Dim Dia As Integer
        ' Columns 0 to 6 run from Sunday to Saturday, matching the DayOfWeek values (Sunday = 0),
        ' so a date's DayOfWeek can be used directly as a cell index. Column 7 is the wider weekly
        ' column.
        For Dia = 1 To 8
            Dcoluna = New DataGridViewTextBoxColumn
            Dcoluna.Width = 100
            Select Case Dia
                Case 1
                    varDia = "Domingo"
                Case 2
                    varDia = "Segunda"
                Case 3
                    varDia = "Terça"
                Case 4
                    varDia = "Quarta"
                Case 5
                    varDia = "Quinta"
                Case 6
                    varDia = "Sexta"
                Case 7
                    varDia = "Sábado"
                Case 8
                    varDia = "Semana"
                    Dcoluna.Width = 140
            End Select
            Dcoluna.HeaderText = varDia
            grdCalendar.Columns.Add(Dcoluna)
        Next

        varPrimeiro = "Primeiro"
        ' DoEvents processes pending window messages, so the rebuilt headers can paint before the
        ' rows are filled.
        Application.DoEvents()

        For Dia = 1 To 31
            ' The date text is built as day/MM/yyyy and parsed with the current culture. Day
            ' numbers past the month's end fail IsDate and end the loop; in a 30-day month, day 31
            ' exits.
            varDate = Dia & Format(cmdMesAno.Value, "/MM/yyyy")
            If IsDate(varDate) Then
                ' Each week uses a pair of rows: the upper row holds the day numbers and the lower
                ' row is a 40-pixel white area. A new pair starts on each Sunday and on the
                ' month's first day, whatever weekday that is.
                If CDate(varDate).DayOfWeek = DayOfWeek.Sunday Or varPrimeiro = "Primeiro" Then
                    grdCalendar.Rows.Add(" ")
                    grdCalendar.Rows.Add(" ")
                    varPrimeiro = ""
                End If
                ' Rows.Count - 2 is the upper row of the current week's pair, and Rows.Count - 1
                ' is the lower row.
                grdCalendar.Rows(grdCalendar.Rows.Count - 2).Cells(CDate(varDate).DayOfWeek).Value = Dia
                grdCalendar.Rows(grdCalendar.Rows.Count - 1).Height = 40
                grdCalendar.Rows(grdCalendar.Rows.Count - 1).Cells(CDate(varDate).DayOfWeek).Style.BackColor = Color.White
                grdCalendar.Rows(grdCalendar.Rows.Count - 1).Cells(7).Style.BackColor = Color.White
            Else
                Exit For
            End If
        Next Dia

        ' The grid height is 24 for the header plus the sum of all row heights, so no scrolling is
        ' needed. For example, five weeks with 22-pixel upper rows give 24 + 5 × (22 + 40) = 334.
        grdCalendar.Height = 24
        Dim dI As Integer
        For dI = 0 To grdCalendar.Rows.Count - 1
            grdCalendar.Height += grdCalendar.Rows(dI).Height
        Next

        grdCalendar.AllowUserToOrderColumns = True


    End Sub

    Private Sub picIcone_Click(sender As System.Object, e As System.EventArgs) Handles picIcone.Click

    End Sub

    Public Sub Procura_Registro()

        ' The prime version skips the group tree completely and leaves tvGrupo as it was.
        If varSistemaVersao = "prime" Then
            Exit Sub
        End If

        ' The tree is hidden while it is rebuilt and shown again only after a full pass.
        tvGrupo.Visible = False

        Me.tvGrupo.Nodes.Clear()

        Dim strSql As String
        ' Ordering by Codigo places a parent code such as "01" before its children such as
        ' "01.01", so each parent node already exists when a child arrives.
        strSql = "Select * from produtos_grupos Where Codigo <> 'GP' order by Codigo;"

        Dim daProd As New MySql.Data.MySqlClient.MySqlDataAdapter(strSql, ADOCom)
        Dim dbProd As New DataTable
        daProd.Fill(dbProd)

        Dim strIDpai As String
        Dim vNode() As TreeNode
        For iR As Integer = 0 To dbProd.Rows.Count - 1

            strIDpai = dbProd.Rows(iR).Item("Codigo").ToString

            If InStr(strIDpai, ".") <> 0 Then

                ' The parent code is found by dropping the last three characters. For example,
                ' "01.02" gives "01", and "01.02.03" gives "01.02".
                strIDpai = Mid(strIDpai, 1, Len(strIDpai) - 3)

                ' Find searches every level by node key, and the key is the group code.
                vNode = Me.tvGrupo.Nodes.Find(strIDpai, True)

                ' When no parent node is found, indexing vNode(0) throws. The error is shown and
                ' loading stops, which leaves tvGrupo hidden with only the nodes added so far.
                Try
                    Me.tvGrupo.SelectedNode = vNode(0)
                Catch ex As Exception
                    MsgBox("Erro ao carregar grupos : " & strIDpai, MsgBoxStyle.Critical, "Aviso de erro")
                    Exit Sub
                End Try

                Me.tvGrupo.SelectedNode.Nodes.Add(dbProd.Rows(iR).Item("Codigo").ToString,
                                                 dbProd.Rows(iR).Item("Descricao").ToString)

                ' The new child is looked up again by its own code so it can be selected and
                ' checked.
                strIDpai = dbProd.Rows(iR).Item("Codigo").ToString
                vNode = Me.tvGrupo.Nodes.Find(strIDpai, True)
                Me.tvGrupo.SelectedNode = vNode(0)
                Me.tvGrupo.SelectedNode.Checked = True
            Else
                ' Codes without a dot become top-level nodes, shown in bold and checked.
                Me.tvGrupo.Nodes.Add(dbProd.Rows(iR).Item("Codigo").ToString,
                          dbProd.Rows(iR).Item("Descricao").ToString)

                vNode = Me.tvGrupo.Nodes.Find(dbProd.Rows(iR).Item("Codigo").ToString, True)
                Me.tvGrupo.SelectedNode = vNode(0)
                Me.tvGrupo.SelectedNode.NodeFont = New System.Drawing.Font("Segoe UI", 10, FontStyle.Bold)
                Me.tvGrupo.SelectedNode.Checked = True
            End If

        Next

        ' Every level starts collapsed once the tree is complete.
        Me.tvGrupo.CollapseAll()

        tvGrupo.Visible = True

    End Sub

End Class
