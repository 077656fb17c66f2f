<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_GrupoFiscal_Cad
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulários para limpar a lista de componentes.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.imgIcon = New System.Windows.Forms.Button()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.cmdGravar = New ZenteVio.PN_BotaoFlat()
        Me.cmdCancelar = New ZenteVio.PN_BotaoFlat()
        Me.cmdExcluir = New ZenteVio.PN_BotaoFlat()
        Me.cmdNew = New ZenteVio.PN_BotaoFlat()
        Me.cmdFind = New ZenteVio.PN_BotaoFlat()
        Me.cmdNCMFind = New ZenteVio.PN_BotaoFlat()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNCM = New System.Windows.Forms.TextBox()
        Me.lblNCM = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTipoItem = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtICMS_O = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtICMS_ST = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtICMS_Aliquota = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtICMS_Base = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPIS_CST_S = New System.Windows.Forms.TextBox()
        Me.barTitulo.SuspendLayout()
        Me.barRodape.SuspendLayout()
        Me.SuspendLayout()
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.imgIcon)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(620, 59)
        Me.barTitulo.TabIndex = 102
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(67, 10)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(300, 37)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "Cadastro de Grupo Fiscal"
        '
        'imgIcon
        '
        Me.imgIcon.BackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatAppearance.BorderSize = 0
        Me.imgIcon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgIcon.Image = My.Resources.Resources.percentual_b
        Me.imgIcon.Location = New System.Drawing.Point(9, 5)
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Size = New System.Drawing.Size(54, 47)
        Me.imgIcon.TabIndex = 11
        Me.imgIcon.UseVisualStyleBackColor = False
        '
        'cmdSair
        '
        Me.cmdSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Image = My.Resources.Resources.Fechar
        Me.cmdSair.Location = New System.Drawing.Point(568, 7)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Controls.Add(Me.cmdGravar)
        Me.barRodape.Controls.Add(Me.cmdCancelar)
        Me.barRodape.Controls.Add(Me.cmdExcluir)
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 368)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(620, 52)
        Me.barRodape.TabIndex = 101
        '
        'cmdGravar
        '
        Me.cmdGravar.BackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.BorderSize = 0
        Me.cmdGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGravar.Image = My.Resources.Resources.Save
        Me.cmdGravar.Location = New System.Drawing.Point(37, 6)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.PN_ImageOff = My.Resources.Resources.Save
        Me.cmdGravar.PN_ImageOn = My.Resources.Resources.Gravar_V
        Me.cmdGravar.Size = New System.Drawing.Size(40, 40)
        Me.cmdGravar.TabIndex = 10
        Me.cmdGravar.UseVisualStyleBackColor = False
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.BorderSize = 0
        Me.cmdCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Image = My.Resources.Resources.Cancelar
        Me.cmdCancelar.Location = New System.Drawing.Point(93, 6)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.PN_ImageOff = My.Resources.Resources.Cancelar
        Me.cmdCancelar.PN_ImageOn = My.Resources.Resources.Cancelar_L
        Me.cmdCancelar.Size = New System.Drawing.Size(40, 40)
        Me.cmdCancelar.TabIndex = 11
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdExcluir
        '
        Me.cmdExcluir.BackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.BorderSize = 0
        Me.cmdExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExcluir.Image = My.Resources.Resources.Excluir
        Me.cmdExcluir.Location = New System.Drawing.Point(149, 6)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.PN_ImageOff = My.Resources.Resources.Excluir
        Me.cmdExcluir.PN_ImageOn = My.Resources.Resources.Excluir_V
        Me.cmdExcluir.Size = New System.Drawing.Size(40, 40)
        Me.cmdExcluir.TabIndex = 12
        Me.cmdExcluir.UseVisualStyleBackColor = False
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.BorderSize = 0
        Me.cmdNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNew.Image = My.Resources.Resources.Add
        Me.cmdNew.Location = New System.Drawing.Point(145, 84)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.PN_ImageOff = My.Resources.Resources.Add
        Me.cmdNew.PN_ImageOn = My.Resources.Resources.Add_P
        Me.cmdNew.Size = New System.Drawing.Size(40, 40)
        Me.cmdNew.TabIndex = 150
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'cmdFind
        '
        Me.cmdFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.BorderSize = 0
        Me.cmdFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFind.Image = My.Resources.Resources.procura
        Me.cmdFind.Location = New System.Drawing.Point(191, 84)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdFind.Size = New System.Drawing.Size(40, 40)
        Me.cmdFind.TabIndex = 151
        Me.cmdFind.UseVisualStyleBackColor = False
        '
        'cmdNCMFind
        '
        Me.cmdNCMFind.BackColor = System.Drawing.Color.Transparent
        Me.cmdNCMFind.FlatAppearance.BorderSize = 0
        Me.cmdNCMFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNCMFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNCMFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNCMFind.Image = My.Resources.Resources.procura
        Me.cmdNCMFind.Location = New System.Drawing.Point(168, 194)
        Me.cmdNCMFind.Name = "cmdNCMFind"
        Me.cmdNCMFind.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdNCMFind.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdNCMFind.Size = New System.Drawing.Size(40, 40)
        Me.cmdNCMFind.TabIndex = 152
        Me.cmdNCMFind.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(35, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 15)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Código"
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtCodigo.Location = New System.Drawing.Point(38, 90)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(97, 27)
        Me.txtCodigo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(35, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "Descrição"
        '
        'txtDescricao
        '
        Me.txtDescricao.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtDescricao.Location = New System.Drawing.Point(38, 145)
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(491, 27)
        Me.txtDescricao.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(35, 183)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 15)
        Me.Label3.TabIndex = 103
        Me.Label3.Text = "NCM"
        '
        'txtNCM
        '
        Me.txtNCM.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtNCM.Location = New System.Drawing.Point(38, 200)
        Me.txtNCM.Name = "txtNCM"
        Me.txtNCM.Size = New System.Drawing.Size(120, 27)
        Me.txtNCM.TabIndex = 3
        '
        'lblNCM
        '
        Me.lblNCM.BackColor = System.Drawing.Color.Transparent
        Me.lblNCM.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblNCM.ForeColor = System.Drawing.Color.White
        Me.lblNCM.Location = New System.Drawing.Point(220, 200)
        Me.lblNCM.Name = "lblNCM"
        Me.lblNCM.Size = New System.Drawing.Size(360, 27)
        Me.lblNCM.TabIndex = 204
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(35, 238)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 15)
        Me.Label4.TabIndex = 104
        Me.Label4.Text = "Tipo do item"
        '
        'txtTipoItem
        '
        Me.txtTipoItem.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtTipoItem.Location = New System.Drawing.Point(38, 255)
        Me.txtTipoItem.Name = "txtTipoItem"
        Me.txtTipoItem.Size = New System.Drawing.Size(120, 27)
        Me.txtTipoItem.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(35, 293)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 15)
        Me.Label5.TabIndex = 105
        Me.Label5.Text = "ICMS origem"
        '
        'txtICMS_O
        '
        Me.txtICMS_O.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtICMS_O.Location = New System.Drawing.Point(38, 310)
        Me.txtICMS_O.Name = "txtICMS_O"
        Me.txtICMS_O.Size = New System.Drawing.Size(120, 27)
        Me.txtICMS_O.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(175, 293)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 15)
        Me.Label6.TabIndex = 106
        Me.Label6.Text = "ICMS situação"
        '
        'txtICMS_ST
        '
        Me.txtICMS_ST.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtICMS_ST.Location = New System.Drawing.Point(178, 310)
        Me.txtICMS_ST.Name = "txtICMS_ST"
        Me.txtICMS_ST.Size = New System.Drawing.Size(120, 27)
        Me.txtICMS_ST.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(315, 293)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 15)
        Me.Label7.TabIndex = 107
        Me.Label7.Text = "ICMS alíquota"
        '
        'txtICMS_Aliquota
        '
        Me.txtICMS_Aliquota.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtICMS_Aliquota.Location = New System.Drawing.Point(318, 310)
        Me.txtICMS_Aliquota.Name = "txtICMS_Aliquota"
        Me.txtICMS_Aliquota.Size = New System.Drawing.Size(120, 27)
        Me.txtICMS_Aliquota.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(455, 293)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 15)
        Me.Label8.TabIndex = 108
        Me.Label8.Text = "ICMS base"
        '
        'txtICMS_Base
        '
        Me.txtICMS_Base.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtICMS_Base.Location = New System.Drawing.Point(458, 310)
        Me.txtICMS_Base.Name = "txtICMS_Base"
        Me.txtICMS_Base.Size = New System.Drawing.Size(120, 27)
        Me.txtICMS_Base.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(175, 238)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 15)
        Me.Label9.TabIndex = 109
        Me.Label9.Text = "CST PIS saída"
        '
        'txtPIS_CST_S
        '
        Me.txtPIS_CST_S.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtPIS_CST_S.Location = New System.Drawing.Point(178, 255)
        Me.txtPIS_CST_S.Name = "txtPIS_CST_S"
        Me.txtPIS_CST_S.Size = New System.Drawing.Size(120, 27)
        Me.txtPIS_CST_S.TabIndex = 9
        '
        'f_GrupoFiscal_Cad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(620, 420)
        Me.Controls.Add(Me.txtPIS_CST_S)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtICMS_Base)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtICMS_Aliquota)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtICMS_ST)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtICMS_O)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTipoItem)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblNCM)
        Me.Controls.Add(Me.txtNCM)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDescricao)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdNCMFind)
        Me.Controls.Add(Me.cmdFind)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_GrupoFiscal_Cad"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Grupo Fiscal"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.barRodape.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents imgIcon As System.Windows.Forms.Button
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents cmdGravar As PN_BotaoFlat
    Friend WithEvents cmdCancelar As PN_BotaoFlat
    Friend WithEvents cmdExcluir As PN_BotaoFlat
    Friend WithEvents cmdNew As PN_BotaoFlat
    Friend WithEvents cmdFind As PN_BotaoFlat
    Friend WithEvents cmdNCMFind As PN_BotaoFlat
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNCM As System.Windows.Forms.TextBox
    Friend WithEvents lblNCM As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTipoItem As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtICMS_O As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtICMS_ST As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtICMS_Aliquota As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtICMS_Base As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPIS_CST_S As System.Windows.Forms.TextBox
End Class
