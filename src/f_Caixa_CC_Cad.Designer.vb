<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Caixa_CC_Cad
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Receitas")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Despesas")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("(Principal)", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2})
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_Caixa_CC_Cad))
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.cmdGravar = New PN_BotaoFlat()
        Me.cmdCancelar = New PN_BotaoFlat()
        Me.PN_BotaoFlat2 = New PN_BotaoFlat()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdEvento = New PN_BotaoFlat()
        Me.cmdCC = New PN_BotaoFlat()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.cmdSair = New PN_BotaoFlat()
        Me.PN_Tab1 = New PN_Tab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblGrupo = New System.Windows.Forms.Label()
        Me.cmdExcluir = New PN_BotaoFlat()
        Me.cmdNew = New PN_BotaoFlat()
        Me.tvGrupo = New System.Windows.Forms.TreeView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblSaldoEv = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.webGrafGpzz = New System.Windows.Forms.WebBrowser()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.grdHistCC = New System.Windows.Forms.DataGridView()
        Me.CodigoHist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Historico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.LblVencidas = New System.Windows.Forms.Label()
        Me.cmdDataINI = New System.Windows.Forms.DateTimePicker()
        Me.cmdFind = New PN_BotaoFlat()
        Me.PN_BotaoFlat1 = New PN_BotaoFlat()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdImprimir = New PN_BotaoFlat()
        Me.barRodape.SuspendLayout
        Me.barTitulo.SuspendLayout
        CType(Me.picIcone,System.ComponentModel.ISupportInitialize).BeginInit
        Me.PN_Tab1.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.TabPage2.SuspendLayout
        CType(Me.grdHistCC,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = true
        Me.CheckBox1.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(768, 70)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(107, 25)
        Me.CheckBox1.TabIndex = 114
        Me.CheckBox1.Text = "Conta ativa"
        Me.CheckBox1.UseVisualStyleBackColor = true
        Me.CheckBox1.Visible = false
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(107,Byte),Integer), CType(CType(159,Byte),Integer))
        Me.barRodape.Controls.Add(Me.cmdImprimir)
        Me.barRodape.Controls.Add(Me.cmdGravar)
        Me.barRodape.Controls.Add(Me.cmdCancelar)
        Me.barRodape.Controls.Add(Me.PN_BotaoFlat2)
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 500)
        Me.barRodape.Margin = New System.Windows.Forms.Padding(2)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(886, 52)
        Me.barRodape.TabIndex = 101
        '
        'cmdGravar
        '
        Me.cmdGravar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.BorderSize = 0
        Me.cmdGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravar.Image = CType(resources.GetObject("cmdGravar.Image"),System.Drawing.Image)
        Me.cmdGravar.Location = New System.Drawing.Point(20, 8)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.PN_ImageOff = My.Resources.Resources.Save
        Me.cmdGravar.PN_ImageOn = My.Resources.Resources.Gravar_V
        Me.cmdGravar.Size = New System.Drawing.Size(36, 36)
        Me.cmdGravar.TabIndex = 214
        Me.cmdGravar.UseVisualStyleBackColor = false
        Me.cmdGravar.Visible = false
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.BorderSize = 0
        Me.cmdCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"),System.Drawing.Image)
        Me.cmdCancelar.Location = New System.Drawing.Point(71, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.PN_ImageOff = My.Resources.Resources.Cancelar
        Me.cmdCancelar.PN_ImageOn = My.Resources.Resources.Cancelar_L
        Me.cmdCancelar.Size = New System.Drawing.Size(39, 34)
        Me.cmdCancelar.TabIndex = 215
        Me.cmdCancelar.UseVisualStyleBackColor = false
        Me.cmdCancelar.Visible = false
        '
        'PN_BotaoFlat2
        '
        Me.PN_BotaoFlat2.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat2.Image = CType(resources.GetObject("PN_BotaoFlat2.Image"),System.Drawing.Image)
        Me.PN_BotaoFlat2.Location = New System.Drawing.Point(135, 6)
        Me.PN_BotaoFlat2.Name = "PN_BotaoFlat2"
        Me.PN_BotaoFlat2.PN_ImageOff = My.Resources.Resources.Excluir
        Me.PN_BotaoFlat2.PN_ImageOn = My.Resources.Resources.Excluir_V
        Me.PN_BotaoFlat2.Size = New System.Drawing.Size(29, 39)
        Me.PN_BotaoFlat2.TabIndex = 216
        Me.PN_BotaoFlat2.UseVisualStyleBackColor = false
        Me.PN_BotaoFlat2.Visible = false
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(67, 3)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(451, 50)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Centro de Custos / Evento"
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(107,Byte),Integer), CType(CType(159,Byte),Integer))
        Me.barTitulo.Controls.Add(Me.cmdEvento)
        Me.barTitulo.Controls.Add(Me.cmdCC)
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.Label1)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Margin = New System.Windows.Forms.Padding(2)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(886, 59)
        Me.barTitulo.TabIndex = 102
        '
        'cmdEvento
        '
        Me.cmdEvento.BackColor = System.Drawing.Color.Transparent
        Me.cmdEvento.FlatAppearance.BorderSize = 0
        Me.cmdEvento.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdEvento.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdEvento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEvento.Image = CType(resources.GetObject("cmdEvento.Image"),System.Drawing.Image)
        Me.cmdEvento.Location = New System.Drawing.Point(692, 11)
        Me.cmdEvento.Name = "cmdEvento"
        Me.cmdEvento.PN_ImageOff = My.Resources.Resources.Calendario
        Me.cmdEvento.PN_ImageOn = My.Resources.Resources.calendario_p
        Me.cmdEvento.Size = New System.Drawing.Size(41, 40)
        Me.cmdEvento.TabIndex = 235
        Me.cmdEvento.UseVisualStyleBackColor = false
        '
        'cmdCC
        '
        Me.cmdCC.BackColor = System.Drawing.Color.Transparent
        Me.cmdCC.FlatAppearance.BorderSize = 0
        Me.cmdCC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCC.Image = CType(resources.GetObject("cmdCC.Image"),System.Drawing.Image)
        Me.cmdCC.Location = New System.Drawing.Point(628, 13)
        Me.cmdCC.Name = "cmdCC"
        Me.cmdCC.PN_ImageOff = My.Resources.Resources.Grupo_B
        Me.cmdCC.PN_ImageOn = My.Resources.Resources.Grupo_P
        Me.cmdCC.Size = New System.Drawing.Size(41, 36)
        Me.cmdCC.TabIndex = 226
        Me.cmdCC.UseVisualStyleBackColor = false
        '
        'picIcone
        '
        Me.picIcone.Image = My.Resources.Resources.Grupo_B
        Me.picIcone.Location = New System.Drawing.Point(12, 7)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.Size = New System.Drawing.Size(47, 40)
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcone.TabIndex = 189
        Me.picIcone.TabStop = false
        '
        'cmdSair
        '
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdSair.ForeColor = System.Drawing.Color.Red
        Me.cmdSair.Image = CType(resources.GetObject("cmdSair.Image"),System.Drawing.Image)
        Me.cmdSair.Location = New System.Drawing.Point(834, 7)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = false
        '
        'PN_Tab1
        '
        Me.PN_Tab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.PN_Tab1.Controls.Add(Me.TabPage1)
        Me.PN_Tab1.Controls.Add(Me.TabPage2)
        Me.PN_Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PN_Tab1.Location = New System.Drawing.Point(0, 59)
        Me.PN_Tab1.Name = "PN_Tab1"
        Me.PN_Tab1.SelectedIndex = 0
        Me.PN_Tab1.Size = New System.Drawing.Size(886, 441)
        Me.PN_Tab1.TabIndex = 194
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(115,Byte),Integer), CType(CType(184,Byte),Integer), CType(CType(194,Byte),Integer))
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.LblGrupo)
        Me.TabPage1.Controls.Add(Me.cmdExcluir)
        Me.TabPage1.Controls.Add(Me.cmdNew)
        Me.TabPage1.Controls.Add(Me.tvGrupo)
        Me.TabPage1.Location = New System.Drawing.Point(0, -4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(886, 428)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(15, 25)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(147, 25)
        Me.Label6.TabIndex = 303
        Me.Label6.Text = "Centro de custo"
        '
        'LblGrupo
        '
        Me.LblGrupo.BackColor = System.Drawing.Color.Transparent
        Me.LblGrupo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblGrupo.Font = New System.Drawing.Font("Segoe UI", 13!)
        Me.LblGrupo.ForeColor = System.Drawing.Color.Transparent
        Me.LblGrupo.Location = New System.Drawing.Point(38, 76)
        Me.LblGrupo.Name = "LblGrupo"
        Me.LblGrupo.Size = New System.Drawing.Size(401, 29)
        Me.LblGrupo.TabIndex = 193
        Me.LblGrupo.Text = "Grupo principal"
        Me.LblGrupo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdExcluir
        '
        Me.cmdExcluir.BackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.BorderSize = 0
        Me.cmdExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExcluir.Image = CType(resources.GetObject("cmdExcluir.Image"),System.Drawing.Image)
        Me.cmdExcluir.Location = New System.Drawing.Point(499, 66)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.PN_ImageOff = My.Resources.Resources.Excluir
        Me.cmdExcluir.PN_ImageOn = My.Resources.Resources.Excluir_V
        Me.cmdExcluir.Size = New System.Drawing.Size(29, 39)
        Me.cmdExcluir.TabIndex = 12
        Me.cmdExcluir.UseVisualStyleBackColor = false
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.BorderSize = 0
        Me.cmdNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"),System.Drawing.Image)
        Me.cmdNew.Location = New System.Drawing.Point(455, 66)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.PN_ImageOff = My.Resources.Resources.Add
        Me.cmdNew.PN_ImageOn = My.Resources.Resources.Add_P
        Me.cmdNew.Size = New System.Drawing.Size(38, 39)
        Me.cmdNew.TabIndex = 159
        Me.cmdNew.UseVisualStyleBackColor = false
        '
        'tvGrupo
        '
        Me.tvGrupo.BackColor = System.Drawing.Color.FromArgb(CType(CType(115,Byte),Integer), CType(CType(184,Byte),Integer), CType(CType(194,Byte),Integer))
        Me.tvGrupo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvGrupo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.tvGrupo.LabelEdit = true
        Me.tvGrupo.Location = New System.Drawing.Point(33, 111)
        Me.tvGrupo.Name = "tvGrupo"
        TreeNode1.ForeColor = System.Drawing.Color.DarkGreen
        TreeNode1.Name = "001"
        TreeNode1.Text = "Receitas"
        TreeNode2.ForeColor = System.Drawing.Color.Firebrick
        TreeNode2.Name = "002"
        TreeNode2.Text = "Despesas"
        TreeNode3.Checked = true
        TreeNode3.Name = "GP"
        TreeNode3.Text = "(Principal)"
        Me.tvGrupo.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode3})
        Me.tvGrupo.Size = New System.Drawing.Size(516, 295)
        Me.tvGrupo.TabIndex = 189
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = true
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(115,Byte),Integer), CType(CType(184,Byte),Integer), CType(CType(194,Byte),Integer))
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.LblSaldoEv)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.webGrafGpzz)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.grdHistCC)
        Me.TabPage2.Controls.Add(Me.txtObservacao)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.txtCodigo)
        Me.TabPage2.Controls.Add(Me.LblVencidas)
        Me.TabPage2.Controls.Add(Me.cmdDataINI)
        Me.TabPage2.Controls.Add(Me.cmdFind)
        Me.TabPage2.Controls.Add(Me.PN_BotaoFlat1)
        Me.TabPage2.Controls.Add(Me.txtDescricao)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Location = New System.Drawing.Point(0, -4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(886, 428)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(15, 25)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 25)
        Me.Label2.TabIndex = 302
        Me.Label2.Text = "Evento"
        '
        'LblSaldoEv
        '
        Me.LblSaldoEv.BackColor = System.Drawing.Color.Transparent
        Me.LblSaldoEv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblSaldoEv.Font = New System.Drawing.Font("Segoe UI Semibold", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LblSaldoEv.ForeColor = System.Drawing.Color.Black
        Me.LblSaldoEv.Location = New System.Drawing.Point(346, 165)
        Me.LblSaldoEv.Name = "LblSaldoEv"
        Me.LblSaldoEv.Size = New System.Drawing.Size(117, 26)
        Me.LblSaldoEv.TabIndex = 301
        Me.LblSaldoEv.Text = "0,00"
        Me.LblSaldoEv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(357, 152)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(106, 15)
        Me.Label9.TabIndex = 300
        Me.Label9.Text = "Saldo deste evento"
        '
        'webGrafGpzz
        '
        Me.webGrafGpzz.Location = New System.Drawing.Point(485, 138)
        Me.webGrafGpzz.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webGrafGpzz.Name = "webGrafGpzz"
        Me.webGrafGpzz.ScrollBarsEnabled = false
        Me.webGrafGpzz.Size = New System.Drawing.Size(365, 293)
        Me.webGrafGpzz.TabIndex = 299
        Me.webGrafGpzz.Url = New System.Uri("file:///C:/html/index.htm", System.UriKind.Absolute)
        Me.webGrafGpzz.Visible = false
        '
        'Label21
        '
        Me.Label21.AutoSize = true
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI Semibold", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(40, 170)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(173, 21)
        Me.Label21.TabIndex = 297
        Me.Label21.Text = "Detalhes deste evento"
        '
        'grdHistCC
        '
        Me.grdHistCC.AllowUserToAddRows = false
        Me.grdHistCC.AllowUserToDeleteRows = false
        Me.grdHistCC.AllowUserToOrderColumns = true
        Me.grdHistCC.AllowUserToResizeColumns = false
        Me.grdHistCC.AllowUserToResizeRows = false
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(185,Byte),Integer), CType(CType(222,Byte),Integer), CType(CType(214,Byte),Integer))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.grdHistCC.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdHistCC.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(77,Byte),Integer), CType(CType(165,Byte),Integer), CType(CType(175,Byte),Integer))
        Me.grdHistCC.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(107,Byte),Integer), CType(CType(159,Byte),Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdHistCC.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdHistCC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdHistCC.ColumnHeadersVisible = false
        Me.grdHistCC.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoHist, Me.Historico, Me.Valor})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(245,Byte),Integer), CType(CType(240,Byte),Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdHistCC.DefaultCellStyle = DataGridViewCellStyle4
        Me.grdHistCC.EnableHeadersVisualStyles = false
        Me.grdHistCC.Location = New System.Drawing.Point(42, 199)
        Me.grdHistCC.MultiSelect = false
        Me.grdHistCC.Name = "grdHistCC"
        Me.grdHistCC.ReadOnly = true
        Me.grdHistCC.RowHeadersVisible = false
        Me.grdHistCC.RowTemplate.Height = 24
        Me.grdHistCC.Size = New System.Drawing.Size(421, 67)
        Me.grdHistCC.TabIndex = 296
        Me.grdHistCC.TabStop = false
        '
        'CodigoHist
        '
        Me.CodigoHist.DataPropertyName = "CodigoHistorico"
        Me.CodigoHist.Frozen = true
        Me.CodigoHist.HeaderText = "Codigo"
        Me.CodigoHist.Name = "CodigoHist"
        Me.CodigoHist.ReadOnly = true
        Me.CodigoHist.Visible = false
        '
        'Historico
        '
        Me.Historico.HeaderText = "Histórico"
        Me.Historico.Name = "Historico"
        Me.Historico.ReadOnly = true
        Me.Historico.Width = 300
        '
        'Valor
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "C2"
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle2
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = true
        '
        'txtObservacao
        '
        Me.txtObservacao.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtObservacao.Location = New System.Drawing.Point(44, 368)
        Me.txtObservacao.Margin = New System.Windows.Forms.Padding(2)
        Me.txtObservacao.Multiline = true
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(33, 26)
        Me.txtObservacao.TabIndex = 217
        Me.txtObservacao.Visible = false
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(9, 892)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 15)
        Me.Label5.TabIndex = 218
        Me.Label5.Text = "Observação"
        Me.Label5.Visible = false
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(41, 93)
        Me.txtCodigo.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(97, 27)
        Me.txtCodigo.TabIndex = 1
        '
        'LblVencidas
        '
        Me.LblVencidas.AutoSize = true
        Me.LblVencidas.BackColor = System.Drawing.Color.Transparent
        Me.LblVencidas.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LblVencidas.ForeColor = System.Drawing.Color.White
        Me.LblVencidas.Location = New System.Drawing.Point(622, 76)
        Me.LblVencidas.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblVencidas.Name = "LblVencidas"
        Me.LblVencidas.Size = New System.Drawing.Size(87, 15)
        Me.LblVencidas.TabIndex = 213
        Me.LblVencidas.Text = "Data do evento"
        '
        'cmdDataINI
        '
        Me.cmdDataINI.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.cmdDataINI.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmdDataINI.Location = New System.Drawing.Point(625, 94)
        Me.cmdDataINI.Name = "cmdDataINI"
        Me.cmdDataINI.Size = New System.Drawing.Size(95, 20)
        Me.cmdDataINI.TabIndex = 212
        '
        'cmdFind
        '
        Me.cmdFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.BorderSize = 0
        Me.cmdFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFind.Image = CType(resources.GetObject("cmdFind.Image"),System.Drawing.Image)
        Me.cmdFind.Location = New System.Drawing.Point(202, 80)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFind.Size = New System.Drawing.Size(40, 40)
        Me.cmdFind.TabIndex = 169
        Me.cmdFind.UseVisualStyleBackColor = false
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Image = CType(resources.GetObject("PN_BotaoFlat1.Image"),System.Drawing.Image)
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(158, 80)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.PN_ImageOff = My.Resources.Resources.Add
        Me.PN_BotaoFlat1.PN_ImageOn = My.Resources.Resources.Add_P
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(38, 39)
        Me.PN_BotaoFlat1.TabIndex = 168
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = false
        '
        'txtDescricao
        '
        Me.txtDescricao.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtDescricao.Location = New System.Drawing.Point(272, 94)
        Me.txtDescricao.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(327, 27)
        Me.txtDescricao.TabIndex = 165
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(269, 76)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 15)
        Me.Label3.TabIndex = 167
        Me.Label3.Text = "Descrição do evento"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(38, 76)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 15)
        Me.Label4.TabIndex = 166
        Me.Label4.Text = "Código"
        '
        'cmdImprimir
        '
        Me.cmdImprimir.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.BorderSize = 0
        Me.cmdImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimir.Image = CType(resources.GetObject("cmdImprimir.Image"),System.Drawing.Image)
        Me.cmdImprimir.Location = New System.Drawing.Point(425, 8)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.PN_ImageOff = My.Resources.Resources.Impressora_B
        Me.cmdImprimir.PN_ImageOn = My.Resources.Resources.Impressora_P
        Me.cmdImprimir.Size = New System.Drawing.Size(37, 37)
        Me.cmdImprimir.TabIndex = 217
        Me.cmdImprimir.UseVisualStyleBackColor = false
        Me.cmdImprimir.Visible = false
        '
        'f_Caixa_CC_Cad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115,Byte),Integer), CType(CType(184,Byte),Integer), CType(CType(194,Byte),Integer))
        Me.ClientSize = New System.Drawing.Size(886, 552)
        Me.Controls.Add(Me.PN_Tab1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f_Caixa_CC_Cad"
        Me.ShowInTaskbar = false
        Me.Text = "Grupo de Produtos"
        Me.barRodape.ResumeLayout(false)
        Me.barTitulo.ResumeLayout(false)
        Me.barTitulo.PerformLayout
        CType(Me.picIcone,System.ComponentModel.ISupportInitialize).EndInit
        Me.PN_Tab1.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.TabPage1.PerformLayout
        Me.TabPage2.ResumeLayout(false)
        Me.TabPage2.PerformLayout
        CType(Me.grdHistCC,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents barRodape As Panel
    Friend WithEvents txtCodigo As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents barTitulo As Panel
    Friend WithEvents cmdNew As PN_BotaoFlat
    Friend WithEvents cmdExcluir As PN_BotaoFlat
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents tvGrupo As TreeView
    Friend WithEvents LblGrupo As Label
    Friend WithEvents picIcone As PictureBox
    Friend WithEvents PN_Tab1 As PN_Tab
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents cmdFind As PN_BotaoFlat
    Friend WithEvents PN_BotaoFlat1 As PN_BotaoFlat
    Friend WithEvents txtDescricao As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents LblVencidas As Label
    Friend WithEvents cmdDataINI As DateTimePicker
    Friend WithEvents txtObservacao As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents PN_BotaoFlat2 As PN_BotaoFlat
    Friend WithEvents cmdCancelar As PN_BotaoFlat
    Friend WithEvents cmdGravar As PN_BotaoFlat
    Friend WithEvents Label21 As Label
    Friend WithEvents grdHistCC As DataGridView
    Friend WithEvents webGrafGpzz As WebBrowser
    Friend WithEvents CodigoHist As DataGridViewTextBoxColumn
    Friend WithEvents Historico As DataGridViewTextBoxColumn
    Friend WithEvents Valor As DataGridViewTextBoxColumn
    Friend WithEvents LblSaldoEv As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents cmdCC As PN_BotaoFlat
    Friend WithEvents cmdEvento As PN_BotaoFlat
    Friend WithEvents Label6 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents cmdImprimir As PN_BotaoFlat
End Class
