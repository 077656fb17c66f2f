<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Relatorio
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_Relatorio))
        Me.barRodape = New System.Windows.Forms.Panel()
        Me.txtPaginas = New System.Windows.Forms.TextBox()
        Me.optPaginas = New System.Windows.Forms.RadioButton()
        Me.optTudo = New System.Windows.Forms.RadioButton()
        Me.picNada = New System.Windows.Forms.PictureBox()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.cmdImprimir = New ZenteVio.PN_BotaoFlat()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.imgIcon = New System.Windows.Forms.Button()
        Me.webPrint = New System.Windows.Forms.WebBrowser()
        Me.picLD = New System.Windows.Forms.PictureBox()
        Me.picLE = New System.Windows.Forms.PictureBox()
        Me.picT = New System.Windows.Forms.PictureBox()
        Me.picB = New System.Windows.Forms.PictureBox()
        Me.WebKitBrowser1 = New WebKit.WebKitBrowser()
        Me.lblMTop = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblMBottom = New System.Windows.Forms.Label()
        Me.lblMLeft = New System.Windows.Forms.Label()
        Me.lblMRight = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblPaginas = New System.Windows.Forms.Label()
        Me.lblWkit = New System.Windows.Forms.Label()
        Me.vsPagina = New System.Windows.Forms.VScrollBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblPagina = New System.Windows.Forms.Label()
        Me.PN_BotaoFlat1 = New ZenteVio.PN_BotaoFlat()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.lblTempoPaginas = New System.Windows.Forms.Label()
        Me.barRodape.SuspendLayout()
        CType(Me.picNada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.barTitulo.SuspendLayout()
        CType(Me.picLD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.Controls.Add(Me.txtPaginas)
        Me.barRodape.Controls.Add(Me.optPaginas)
        Me.barRodape.Controls.Add(Me.optTudo)
        Me.barRodape.Controls.Add(Me.picNada)
        Me.barRodape.Controls.Add(Me.txtURL)
        Me.barRodape.Controls.Add(Me.cmdImprimir)
        Me.barRodape.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barRodape.Location = New System.Drawing.Point(0, 455)
        Me.barRodape.Margin = New System.Windows.Forms.Padding(2)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(1350, 52)
        Me.barRodape.TabIndex = 101
        '
        'txtPaginas
        '
        Me.txtPaginas.Location = New System.Drawing.Point(566, 20)
        Me.txtPaginas.Name = "txtPaginas"
        Me.txtPaginas.Size = New System.Drawing.Size(52, 20)
        Me.txtPaginas.TabIndex = 231
        '
        'optPaginas
        '
        Me.optPaginas.AutoSize = True
        Me.optPaginas.BackColor = System.Drawing.Color.Transparent
        Me.optPaginas.ForeColor = System.Drawing.Color.White
        Me.optPaginas.Location = New System.Drawing.Point(497, 24)
        Me.optPaginas.Name = "optPaginas"
        Me.optPaginas.Size = New System.Drawing.Size(63, 17)
        Me.optPaginas.TabIndex = 230
        Me.optPaginas.Text = "Páginas"
        Me.optPaginas.UseVisualStyleBackColor = False
        '
        'optTudo
        '
        Me.optTudo.AutoSize = True
        Me.optTudo.BackColor = System.Drawing.Color.Transparent
        Me.optTudo.Checked = True
        Me.optTudo.ForeColor = System.Drawing.Color.White
        Me.optTudo.Location = New System.Drawing.Point(497, 9)
        Me.optTudo.Name = "optTudo"
        Me.optTudo.Size = New System.Drawing.Size(50, 17)
        Me.optTudo.TabIndex = 229
        Me.optTudo.TabStop = True
        Me.optTudo.Text = "Tudo"
        Me.optTudo.UseVisualStyleBackColor = False
        '
        'picNada
        '
        Me.picNada.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picNada.Image = My.Resources.Resources.atualizar_b
        Me.picNada.Location = New System.Drawing.Point(316, 6)
        Me.picNada.Name = "picNada"
        Me.picNada.Size = New System.Drawing.Size(25, 27)
        Me.picNada.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNada.TabIndex = 228
        Me.picNada.TabStop = False
        Me.picNada.Visible = False
        '
        'txtURL
        '
        Me.txtURL.Location = New System.Drawing.Point(28, 15)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(269, 20)
        Me.txtURL.TabIndex = 172
        Me.txtURL.Visible = False
        '
        'cmdImprimir
        '
        Me.cmdImprimir.BackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.BorderSize = 0
        Me.cmdImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimir.Image = CType(resources.GetObject("cmdImprimir.Image"), System.Drawing.Image)
        Me.cmdImprimir.Location = New System.Drawing.Point(659, 6)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.PN_ImageOff = My.Resources.Resources.Impressora_B
        Me.cmdImprimir.PN_ImageOn = My.Resources.Resources.Impressora_P
        Me.cmdImprimir.Size = New System.Drawing.Size(37, 37)
        Me.cmdImprimir.TabIndex = 171
        Me.cmdImprimir.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(67, 3)
        Me.lblTitulo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(451, 50)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "Visualização de impressão"
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.imgIcon)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Margin = New System.Windows.Forms.Padding(2)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(1350, 59)
        Me.barTitulo.TabIndex = 102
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
        Me.cmdSair.Location = New System.Drawing.Point(1298, 7)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'imgIcon
        '
        Me.imgIcon.BackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatAppearance.BorderSize = 0
        Me.imgIcon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgIcon.Image = My.Resources.Resources.Impressora_B
        Me.imgIcon.Location = New System.Drawing.Point(9, 5)
        Me.imgIcon.Margin = New System.Windows.Forms.Padding(2)
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Size = New System.Drawing.Size(54, 47)
        Me.imgIcon.TabIndex = 11
        Me.imgIcon.UseVisualStyleBackColor = False
        '
        'webPrint
        '
        Me.webPrint.Location = New System.Drawing.Point(1139, 80)
        Me.webPrint.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webPrint.Name = "webPrint"
        Me.webPrint.Size = New System.Drawing.Size(204, 165)
        Me.webPrint.TabIndex = 103
        Me.webPrint.Visible = False
        '
        'picLD
        '
        Me.picLD.Dock = System.Windows.Forms.DockStyle.Right
        Me.picLD.Location = New System.Drawing.Point(1246, 59)
        Me.picLD.Name = "picLD"
        Me.picLD.Size = New System.Drawing.Size(104, 396)
        Me.picLD.TabIndex = 104
        Me.picLD.TabStop = False
        '
        'picLE
        '
        Me.picLE.Dock = System.Windows.Forms.DockStyle.Left
        Me.picLE.Location = New System.Drawing.Point(0, 59)
        Me.picLE.Name = "picLE"
        Me.picLE.Size = New System.Drawing.Size(118, 396)
        Me.picLE.TabIndex = 105
        Me.picLE.TabStop = False
        '
        'picT
        '
        Me.picT.Dock = System.Windows.Forms.DockStyle.Top
        Me.picT.Location = New System.Drawing.Point(118, 59)
        Me.picT.Name = "picT"
        Me.picT.Size = New System.Drawing.Size(1128, 10)
        Me.picT.TabIndex = 106
        Me.picT.TabStop = False
        '
        'picB
        '
        Me.picB.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.picB.Location = New System.Drawing.Point(118, 445)
        Me.picB.Name = "picB"
        Me.picB.Size = New System.Drawing.Size(1128, 10)
        Me.picB.TabIndex = 107
        Me.picB.TabStop = False
        '
        'WebKitBrowser1
        '
        Me.WebKitBrowser1.BackColor = System.Drawing.Color.White
        Me.WebKitBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebKitBrowser1.Location = New System.Drawing.Point(118, 69)
        Me.WebKitBrowser1.Name = "WebKitBrowser1"
        Me.WebKitBrowser1.Size = New System.Drawing.Size(1128, 376)
        Me.WebKitBrowser1.TabIndex = 108
        Me.WebKitBrowser1.Url = New System.Uri("http://www.terra.com.br", System.UriKind.Absolute)
        '
        'lblMTop
        '
        Me.lblMTop.AutoSize = True
        Me.lblMTop.BackColor = System.Drawing.Color.Transparent
        Me.lblMTop.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblMTop.ForeColor = System.Drawing.Color.White
        Me.lblMTop.Location = New System.Drawing.Point(75, 314)
        Me.lblMTop.Name = "lblMTop"
        Me.lblMTop.Size = New System.Drawing.Size(25, 19)
        Me.lblMTop.TabIndex = 237
        Me.lblMTop.Text = "00"
        Me.lblMTop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMTop.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(5, 295)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 19)
        Me.Label1.TabIndex = 238
        Me.Label1.Text = "Margins :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Visible = False
        '
        'lblMBottom
        '
        Me.lblMBottom.AutoSize = True
        Me.lblMBottom.BackColor = System.Drawing.Color.Transparent
        Me.lblMBottom.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblMBottom.ForeColor = System.Drawing.Color.White
        Me.lblMBottom.Location = New System.Drawing.Point(75, 333)
        Me.lblMBottom.Name = "lblMBottom"
        Me.lblMBottom.Size = New System.Drawing.Size(25, 19)
        Me.lblMBottom.TabIndex = 239
        Me.lblMBottom.Text = "00"
        Me.lblMBottom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMBottom.Visible = False
        '
        'lblMLeft
        '
        Me.lblMLeft.AutoSize = True
        Me.lblMLeft.BackColor = System.Drawing.Color.Transparent
        Me.lblMLeft.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblMLeft.ForeColor = System.Drawing.Color.White
        Me.lblMLeft.Location = New System.Drawing.Point(75, 352)
        Me.lblMLeft.Name = "lblMLeft"
        Me.lblMLeft.Size = New System.Drawing.Size(25, 19)
        Me.lblMLeft.TabIndex = 240
        Me.lblMLeft.Text = "00"
        Me.lblMLeft.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMLeft.Visible = False
        '
        'lblMRight
        '
        Me.lblMRight.AutoSize = True
        Me.lblMRight.BackColor = System.Drawing.Color.Transparent
        Me.lblMRight.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblMRight.ForeColor = System.Drawing.Color.White
        Me.lblMRight.Location = New System.Drawing.Point(75, 371)
        Me.lblMRight.Name = "lblMRight"
        Me.lblMRight.Size = New System.Drawing.Size(25, 19)
        Me.lblMRight.TabIndex = 241
        Me.lblMRight.Text = "00"
        Me.lblMRight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMRight.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(5, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 19)
        Me.Label2.TabIndex = 243
        Me.Label2.Text = "Páginas"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblPaginas
        '
        Me.LblPaginas.AutoSize = True
        Me.LblPaginas.BackColor = System.Drawing.Color.Transparent
        Me.LblPaginas.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblPaginas.ForeColor = System.Drawing.Color.White
        Me.LblPaginas.Location = New System.Drawing.Point(75, 106)
        Me.LblPaginas.Name = "LblPaginas"
        Me.LblPaginas.Size = New System.Drawing.Size(25, 19)
        Me.LblPaginas.TabIndex = 242
        Me.LblPaginas.Text = "00"
        Me.LblPaginas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWkit
        '
        Me.lblWkit.AutoSize = True
        Me.lblWkit.BackColor = System.Drawing.Color.Transparent
        Me.lblWkit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblWkit.ForeColor = System.Drawing.Color.White
        Me.lblWkit.Location = New System.Drawing.Point(24, 69)
        Me.lblWkit.Name = "lblWkit"
        Me.lblWkit.Size = New System.Drawing.Size(37, 19)
        Me.lblWkit.TabIndex = 244
        Me.lblWkit.Text = "Wkit"
        Me.lblWkit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblWkit.Visible = False
        '
        'vsPagina
        '
        Me.vsPagina.LargeChange = 1
        Me.vsPagina.Location = New System.Drawing.Point(76, 148)
        Me.vsPagina.Maximum = 2
        Me.vsPagina.Minimum = 1
        Me.vsPagina.Name = "vsPagina"
        Me.vsPagina.Size = New System.Drawing.Size(17, 71)
        Me.vsPagina.TabIndex = 229
        Me.vsPagina.Value = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(17, 157)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 19)
        Me.Label3.TabIndex = 246
        Me.Label3.Text = "Página"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblPagina
        '
        Me.LblPagina.AutoSize = True
        Me.LblPagina.BackColor = System.Drawing.Color.Transparent
        Me.LblPagina.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.LblPagina.ForeColor = System.Drawing.Color.White
        Me.LblPagina.Location = New System.Drawing.Point(42, 176)
        Me.LblPagina.Name = "LblPagina"
        Me.LblPagina.Size = New System.Drawing.Size(25, 19)
        Me.LblPagina.TabIndex = 245
        Me.LblPagina.Text = "00"
        Me.LblPagina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PN_BotaoFlat1
        '
        Me.PN_BotaoFlat1.BackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.BorderSize = 0
        Me.PN_BotaoFlat1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PN_BotaoFlat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PN_BotaoFlat1.Image = CType(resources.GetObject("PN_BotaoFlat1.Image"), System.Drawing.Image)
        Me.PN_BotaoFlat1.Location = New System.Drawing.Point(48, 269)
        Me.PN_BotaoFlat1.Name = "PN_BotaoFlat1"
        Me.PN_BotaoFlat1.PN_ImageOff = My.Resources.Resources.Impressora_B
        Me.PN_BotaoFlat1.PN_ImageOn = My.Resources.Resources.Impressora_P
        Me.PN_BotaoFlat1.Size = New System.Drawing.Size(23, 23)
        Me.PN_BotaoFlat1.TabIndex = 229
        Me.PN_BotaoFlat1.UseVisualStyleBackColor = False
        Me.PN_BotaoFlat1.Visible = False
        '
        'lblTempoPaginas
        '
        Me.lblTempoPaginas.AutoSize = True
        Me.lblTempoPaginas.BackColor = System.Drawing.Color.Transparent
        Me.lblTempoPaginas.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblTempoPaginas.ForeColor = System.Drawing.Color.White
        Me.lblTempoPaginas.Location = New System.Drawing.Point(59, 406)
        Me.lblTempoPaginas.Name = "lblTempoPaginas"
        Me.lblTempoPaginas.Size = New System.Drawing.Size(25, 19)
        Me.lblTempoPaginas.TabIndex = 247
        Me.lblTempoPaginas.Text = "00"
        Me.lblTempoPaginas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTempoPaginas.Visible = False
        '
        'f_Relatorio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1350, 507)
        Me.Controls.Add(Me.lblTempoPaginas)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblPagina)
        Me.Controls.Add(Me.vsPagina)
        Me.Controls.Add(Me.lblWkit)
        Me.Controls.Add(Me.PN_BotaoFlat1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LblPaginas)
        Me.Controls.Add(Me.lblMRight)
        Me.Controls.Add(Me.lblMLeft)
        Me.Controls.Add(Me.lblMBottom)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblMTop)
        Me.Controls.Add(Me.WebKitBrowser1)
        Me.Controls.Add(Me.webPrint)
        Me.Controls.Add(Me.picB)
        Me.Controls.Add(Me.picT)
        Me.Controls.Add(Me.picLE)
        Me.Controls.Add(Me.picLD)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_Relatorio"
        Me.ShowInTaskbar = False
        Me.Text = "Grupo Fiscal"
        Me.barRodape.ResumeLayout(False)
        Me.barRodape.PerformLayout()
        CType(Me.picNada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.picLD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barRodape As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents imgIcon As System.Windows.Forms.Button
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents cmdSair As ZenteVio.PN_BotaoFlat
    Friend WithEvents webPrint As System.Windows.Forms.WebBrowser
    Friend WithEvents cmdImprimir As ZenteVio.PN_BotaoFlat
    Friend WithEvents picLD As System.Windows.Forms.PictureBox
    Friend WithEvents picLE As System.Windows.Forms.PictureBox
    Friend WithEvents picT As System.Windows.Forms.PictureBox
    Friend WithEvents picB As System.Windows.Forms.PictureBox
    Friend WithEvents WebKitBrowser1 As WebKit.WebKitBrowser
    Friend WithEvents lblMTop As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMBottom As System.Windows.Forms.Label
    Friend WithEvents lblMLeft As System.Windows.Forms.Label
    Friend WithEvents lblMRight As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblPaginas As System.Windows.Forms.Label
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents picNada As System.Windows.Forms.PictureBox
    Friend WithEvents PN_BotaoFlat1 As ZenteVio.PN_BotaoFlat
    Friend WithEvents lblWkit As System.Windows.Forms.Label
    Friend WithEvents vsPagina As System.Windows.Forms.VScrollBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblPagina As System.Windows.Forms.Label
    Friend WithEvents txtPaginas As System.Windows.Forms.TextBox
    Friend WithEvents optPaginas As System.Windows.Forms.RadioButton
    Friend WithEvents optTudo As System.Windows.Forms.RadioButton
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblTempoPaginas As System.Windows.Forms.Label
End Class
