<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_ContasR_Mais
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_ContasR_Mais))
        Me.cmdPagar = New System.Windows.Forms.Button()
        Me.barRodape = New System.Windows.Forms.StatusStrip()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdBaixar = New System.Windows.Forms.Button()
        Me.cmdHistorico = New System.Windows.Forms.Button()
        Me.cmdFind = New System.Windows.Forms.Button()
        Me.cmdConfig = New System.Windows.Forms.Button()
        Me.tab1 = New ZenteVio.PN_Tab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAcrescimo = New System.Windows.Forms.TextBox()
        Me.cmdCancelar = New ZenteVio.PN_BotaoFlat()
        Me.cmdGravar = New ZenteVio.PN_BotaoFlat()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtJuros = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMulta = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDiasT = New System.Windows.Forms.TextBox()
        Me.barTitulo.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdPagar
        '
        Me.cmdPagar.BackColor = System.Drawing.Color.Gray
        Me.cmdPagar.FlatAppearance.BorderSize = 0
        Me.cmdPagar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cmdPagar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPagar.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPagar.ForeColor = System.Drawing.Color.White
        Me.cmdPagar.Image = My.Resources.Resources.Add
        Me.cmdPagar.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdPagar.Location = New System.Drawing.Point(8, 15)
        Me.cmdPagar.Name = "cmdPagar"
        Me.cmdPagar.Size = New System.Drawing.Size(200, 80)
        Me.cmdPagar.TabIndex = 6
        Me.cmdPagar.Text = "Incluir uma nova conta"
        Me.cmdPagar.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdPagar.UseVisualStyleBackColor = False
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Location = New System.Drawing.Point(0, 483)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(420, 22)
        Me.barRodape.TabIndex = 74
        Me.barRodape.Text = "StatusStrip1"
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.Label1)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(420, 60)
        Me.barTitulo.TabIndex = 73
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
        Me.cmdSair.Location = New System.Drawing.Point(366, 8)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 178
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(351, 30)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Contas a Receber, telas relacionadas"
        '
        'cmdBaixar
        '
        Me.cmdBaixar.BackColor = System.Drawing.Color.Gray
        Me.cmdBaixar.FlatAppearance.BorderSize = 0
        Me.cmdBaixar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cmdBaixar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBaixar.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBaixar.ForeColor = System.Drawing.Color.White
        Me.cmdBaixar.Image = My.Resources.Resources.Pagar_B
        Me.cmdBaixar.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdBaixar.Location = New System.Drawing.Point(217, 15)
        Me.cmdBaixar.Name = "cmdBaixar"
        Me.cmdBaixar.Size = New System.Drawing.Size(200, 80)
        Me.cmdBaixar.TabIndex = 75
        Me.cmdBaixar.Text = "Baixar, liquidar uma conta"
        Me.cmdBaixar.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdBaixar.UseVisualStyleBackColor = False
        '
        'cmdHistorico
        '
        Me.cmdHistorico.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.cmdHistorico.FlatAppearance.BorderSize = 0
        Me.cmdHistorico.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.cmdHistorico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdHistorico.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHistorico.ForeColor = System.Drawing.Color.White
        Me.cmdHistorico.Image = My.Resources.Resources.Folder_B
        Me.cmdHistorico.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdHistorico.Location = New System.Drawing.Point(8, 101)
        Me.cmdHistorico.Name = "cmdHistorico"
        Me.cmdHistorico.Size = New System.Drawing.Size(200, 120)
        Me.cmdHistorico.TabIndex = 77
        Me.cmdHistorico.Text = "Arquivo," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Histórico de contas pagas"
        Me.cmdHistorico.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdHistorico.UseVisualStyleBackColor = False
        '
        'cmdFind
        '
        Me.cmdFind.BackColor = System.Drawing.Color.Gray
        Me.cmdFind.FlatAppearance.BorderSize = 0
        Me.cmdFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cmdFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFind.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFind.ForeColor = System.Drawing.Color.White
        Me.cmdFind.Image = My.Resources.Resources.procura
        Me.cmdFind.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdFind.Location = New System.Drawing.Point(217, 101)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(200, 120)
        Me.cmdFind.TabIndex = 76
        Me.cmdFind.Text = "Pesquisa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de contas em geral"
        Me.cmdFind.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdFind.UseVisualStyleBackColor = False
        '
        'cmdConfig
        '
        Me.cmdConfig.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdConfig.FlatAppearance.BorderSize = 0
        Me.cmdConfig.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.cmdConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfig.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfig.ForeColor = System.Drawing.Color.White
        Me.cmdConfig.Image = My.Resources.Resources.Config_b
        Me.cmdConfig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdConfig.Location = New System.Drawing.Point(8, 330)
        Me.cmdConfig.Name = "cmdConfig"
        Me.cmdConfig.Padding = New System.Windows.Forms.Padding(3)
        Me.cmdConfig.Size = New System.Drawing.Size(200, 80)
        Me.cmdConfig.TabIndex = 78
        Me.cmdConfig.Text = "Configurações /" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Juros"
        Me.cmdConfig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdConfig.UseVisualStyleBackColor = False
        '
        'tab1
        '
        Me.tab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tab1.Controls.Add(Me.TabPage1)
        Me.tab1.Controls.Add(Me.TabPage2)
        Me.tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tab1.Location = New System.Drawing.Point(0, 60)
        Me.tab1.Multiline = True
        Me.tab1.Name = "tab1"
        Me.tab1.SelectedIndex = 0
        Me.tab1.Size = New System.Drawing.Size(420, 423)
        Me.tab1.TabIndex = 79
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.cmdPagar)
        Me.TabPage1.Controls.Add(Me.cmdConfig)
        Me.TabPage1.Controls.Add(Me.cmdBaixar)
        Me.TabPage1.Controls.Add(Me.cmdFind)
        Me.TabPage1.Controls.Add(Me.cmdHistorico)
        Me.TabPage1.Location = New System.Drawing.Point(0, -4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(420, 410)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.txtDiasT)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.txtMulta)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.txtAcrescimo)
        Me.TabPage2.Controls.Add(Me.cmdCancelar)
        Me.TabPage2.Controls.Add(Me.cmdGravar)
        Me.TabPage2.Controls.Add(Me.PN_BotaoFlat1)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.txtJuros)
        Me.TabPage2.Location = New System.Drawing.Point(0, -4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(420, 410)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(48, 284)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(256, 20)
        Me.Label2.TabIndex = 260
        Me.Label2.Text = "Acréscimo mensal para faturamento :"
        '
        'txtAcrescimo
        '
        Me.txtAcrescimo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcrescimo.Location = New System.Drawing.Point(319, 277)
        Me.txtAcrescimo.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAcrescimo.Name = "txtAcrescimo"
        Me.txtAcrescimo.Size = New System.Drawing.Size(49, 27)
        Me.txtAcrescimo.TabIndex = 261
        Me.txtAcrescimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.BorderSize = 0
        Me.cmdCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.Location = New System.Drawing.Point(212, 327)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.PN_ImageOff = My.Resources.Resources.Cancelar
        Me.cmdCancelar.PN_ImageOn = My.Resources.Resources.Cancelar_L
        Me.cmdCancelar.Size = New System.Drawing.Size(39, 34)
        Me.cmdCancelar.TabIndex = 259
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdGravar
        '
        Me.cmdGravar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.BorderSize = 0
        Me.cmdGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravar.Image = CType(resources.GetObject("cmdGravar.Image"), System.Drawing.Image)
        Me.cmdGravar.Location = New System.Drawing.Point(170, 325)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.PN_ImageOff = My.Resources.Resources.Save
        Me.cmdGravar.PN_ImageOn = My.Resources.Resources.Gravar_V
        Me.cmdGravar.Size = New System.Drawing.Size(36, 36)
        Me.cmdGravar.TabIndex = 258
        Me.cmdGravar.UseVisualStyleBackColor = False
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Image = CType(resources.GetObject("PN_BotaoFlat1.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(37, 80)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.PN_ImageOff = My.Resources.Resources.Config_b
        Me.PN_BotaoFlat1.PN_ImageOn = My.Resources.Resources.Config_p
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(42, 40)
        Me.PN_BotaoFlat1.TabIndex = 256
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(84, 95)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(134, 25)
        Me.Label12.TabIndex = 255
        Me.Label12.Text = "Configurações"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(45, 228)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(173, 20)
        Me.Label19.TabIndex = 253
        Me.Label19.Text = "Juros por atraso ao mês :"
        '
        'txtJuros
        '
        Me.txtJuros.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJuros.Location = New System.Drawing.Point(230, 221)
        Me.txtJuros.Margin = New System.Windows.Forms.Padding(2)
        Me.txtJuros.Name = "txtJuros"
        Me.txtJuros.Size = New System.Drawing.Size(49, 27)
        Me.txtJuros.TabIndex = 254
        Me.txtJuros.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(92, 197)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 20)
        Me.Label3.TabIndex = 262
        Me.Label3.Text = "Multa por atraso :"
        '
        'txtMulta
        '
        Me.txtMulta.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMulta.Location = New System.Drawing.Point(230, 190)
        Me.txtMulta.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMulta.Name = "txtMulta"
        Me.txtMulta.Size = New System.Drawing.Size(49, 27)
        Me.txtMulta.TabIndex = 263
        Me.txtMulta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(11, 166)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(207, 20)
        Me.Label4.TabIndex = 264
        Me.Label4.Text = "Tolerância em dias de atraso :"
        '
        'txtDiasT
        '
        Me.txtDiasT.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiasT.Location = New System.Drawing.Point(230, 159)
        Me.txtDiasT.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDiasT.Name = "txtDiasT"
        Me.txtDiasT.Size = New System.Drawing.Size(49, 27)
        Me.txtDiasT.TabIndex = 265
        Me.txtDiasT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'f_ContasR_Mais
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(420, 505)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f_ContasR_Mais"
        Me.ShowInTaskbar = False
        Me.Text = "Form3"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.tab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdPagar As Button
    Friend WithEvents barRodape As StatusStrip
    Friend WithEvents barTitulo As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents cmdBaixar As Button
    Friend WithEvents cmdHistorico As Button
    Friend WithEvents cmdFind As Button
    Friend WithEvents cmdConfig As Button
    Friend WithEvents tab1 As PN_Tab
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Label12 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents txtJuros As TextBox
    Friend WithEvents PN_BotaoFlat1 As PN_BotaoFlat
    Friend WithEvents cmdGravar As PN_BotaoFlat
    Friend WithEvents cmdCancelar As PN_BotaoFlat
    Friend WithEvents Label2 As Label
    Friend WithEvents txtAcrescimo As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtDiasT As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtMulta As TextBox
End Class
