<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_vendaConsPg
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_vendaConsPg))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.cmdMinimizar = New PN_BotaoFlat()
        Me.cmdSair = New PN_BotaoFlat()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.Tab1 = New PN_Tab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnDetalhesCP = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.btnDetalhesCB = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.btnDetalhesP = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.BunifuCards3 = New Bunifu.Framework.UI.BunifuCards()
        Me.wbCartaoP = New System.Windows.Forms.WebBrowser()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCartoesP = New System.Windows.Forms.Label()
        Me.lblCartoesB = New System.Windows.Forms.Label()
        Me.lblTotalCB = New System.Windows.Forms.Label()
        Me.grdCartaoPagamentos = New System.Windows.Forms.DataGridView()
        Me.DescricaoP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CartoesTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdCartaoBandeiras = New System.Windows.Forms.DataGridView()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.varTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Origem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BunifuCards2 = New Bunifu.Framework.UI.BunifuCards()
        Me.wbCartaoB = New System.Windows.Forms.WebBrowser()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTotalP = New System.Windows.Forms.Label()
        Me.lblFormasP = New System.Windows.Forms.Label()
        Me.grdPagamento = New System.Windows.Forms.DataGridView()
        Me.DP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrigemPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BunifuCards1 = New Bunifu.Framework.UI.BunifuCards()
        Me.wbPagamentos = New System.Windows.Forms.WebBrowser()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpResumos = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnPesquisa = New PN_BotaoFlat()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnResumos = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.panelespaco = New System.Windows.Forms.Panel()
        Me.cbxDetalhes = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnPesquisaDetalhada = New PN_BotaoFlat()
        Me.wbDetalhes = New System.Windows.Forms.WebBrowser()
        Me.dtpDetalhes = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grdVendas = New System.Windows.Forms.DataGridView()
        Me.DescricaoPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.barTitulo.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.BunifuCards3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.grdCartaoPagamentos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCartaoBandeiras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BunifuCards2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.grdPagamento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BunifuCards1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.grdVendas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.cmdMinimizar)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Margin = New System.Windows.Forms.Padding(2)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(1270, 59)
        Me.barTitulo.TabIndex = 103
        '
        'picIcone
        '
        Me.picIcone.Image = My.Resources.Resources.Caixa
        Me.picIcone.Location = New System.Drawing.Point(12, 10)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.Size = New System.Drawing.Size(43, 40)
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcone.TabIndex = 175
        Me.picIcone.TabStop = False
        '
        'cmdMinimizar
        '
        Me.cmdMinimizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMinimizar.BackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.cmdMinimizar.FlatAppearance.BorderSize = 0
        Me.cmdMinimizar.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.cmdMinimizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdMinimizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMinimizar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.cmdMinimizar.Image = CType(resources.GetObject("cmdMinimizar.Image"), System.Drawing.Image)
        Me.cmdMinimizar.Location = New System.Drawing.Point(1170, 5)
        Me.cmdMinimizar.Name = "cmdMinimizar"
        Me.cmdMinimizar.PN_ImageOff = My.Resources.Resources.Seta_Cima_B
        Me.cmdMinimizar.PN_ImageOn = My.Resources.Resources.Seta_Cima_P
        Me.cmdMinimizar.Size = New System.Drawing.Size(43, 43)
        Me.cmdMinimizar.TabIndex = 171
        Me.cmdMinimizar.UseVisualStyleBackColor = False
        Me.cmdMinimizar.Visible = False
        '
        'cmdSair
        '
        Me.cmdSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.ForeColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.cmdSair.Image = CType(resources.GetObject("cmdSair.Image"), System.Drawing.Image)
        Me.cmdSair.Location = New System.Drawing.Point(1219, 6)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(63, 5)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(501, 50)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "Fechamento Mensal do Caixa"
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 591)
        Me.barRodape.Margin = New System.Windows.Forms.Padding(2)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(1270, 23)
        Me.barRodape.TabIndex = 215
        '
        'Tab1
        '
        Me.Tab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.Tab1.Controls.Add(Me.TabPage1)
        Me.Tab1.Controls.Add(Me.TabPage2)
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Location = New System.Drawing.Point(0, 59)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.SelectedIndex = 0
        Me.Tab1.Size = New System.Drawing.Size(1270, 532)
        Me.Tab1.TabIndex = 247
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.btnDetalhesCP)
        Me.TabPage1.Controls.Add(Me.btnDetalhesCB)
        Me.TabPage1.Controls.Add(Me.btnDetalhesP)
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.BunifuCards3)
        Me.TabPage1.Controls.Add(Me.lblCartoesP)
        Me.TabPage1.Controls.Add(Me.lblCartoesB)
        Me.TabPage1.Controls.Add(Me.lblTotalCB)
        Me.TabPage1.Controls.Add(Me.grdCartaoPagamentos)
        Me.TabPage1.Controls.Add(Me.grdCartaoBandeiras)
        Me.TabPage1.Controls.Add(Me.BunifuCards2)
        Me.TabPage1.Controls.Add(Me.lblTotalP)
        Me.TabPage1.Controls.Add(Me.lblFormasP)
        Me.TabPage1.Controls.Add(Me.grdPagamento)
        Me.TabPage1.Controls.Add(Me.BunifuCards1)
        Me.TabPage1.Controls.Add(Me.dtpResumos)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.btnPesquisa)
        Me.TabPage1.Location = New System.Drawing.Point(0, -4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1270, 519)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "TabPage1"
        '
        'btnDetalhesCP
        '
        Me.btnDetalhesCP.Activecolor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnDetalhesCP.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnDetalhesCP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDetalhesCP.BorderRadius = 5
        Me.btnDetalhesCP.ButtonText = "Ver Detalhes"
        Me.btnDetalhesCP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDetalhesCP.DisabledColor = System.Drawing.Color.Gray
        Me.btnDetalhesCP.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDetalhesCP.Iconcolor = System.Drawing.Color.Transparent
        Me.btnDetalhesCP.Iconimage = Nothing
        Me.btnDetalhesCP.Iconimage_right = Nothing
        Me.btnDetalhesCP.Iconimage_right_Selected = Nothing
        Me.btnDetalhesCP.Iconimage_Selected = Nothing
        Me.btnDetalhesCP.IconMarginLeft = 0
        Me.btnDetalhesCP.IconMarginRight = 0
        Me.btnDetalhesCP.IconRightVisible = False
        Me.btnDetalhesCP.IconRightZoom = 0R
        Me.btnDetalhesCP.IconVisible = False
        Me.btnDetalhesCP.IconZoom = 90.0R
        Me.btnDetalhesCP.IsTab = False
        Me.btnDetalhesCP.Location = New System.Drawing.Point(445, 848)
        Me.btnDetalhesCP.Name = "btnDetalhesCP"
        Me.btnDetalhesCP.Normalcolor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnDetalhesCP.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.btnDetalhesCP.OnHoverTextColor = System.Drawing.Color.White
        Me.btnDetalhesCP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDetalhesCP.selected = False
        Me.btnDetalhesCP.Size = New System.Drawing.Size(148, 32)
        Me.btnDetalhesCP.TabIndex = 316
        Me.btnDetalhesCP.Text = "Ver Detalhes"
        Me.btnDetalhesCP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDetalhesCP.Textcolor = System.Drawing.Color.White
        Me.btnDetalhesCP.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'btnDetalhesCB
        '
        Me.btnDetalhesCB.Activecolor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnDetalhesCB.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnDetalhesCB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDetalhesCB.BorderRadius = 5
        Me.btnDetalhesCB.ButtonText = "Ver Detalhes"
        Me.btnDetalhesCB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDetalhesCB.DisabledColor = System.Drawing.Color.Gray
        Me.btnDetalhesCB.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDetalhesCB.Iconcolor = System.Drawing.Color.Transparent
        Me.btnDetalhesCB.Iconimage = Nothing
        Me.btnDetalhesCB.Iconimage_right = Nothing
        Me.btnDetalhesCB.Iconimage_right_Selected = Nothing
        Me.btnDetalhesCB.Iconimage_Selected = Nothing
        Me.btnDetalhesCB.IconMarginLeft = 0
        Me.btnDetalhesCB.IconMarginRight = 0
        Me.btnDetalhesCB.IconRightVisible = False
        Me.btnDetalhesCB.IconRightZoom = 0R
        Me.btnDetalhesCB.IconVisible = False
        Me.btnDetalhesCB.IconZoom = 90.0R
        Me.btnDetalhesCB.IsTab = False
        Me.btnDetalhesCB.Location = New System.Drawing.Point(147, 848)
        Me.btnDetalhesCB.Name = "btnDetalhesCB"
        Me.btnDetalhesCB.Normalcolor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnDetalhesCB.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.btnDetalhesCB.OnHoverTextColor = System.Drawing.Color.White
        Me.btnDetalhesCB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDetalhesCB.selected = False
        Me.btnDetalhesCB.Size = New System.Drawing.Size(148, 32)
        Me.btnDetalhesCB.TabIndex = 315
        Me.btnDetalhesCB.Text = "Ver Detalhes"
        Me.btnDetalhesCB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDetalhesCB.Textcolor = System.Drawing.Color.White
        Me.btnDetalhesCB.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'btnDetalhesP
        '
        Me.btnDetalhesP.Activecolor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnDetalhesP.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnDetalhesP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDetalhesP.BorderRadius = 5
        Me.btnDetalhesP.ButtonText = "Ver Detalhes"
        Me.btnDetalhesP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDetalhesP.DisabledColor = System.Drawing.Color.Gray
        Me.btnDetalhesP.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDetalhesP.Iconcolor = System.Drawing.Color.Transparent
        Me.btnDetalhesP.Iconimage = Nothing
        Me.btnDetalhesP.Iconimage_right = Nothing
        Me.btnDetalhesP.Iconimage_right_Selected = Nothing
        Me.btnDetalhesP.Iconimage_Selected = Nothing
        Me.btnDetalhesP.IconMarginLeft = 0
        Me.btnDetalhesP.IconMarginRight = 0
        Me.btnDetalhesP.IconRightVisible = False
        Me.btnDetalhesP.IconRightZoom = 0R
        Me.btnDetalhesP.IconVisible = False
        Me.btnDetalhesP.IconZoom = 90.0R
        Me.btnDetalhesP.IsTab = False
        Me.btnDetalhesP.Location = New System.Drawing.Point(295, 375)
        Me.btnDetalhesP.Name = "btnDetalhesP"
        Me.btnDetalhesP.Normalcolor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnDetalhesP.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.btnDetalhesP.OnHoverTextColor = System.Drawing.Color.White
        Me.btnDetalhesP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDetalhesP.selected = False
        Me.btnDetalhesP.Size = New System.Drawing.Size(148, 32)
        Me.btnDetalhesP.TabIndex = 314
        Me.btnDetalhesP.Text = "Ver Detalhes"
        Me.btnDetalhesP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDetalhesP.Textcolor = System.Drawing.Color.White
        Me.btnDetalhesP.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(318, 899)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(200, 36)
        Me.Panel3.TabIndex = 312
        '
        'BunifuCards3
        '
        Me.BunifuCards3.BackColor = System.Drawing.Color.White
        Me.BunifuCards3.BorderRadius = 15
        Me.BunifuCards3.BottomSahddow = False
        Me.BunifuCards3.color = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BunifuCards3.Controls.Add(Me.wbCartaoP)
        Me.BunifuCards3.Controls.Add(Me.Panel6)
        Me.BunifuCards3.LeftSahddow = False
        Me.BunifuCards3.Location = New System.Drawing.Point(394, 432)
        Me.BunifuCards3.Name = "BunifuCards3"
        Me.BunifuCards3.RightSahddow = False
        Me.BunifuCards3.ShadowDepth = 50
        Me.BunifuCards3.Size = New System.Drawing.Size(251, 410)
        Me.BunifuCards3.TabIndex = 304
        '
        'wbCartaoP
        '
        Me.wbCartaoP.Location = New System.Drawing.Point(0, 37)
        Me.wbCartaoP.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbCartaoP.Name = "wbCartaoP"
        Me.wbCartaoP.ScrollBarsEnabled = False
        Me.wbCartaoP.Size = New System.Drawing.Size(251, 373)
        Me.wbCartaoP.TabIndex = 4
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Location = New System.Drawing.Point(0, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(251, 36)
        Me.Panel6.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(241, 30)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Cartões por pagamentos"
        '
        'lblCartoesP
        '
        Me.lblCartoesP.AutoSize = True
        Me.lblCartoesP.BackColor = System.Drawing.Color.Transparent
        Me.lblCartoesP.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCartoesP.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.lblCartoesP.Location = New System.Drawing.Point(719, 432)
        Me.lblCartoesP.Name = "lblCartoesP"
        Me.lblCartoesP.Size = New System.Drawing.Size(228, 25)
        Me.lblCartoesP.TabIndex = 306
        Me.lblCartoesP.Text = "Cartões por pagamentos :"
        '
        'lblCartoesB
        '
        Me.lblCartoesB.AutoSize = True
        Me.lblCartoesB.BackColor = System.Drawing.Color.Transparent
        Me.lblCartoesB.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCartoesB.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.lblCartoesB.Location = New System.Drawing.Point(719, 570)
        Me.lblCartoesB.Name = "lblCartoesB"
        Me.lblCartoesB.Size = New System.Drawing.Size(212, 25)
        Me.lblCartoesB.TabIndex = 307
        Me.lblCartoesB.Text = "Cartões por bandeiras : "
        '
        'lblTotalCB
        '
        Me.lblTotalCB.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalCB.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalCB.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.lblTotalCB.Location = New System.Drawing.Point(1013, 432)
        Me.lblTotalCB.Name = "lblTotalCB"
        Me.lblTotalCB.Size = New System.Drawing.Size(164, 25)
        Me.lblTotalCB.TabIndex = 308
        Me.lblTotalCB.Text = "R$ 0,00"
        Me.lblTotalCB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdCartaoPagamentos
        '
        Me.grdCartaoPagamentos.AllowUserToAddRows = False
        Me.grdCartaoPagamentos.AllowUserToDeleteRows = False
        Me.grdCartaoPagamentos.AllowUserToOrderColumns = True
        Me.grdCartaoPagamentos.AllowUserToResizeColumns = False
        Me.grdCartaoPagamentos.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grdCartaoPagamentos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.grdCartaoPagamentos.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.grdCartaoPagamentos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCartaoPagamentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.grdCartaoPagamentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdCartaoPagamentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DescricaoP, Me.CartoesTotal, Me.DataGridViewTextBoxColumn3})
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdCartaoPagamentos.DefaultCellStyle = DataGridViewCellStyle21
        Me.grdCartaoPagamentos.EnableHeadersVisualStyles = False
        Me.grdCartaoPagamentos.Location = New System.Drawing.Point(755, 460)
        Me.grdCartaoPagamentos.MultiSelect = False
        Me.grdCartaoPagamentos.Name = "grdCartaoPagamentos"
        Me.grdCartaoPagamentos.ReadOnly = True
        Me.grdCartaoPagamentos.RowHeadersVisible = False
        Me.grdCartaoPagamentos.RowTemplate.Height = 24
        Me.grdCartaoPagamentos.Size = New System.Drawing.Size(422, 103)
        Me.grdCartaoPagamentos.TabIndex = 309
        '
        'DescricaoP
        '
        Me.DescricaoP.DataPropertyName = "DescricaoPagamento"
        Me.DescricaoP.Frozen = True
        Me.DescricaoP.HeaderText = "Descrição"
        Me.DescricaoP.Name = "DescricaoP"
        Me.DescricaoP.ReadOnly = True
        Me.DescricaoP.Width = 260
        '
        'CartoesTotal
        '
        Me.CartoesTotal.DataPropertyName = "Total"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "C2"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.CartoesTotal.DefaultCellStyle = DataGridViewCellStyle22
        Me.CartoesTotal.Frozen = True
        Me.CartoesTotal.HeaderText = "Total"
        Me.CartoesTotal.Name = "CartoesTotal"
        Me.CartoesTotal.ReadOnly = True
        Me.CartoesTotal.Width = 140
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "OrigemPagamento"
        Me.DataGridViewTextBoxColumn3.HeaderText = "OrigemPagamento"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'grdCartaoBandeiras
        '
        Me.grdCartaoBandeiras.AllowUserToAddRows = False
        Me.grdCartaoBandeiras.AllowUserToDeleteRows = False
        Me.grdCartaoBandeiras.AllowUserToOrderColumns = True
        Me.grdCartaoBandeiras.AllowUserToResizeColumns = False
        Me.grdCartaoBandeiras.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grdCartaoBandeiras.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdCartaoBandeiras.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.grdCartaoBandeiras.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCartaoBandeiras.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdCartaoBandeiras.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdCartaoBandeiras.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Descricao, Me.varTotal, Me.Origem})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdCartaoBandeiras.DefaultCellStyle = DataGridViewCellStyle9
        Me.grdCartaoBandeiras.EnableHeadersVisualStyles = False
        Me.grdCartaoBandeiras.Location = New System.Drawing.Point(755, 598)
        Me.grdCartaoBandeiras.MultiSelect = False
        Me.grdCartaoBandeiras.Name = "grdCartaoBandeiras"
        Me.grdCartaoBandeiras.ReadOnly = True
        Me.grdCartaoBandeiras.RowHeadersVisible = False
        Me.grdCartaoBandeiras.RowTemplate.Height = 24
        Me.grdCartaoBandeiras.Size = New System.Drawing.Size(422, 284)
        Me.grdCartaoBandeiras.TabIndex = 310
        '
        'Descricao
        '
        Me.Descricao.DataPropertyName = "DescricaoPagamento"
        Me.Descricao.Frozen = True
        Me.Descricao.HeaderText = "Descrição"
        Me.Descricao.Name = "Descricao"
        Me.Descricao.ReadOnly = True
        Me.Descricao.Width = 260
        '
        'varTotal
        '
        Me.varTotal.DataPropertyName = "Total"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "C2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.varTotal.DefaultCellStyle = DataGridViewCellStyle10
        Me.varTotal.Frozen = True
        Me.varTotal.HeaderText = "Total"
        Me.varTotal.Name = "varTotal"
        Me.varTotal.ReadOnly = True
        Me.varTotal.Width = 140
        '
        'Origem
        '
        Me.Origem.DataPropertyName = "OrigemPagamento"
        Me.Origem.HeaderText = "OrigemPagamento"
        Me.Origem.Name = "Origem"
        Me.Origem.ReadOnly = True
        Me.Origem.Visible = False
        '
        'BunifuCards2
        '
        Me.BunifuCards2.BackColor = System.Drawing.Color.White
        Me.BunifuCards2.BorderRadius = 15
        Me.BunifuCards2.BottomSahddow = False
        Me.BunifuCards2.color = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BunifuCards2.Controls.Add(Me.wbCartaoB)
        Me.BunifuCards2.Controls.Add(Me.Panel2)
        Me.BunifuCards2.LeftSahddow = False
        Me.BunifuCards2.Location = New System.Drawing.Point(98, 432)
        Me.BunifuCards2.Name = "BunifuCards2"
        Me.BunifuCards2.RightSahddow = False
        Me.BunifuCards2.ShadowDepth = 50
        Me.BunifuCards2.Size = New System.Drawing.Size(251, 410)
        Me.BunifuCards2.TabIndex = 303
        '
        'wbCartaoB
        '
        Me.wbCartaoB.Location = New System.Drawing.Point(0, 36)
        Me.wbCartaoB.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbCartaoB.Name = "wbCartaoB"
        Me.wbCartaoB.ScrollBarsEnabled = False
        Me.wbCartaoB.Size = New System.Drawing.Size(251, 374)
        Me.wbCartaoB.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Location = New System.Drawing.Point(0, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(251, 32)
        Me.Panel2.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(17, -2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(216, 30)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Cartões por bandeiras"
        '
        'lblTotalP
        '
        Me.lblTotalP.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalP.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalP.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.lblTotalP.Location = New System.Drawing.Point(1015, 84)
        Me.lblTotalP.Name = "lblTotalP"
        Me.lblTotalP.Size = New System.Drawing.Size(164, 25)
        Me.lblTotalP.TabIndex = 299
        Me.lblTotalP.Text = "R$ 0,00"
        Me.lblTotalP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFormasP
        '
        Me.lblFormasP.AutoSize = True
        Me.lblFormasP.BackColor = System.Drawing.Color.Transparent
        Me.lblFormasP.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormasP.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.lblFormasP.Location = New System.Drawing.Point(719, 84)
        Me.lblFormasP.Name = "lblFormasP"
        Me.lblFormasP.Size = New System.Drawing.Size(221, 25)
        Me.lblFormasP.TabIndex = 299
        Me.lblFormasP.Text = "Formas de Pagamentos : "
        '
        'grdPagamento
        '
        Me.grdPagamento.AllowUserToAddRows = False
        Me.grdPagamento.AllowUserToDeleteRows = False
        Me.grdPagamento.AllowUserToOrderColumns = True
        Me.grdPagamento.AllowUserToResizeColumns = False
        Me.grdPagamento.AllowUserToResizeRows = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(214, Byte), Integer))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grdPagamento.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.grdPagamento.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.grdPagamento.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(69, Byte), Integer))
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdPagamento.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.grdPagamento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdPagamento.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DP, Me.ValorTotal, Me.OrigemPagamento})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdPagamento.DefaultCellStyle = DataGridViewCellStyle17
        Me.grdPagamento.EnableHeadersVisualStyles = False
        Me.grdPagamento.Location = New System.Drawing.Point(755, 112)
        Me.grdPagamento.MultiSelect = False
        Me.grdPagamento.Name = "grdPagamento"
        Me.grdPagamento.ReadOnly = True
        Me.grdPagamento.RowHeadersVisible = False
        Me.grdPagamento.RowTemplate.Height = 24
        Me.grdPagamento.Size = New System.Drawing.Size(422, 128)
        Me.grdPagamento.TabIndex = 301
        '
        'DP
        '
        Me.DP.DataPropertyName = "DescricaoPagamento"
        Me.DP.Frozen = True
        Me.DP.HeaderText = "Descrição"
        Me.DP.Name = "DP"
        Me.DP.ReadOnly = True
        Me.DP.Width = 260
        '
        'ValorTotal
        '
        Me.ValorTotal.DataPropertyName = "Total"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "C2"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.ValorTotal.DefaultCellStyle = DataGridViewCellStyle18
        Me.ValorTotal.Frozen = True
        Me.ValorTotal.HeaderText = "Total"
        Me.ValorTotal.Name = "ValorTotal"
        Me.ValorTotal.ReadOnly = True
        Me.ValorTotal.Width = 140
        '
        'OrigemPagamento
        '
        Me.OrigemPagamento.DataPropertyName = "OrigemPagamento"
        Me.OrigemPagamento.HeaderText = "OrigemP"
        Me.OrigemPagamento.Name = "OrigemPagamento"
        Me.OrigemPagamento.ReadOnly = True
        Me.OrigemPagamento.Visible = False
        '
        'BunifuCards1
        '
        Me.BunifuCards1.BackColor = System.Drawing.Color.White
        Me.BunifuCards1.BorderRadius = 15
        Me.BunifuCards1.BottomSahddow = False
        Me.BunifuCards1.color = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BunifuCards1.Controls.Add(Me.wbPagamentos)
        Me.BunifuCards1.Controls.Add(Me.Panel1)
        Me.BunifuCards1.LeftSahddow = False
        Me.BunifuCards1.Location = New System.Drawing.Point(98, 84)
        Me.BunifuCards1.Name = "BunifuCards1"
        Me.BunifuCards1.RightSahddow = False
        Me.BunifuCards1.ShadowDepth = 50
        Me.BunifuCards1.Size = New System.Drawing.Size(543, 284)
        Me.BunifuCards1.TabIndex = 293
        '
        'wbPagamentos
        '
        Me.wbPagamentos.Location = New System.Drawing.Point(0, 41)
        Me.wbPagamentos.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbPagamentos.Name = "wbPagamentos"
        Me.wbPagamentos.ScrollBarsEnabled = False
        Me.wbPagamentos.Size = New System.Drawing.Size(543, 243)
        Me.wbPagamentos.TabIndex = 2
        Me.wbPagamentos.Url = New System.Uri("", System.UriKind.Relative)
        Me.wbPagamentos.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(0, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(543, 38)
        Me.Panel1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(157, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(229, 30)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Formas de Pagamentos"
        '
        'dtpResumos
        '
        Me.dtpResumos.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.dtpResumos.CustomFormat = "MMMM/yyyy"
        Me.dtpResumos.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpResumos.Location = New System.Drawing.Point(98, 42)
        Me.dtpResumos.Name = "dtpResumos"
        Me.dtpResumos.Size = New System.Drawing.Size(120, 20)
        Me.dtpResumos.TabIndex = 292
        Me.dtpResumos.Value = New Date(2018, 3, 1, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(95, 24)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 15)
        Me.Label1.TabIndex = 291
        Me.Label1.Text = "Mês Referência :"
        '
        'btnPesquisa
        '
        Me.btnPesquisa.BackColor = System.Drawing.Color.Transparent
        Me.btnPesquisa.FlatAppearance.BorderSize = 0
        Me.btnPesquisa.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnPesquisa.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPesquisa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPesquisa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.btnPesquisa.Image = CType(resources.GetObject("btnPesquisa.Image"), System.Drawing.Image)
        Me.btnPesquisa.Location = New System.Drawing.Point(232, 30)
        Me.btnPesquisa.Name = "btnPesquisa"
        Me.btnPesquisa.PN_ImageOff = My.Resources.Resources.atualizar_lr
        Me.btnPesquisa.PN_ImageOn = My.Resources.Resources.atualizar_vd
        Me.btnPesquisa.Size = New System.Drawing.Size(34, 36)
        Me.btnPesquisa.TabIndex = 290
        Me.btnPesquisa.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.btnResumos)
        Me.TabPage2.Controls.Add(Me.panelespaco)
        Me.TabPage2.Controls.Add(Me.cbxDetalhes)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.btnPesquisaDetalhada)
        Me.TabPage2.Controls.Add(Me.wbDetalhes)
        Me.TabPage2.Controls.Add(Me.dtpDetalhes)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.grdVendas)
        Me.TabPage2.Location = New System.Drawing.Point(0, -4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1270, 519)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "TabPage2"
        '
        'btnResumos
        '
        Me.btnResumos.Activecolor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnResumos.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnResumos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnResumos.BorderRadius = 5
        Me.btnResumos.ButtonText = "Ver Resumos"
        Me.btnResumos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnResumos.DisabledColor = System.Drawing.Color.Gray
        Me.btnResumos.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResumos.Iconcolor = System.Drawing.Color.Transparent
        Me.btnResumos.Iconimage = Nothing
        Me.btnResumos.Iconimage_right = Nothing
        Me.btnResumos.Iconimage_right_Selected = Nothing
        Me.btnResumos.Iconimage_Selected = Nothing
        Me.btnResumos.IconMarginLeft = 0
        Me.btnResumos.IconMarginRight = 0
        Me.btnResumos.IconRightVisible = False
        Me.btnResumos.IconRightZoom = 0R
        Me.btnResumos.IconVisible = False
        Me.btnResumos.IconZoom = 90.0R
        Me.btnResumos.IsTab = False
        Me.btnResumos.Location = New System.Drawing.Point(1098, 38)
        Me.btnResumos.Name = "btnResumos"
        Me.btnResumos.Normalcolor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnResumos.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.btnResumos.OnHoverTextColor = System.Drawing.Color.White
        Me.btnResumos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnResumos.selected = False
        Me.btnResumos.Size = New System.Drawing.Size(124, 32)
        Me.btnResumos.TabIndex = 315
        Me.btnResumos.Text = "Ver Resumos"
        Me.btnResumos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnResumos.Textcolor = System.Drawing.Color.White
        Me.btnResumos.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'panelespaco
        '
        Me.panelespaco.Location = New System.Drawing.Point(432, 45)
        Me.panelespaco.Name = "panelespaco"
        Me.panelespaco.Size = New System.Drawing.Size(200, 29)
        Me.panelespaco.TabIndex = 299
        '
        'cbxDetalhes
        '
        Me.cbxDetalhes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxDetalhes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxDetalhes.FormattingEnabled = True
        Me.cbxDetalhes.Items.AddRange(New Object() {"Formas de pagamentos", "Cartões por bandeiras", "Cartões por pagamentos"})
        Me.cbxDetalhes.Location = New System.Drawing.Point(172, 46)
        Me.cbxDetalhes.Name = "cbxDetalhes"
        Me.cbxDetalhes.Size = New System.Drawing.Size(141, 21)
        Me.cbxDetalhes.TabIndex = 293
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(169, 31)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 15)
        Me.Label7.TabIndex = 292
        Me.Label7.Text = "Detalhamento de :"
        '
        'btnPesquisaDetalhada
        '
        Me.btnPesquisaDetalhada.BackColor = System.Drawing.Color.Transparent
        Me.btnPesquisaDetalhada.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.btnPesquisaDetalhada.FlatAppearance.BorderSize = 0
        Me.btnPesquisaDetalhada.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnPesquisaDetalhada.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPesquisaDetalhada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPesquisaDetalhada.ForeColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.btnPesquisaDetalhada.Image = CType(resources.GetObject("btnPesquisaDetalhada.Image"), System.Drawing.Image)
        Me.btnPesquisaDetalhada.Location = New System.Drawing.Point(331, 32)
        Me.btnPesquisaDetalhada.Name = "btnPesquisaDetalhada"
        Me.btnPesquisaDetalhada.PN_ImageOff = My.Resources.Resources.atualizar_lr
        Me.btnPesquisaDetalhada.PN_ImageOn = My.Resources.Resources.atualizar_vd
        Me.btnPesquisaDetalhada.Size = New System.Drawing.Size(34, 36)
        Me.btnPesquisaDetalhada.TabIndex = 291
        Me.btnPesquisaDetalhada.UseVisualStyleBackColor = False
        '
        'wbDetalhes
        '
        Me.wbDetalhes.Location = New System.Drawing.Point(37, 389)
        Me.wbDetalhes.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbDetalhes.Name = "wbDetalhes"
        Me.wbDetalhes.ScrollBarsEnabled = False
        Me.wbDetalhes.Size = New System.Drawing.Size(1185, 333)
        Me.wbDetalhes.TabIndex = 290
        Me.wbDetalhes.Url = New System.Uri("", System.UriKind.Relative)
        Me.wbDetalhes.Visible = False
        '
        'dtpDetalhes
        '
        Me.dtpDetalhes.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.dtpDetalhes.CustomFormat = "MMMM/yyyy"
        Me.dtpDetalhes.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDetalhes.Location = New System.Drawing.Point(35, 47)
        Me.dtpDetalhes.Name = "dtpDetalhes"
        Me.dtpDetalhes.Size = New System.Drawing.Size(118, 20)
        Me.dtpDetalhes.TabIndex = 289
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(34, 31)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 15)
        Me.Label6.TabIndex = 288
        Me.Label6.Text = "Mês Referência :"
        '
        'grdVendas
        '
        Me.grdVendas.AllowUserToAddRows = False
        Me.grdVendas.AllowUserToDeleteRows = False
        Me.grdVendas.AllowUserToResizeRows = False
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.grdVendas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        Me.grdVendas.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.grdVendas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdVendas.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdVendas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVendas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.grdVendas.ColumnHeadersHeight = 35
        Me.grdVendas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVendas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DescricaoPagamento, Me.total})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdVendas.DefaultCellStyle = DataGridViewCellStyle23
        Me.grdVendas.EnableHeadersVisualStyles = False
        Me.grdVendas.GridColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.grdVendas.Location = New System.Drawing.Point(35, 83)
        Me.grdVendas.MultiSelect = False
        Me.grdVendas.Name = "grdVendas"
        Me.grdVendas.ReadOnly = True
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVendas.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.grdVendas.RowHeadersVisible = False
        Me.grdVendas.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.grdVendas.RowsDefaultCellStyle = DataGridViewCellStyle25
        Me.grdVendas.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdVendas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVendas.ShowEditingIcon = False
        Me.grdVendas.Size = New System.Drawing.Size(1187, 311)
        Me.grdVendas.TabIndex = 286
        '
        'DescricaoPagamento
        '
        Me.DescricaoPagamento.DataPropertyName = "DescricaoPagamento"
        Me.DescricaoPagamento.HeaderText = "Pagamentos"
        Me.DescricaoPagamento.Name = "DescricaoPagamento"
        Me.DescricaoPagamento.ReadOnly = True
        Me.DescricaoPagamento.Width = 170
        '
        'total
        '
        Me.total.DataPropertyName = "Total"
        Me.total.HeaderText = "Total"
        Me.total.Name = "total"
        Me.total.ReadOnly = True
        Me.total.Width = 120
        '
        'f_vendaConsPg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1270, 614)
        Me.Controls.Add(Me.Tab1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f_vendaConsPg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta Pagamentos"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.BunifuCards3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.grdCartaoPagamentos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCartaoBandeiras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BunifuCards2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.grdPagamento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BunifuCards1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.grdVendas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents barTitulo As Panel
    Friend WithEvents picIcone As PictureBox
    Friend WithEvents cmdMinimizar As PN_BotaoFlat
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents lblTitulo As Label
    Friend WithEvents barRodape As Panel
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Tab1 As PN_Tab
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents dtpDetalhes As DateTimePicker
    Friend WithEvents Label6 As Label
    Friend WithEvents grdVendas As DataGridView
    Friend WithEvents dtpResumos As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents btnPesquisa As PN_BotaoFlat
    Friend WithEvents BunifuCards1 As Bunifu.Framework.UI.BunifuCards
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents wbDetalhes As WebBrowser
    Friend WithEvents Label7 As Label
    Friend WithEvents btnPesquisaDetalhada As PN_BotaoFlat
    Friend WithEvents cbxDetalhes As ComboBox
    Friend WithEvents lblFormasP As Label
    Friend WithEvents grdPagamento As DataGridView
    Friend WithEvents lblTotalP As Label
    Friend WithEvents wbPagamentos As WebBrowser
    Friend WithEvents BunifuCards3 As Bunifu.Framework.UI.BunifuCards
    Friend WithEvents wbCartaoP As WebBrowser
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents lblCartoesP As Label
    Friend WithEvents lblCartoesB As Label
    Friend WithEvents lblTotalCB As Label
    Friend WithEvents grdCartaoPagamentos As DataGridView
    Friend WithEvents grdCartaoBandeiras As DataGridView
    Friend WithEvents BunifuCards2 As Bunifu.Framework.UI.BunifuCards
    Friend WithEvents wbCartaoB As WebBrowser
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents DescricaoP As DataGridViewTextBoxColumn
    Friend WithEvents CartoesTotal As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents Descricao As DataGridViewTextBoxColumn
    Friend WithEvents varTotal As DataGridViewTextBoxColumn
    Friend WithEvents Origem As DataGridViewTextBoxColumn
    Friend WithEvents DP As DataGridViewTextBoxColumn
    Friend WithEvents ValorTotal As DataGridViewTextBoxColumn
    Friend WithEvents OrigemPagamento As DataGridViewTextBoxColumn
    Friend WithEvents Panel3 As Panel
    Friend WithEvents panelespaco As Panel
    Friend WithEvents btnDetalhesP As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents btnDetalhesCB As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents btnDetalhesCP As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents btnResumos As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents DescricaoPagamento As DataGridViewTextBoxColumn
    Friend WithEvents total As DataGridViewTextBoxColumn
End Class
