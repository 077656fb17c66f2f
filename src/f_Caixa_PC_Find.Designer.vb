<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Caixa_PC_Find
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
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Grupo 001")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Grupo 002")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Grupos de Produtos (Principal)", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2})
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_Caixa_PC_Find))
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.lblGrupoContas = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.Tab1 = New ZenteVio.PN_Tab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.tvGrupo = New System.Windows.Forms.TreeView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdFind = New ZenteVio.PN_BotaoFlat()
        Me.txtProcurar = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grd1 = New System.Windows.Forms.DataGridView()
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdConfirma = New ZenteVio.PN_BotaoFlat()
        Me.cmdFindVendas = New ZenteVio.PN_BotaoFlat()
        Me.cmdCadUsu = New ZenteVio.PN_BotaoFlat()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.barRodape.SuspendLayout()
        Me.barTitulo.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.grd1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Controls.Add(Me.lblGrupoContas)
        Me.barRodape.Controls.Add(Me.cmdConfirma)
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 453)
        Me.barRodape.Margin = New System.Windows.Forms.Padding(2)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(594, 54)
        Me.barRodape.TabIndex = 101
        '
        'lblGrupoContas
        '
        Me.lblGrupoContas.AutoSize = True
        Me.lblGrupoContas.BackColor = System.Drawing.Color.Transparent
        Me.lblGrupoContas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblGrupoContas.Location = New System.Drawing.Point(34, 19)
        Me.lblGrupoContas.Name = "lblGrupoContas"
        Me.lblGrupoContas.Size = New System.Drawing.Size(16, 13)
        Me.lblGrupoContas.TabIndex = 197
        Me.lblGrupoContas.Text = "---"
        Me.lblGrupoContas.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(67, 3)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(384, 45)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Pesquisa Plano de Contas"
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.cmdFindVendas)
        Me.barTitulo.Controls.Add(Me.cmdCadUsu)
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.Label1)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Margin = New System.Windows.Forms.Padding(2)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(594, 59)
        Me.barTitulo.TabIndex = 102
        '
        'picIcone
        '
        Me.picIcone.Image = My.Resources.Resources.Grupo_B
        Me.picIcone.Location = New System.Drawing.Point(12, 7)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.Size = New System.Drawing.Size(47, 40)
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcone.TabIndex = 189
        Me.picIcone.TabStop = False
        '
        'lblCodigo
        '
        Me.lblCodigo.AutoSize = True
        Me.lblCodigo.BackColor = System.Drawing.Color.Transparent
        Me.lblCodigo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCodigo.Location = New System.Drawing.Point(47, 453)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(25, 13)
        Me.lblCodigo.TabIndex = 196
        Me.lblCodigo.Text = "000"
        Me.lblCodigo.Visible = False
        '
        'Tab1
        '
        Me.Tab1.Controls.Add(Me.TabPage1)
        Me.Tab1.Controls.Add(Me.TabPage2)
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Location = New System.Drawing.Point(0, 59)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.SelectedIndex = 0
        Me.Tab1.Size = New System.Drawing.Size(594, 394)
        Me.Tab1.TabIndex = 198
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.tvGrupo)
        Me.TabPage1.Location = New System.Drawing.Point(0, 14)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(594, 381)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'tvGrupo
        '
        Me.tvGrupo.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tvGrupo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvGrupo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.tvGrupo.Location = New System.Drawing.Point(12, 6)
        Me.tvGrupo.Name = "tvGrupo"
        TreeNode1.Name = "001"
        TreeNode1.Text = "Grupo 001"
        TreeNode2.Name = "002"
        TreeNode2.Text = "Grupo 002"
        TreeNode3.Checked = True
        TreeNode3.Name = "GP"
        TreeNode3.Text = "Grupos de Produtos (Principal)"
        Me.tvGrupo.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode3})
        Me.tvGrupo.Size = New System.Drawing.Size(570, 370)
        Me.tvGrupo.TabIndex = 189
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Controls.Add(Me.grd1)
        Me.TabPage2.Location = New System.Drawing.Point(0, 14)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(594, 381)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.cmdFind)
        Me.Panel3.Controls.Add(Me.txtProcurar)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Location = New System.Drawing.Point(7, 16)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(409, 59)
        Me.Panel3.TabIndex = 76
        '
        'cmdFind
        '
        Me.cmdFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.BorderSize = 0
        Me.cmdFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFind.Image = CType(resources.GetObject("cmdFind.Image"), System.Drawing.Image)
        Me.cmdFind.Location = New System.Drawing.Point(364, 11)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.PN_ImageOff = My.Resources.Resources.procura_P
        Me.cmdFind.PN_ImageOn = My.Resources.Resources.procura
        Me.cmdFind.Size = New System.Drawing.Size(40, 40)
        Me.cmdFind.TabIndex = 196
        Me.cmdFind.UseVisualStyleBackColor = False
        '
        'txtProcurar
        '
        Me.txtProcurar.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProcurar.Location = New System.Drawing.Point(12, 24)
        Me.txtProcurar.Name = "txtProcurar"
        Me.txtProcurar.Size = New System.Drawing.Size(325, 27)
        Me.txtProcurar.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 21)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Digite a descrição"
        '
        'grd1
        '
        Me.grd1.AllowUserToAddRows = False
        Me.grd1.AllowUserToDeleteRows = False
        Me.grd1.AllowUserToOrderColumns = True
        Me.grd1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.grd1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grd1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grd1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grd1.ColumnHeadersHeight = 35
        Me.grd1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grd1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Codigo, Me.Descricao, Me.TipoES})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd1.DefaultCellStyle = DataGridViewCellStyle3
        Me.grd1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grd1.EnableHeadersVisualStyles = False
        Me.grd1.Location = New System.Drawing.Point(3, 80)
        Me.grd1.MultiSelect = False
        Me.grd1.Name = "grd1"
        Me.grd1.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grd1.RowHeadersVisible = False
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd1.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grd1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd1.ShowEditingIcon = False
        Me.grd1.Size = New System.Drawing.Size(588, 298)
        Me.grd1.TabIndex = 75
        '
        'Codigo
        '
        Me.Codigo.DataPropertyName = "Codigo"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Codigo.DefaultCellStyle = DataGridViewCellStyle8
        Me.Codigo.HeaderText = "Código"
        Me.Codigo.Name = "Codigo"
        Me.Codigo.ReadOnly = True
        Me.Codigo.Width = 140
        '
        'Descricao
        '
        Me.Descricao.DataPropertyName = "Descricao"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Descricao.DefaultCellStyle = DataGridViewCellStyle5
        Me.Descricao.HeaderText = "Descrição"
        Me.Descricao.Name = "Descricao"
        Me.Descricao.ReadOnly = True
        Me.Descricao.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Descricao.Width = 400
        '
        'TipoES
        '
        Me.TipoES.DataPropertyName = "TipoES"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "C2"
        Me.TipoES.DefaultCellStyle = DataGridViewCellStyle6
        Me.TipoES.HeaderText = "E/S"
        Me.TipoES.Name = "TipoES"
        Me.TipoES.ReadOnly = True
        Me.TipoES.Width = 50
        '
        'cmdConfirma
        '
        Me.cmdConfirma.BackColor = System.Drawing.Color.Transparent
        Me.cmdConfirma.FlatAppearance.BorderSize = 0
        Me.cmdConfirma.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirma.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdConfirma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfirma.Image = CType(resources.GetObject("cmdConfirma.Image"), System.Drawing.Image)
        Me.cmdConfirma.Location = New System.Drawing.Point(260, 3)
        Me.cmdConfirma.Name = "cmdConfirma"
        Me.cmdConfirma.PN_ImageOff = My.Resources.Resources.Check_B
        Me.cmdConfirma.PN_ImageOn = My.Resources.Resources.Check_P
        Me.cmdConfirma.Size = New System.Drawing.Size(44, 45)
        Me.cmdConfirma.TabIndex = 195
        Me.cmdConfirma.UseVisualStyleBackColor = False
        '
        'cmdFindVendas
        '
        Me.cmdFindVendas.BackColor = System.Drawing.Color.Transparent
        Me.cmdFindVendas.FlatAppearance.BorderSize = 0
        Me.cmdFindVendas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFindVendas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFindVendas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFindVendas.Image = CType(resources.GetObject("cmdFindVendas.Image"), System.Drawing.Image)
        Me.cmdFindVendas.Location = New System.Drawing.Point(446, 8)
        Me.cmdFindVendas.Name = "cmdFindVendas"
        Me.cmdFindVendas.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFindVendas.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFindVendas.Size = New System.Drawing.Size(39, 39)
        Me.cmdFindVendas.TabIndex = 267
        Me.cmdFindVendas.UseVisualStyleBackColor = False
        '
        'cmdCadUsu
        '
        Me.cmdCadUsu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCadUsu.BackColor = System.Drawing.Color.Transparent
        Me.cmdCadUsu.FlatAppearance.BorderSize = 0
        Me.cmdCadUsu.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCadUsu.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCadUsu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCadUsu.Image = CType(resources.GetObject("cmdCadUsu.Image"), System.Drawing.Image)
        Me.cmdCadUsu.Location = New System.Drawing.Point(494, 8)
        Me.cmdCadUsu.Name = "cmdCadUsu"
        Me.cmdCadUsu.PN_ImageOff = My.Resources.Resources.mais_b
        Me.cmdCadUsu.PN_ImageOn = My.Resources.Resources.mais_p
        Me.cmdCadUsu.Size = New System.Drawing.Size(42, 41)
        Me.cmdCadUsu.TabIndex = 191
        Me.cmdCadUsu.UseVisualStyleBackColor = False
        '
        'cmdSair
        '
        Me.cmdSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Image = CType(resources.GetObject("cmdSair.Image"), System.Drawing.Image)
        Me.cmdSair.Location = New System.Drawing.Point(542, 7)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'f_Caixa_PC_Find
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(594, 507)
        Me.Controls.Add(Me.Tab1)
        Me.Controls.Add(Me.lblCodigo)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f_Caixa_PC_Find"
        Me.ShowInTaskbar = False
        Me.Text = "Grupo de Produtos"
        Me.barRodape.ResumeLayout(False)
        Me.barRodape.PerformLayout()
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.grd1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents tvGrupo As System.Windows.Forms.TreeView
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
    Friend WithEvents cmdConfirma As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblCodigo As Label
    Friend WithEvents cmdCadUsu As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblGrupoContas As Label
    Friend WithEvents Tab1 As ZenteVio.PN_Tab
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Panel3 As Panel
    Friend WithEvents cmdFind As ZenteVio.PN_BotaoFlat
    Friend WithEvents txtProcurar As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents grd1 As DataGridView
    Friend WithEvents cmdFindVendas As PN_BotaoFlat
    Friend WithEvents Codigo As DataGridViewTextBoxColumn
    Friend WithEvents Descricao As DataGridViewTextBoxColumn
    Friend WithEvents TipoES As DataGridViewTextBoxColumn
End Class
