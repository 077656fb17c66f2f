<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Splash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_Splash))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.picIcone = New System.Windows.Forms.PictureBox()
        Me.barRodape = New System.Windows.Forms.StatusStrip()
        Me.LblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LblVersaoBuild = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LblVersaoNome = New System.Windows.Forms.Label()
        Me.picSplash = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.barTitulo.SuspendLayout()
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.barRodape.SuspendLayout()
        CType(Me.picSplash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.picIcone)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Margin = New System.Windows.Forms.Padding(2)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(886, 59)
        Me.barTitulo.TabIndex = 102
        '
        'picIcone
        '
        Me.picIcone.Image = My.Resources.Resources.Logo__Veltatia_Hb
        Me.picIcone.Location = New System.Drawing.Point(21, 2)
        Me.picIcone.Name = "picIcone"
        Me.picIcone.Size = New System.Drawing.Size(234, 56)
        Me.picIcone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picIcone.TabIndex = 176
        Me.picIcone.TabStop = False
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.barRodape.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LblStatus, Me.ToolStripStatusLabel2, Me.LblVersaoBuild})
        Me.barRodape.Location = New System.Drawing.Point(0, 482)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Size = New System.Drawing.Size(886, 25)
        Me.barRodape.TabIndex = 103
        Me.barRodape.Text = "StatusStrip1"
        '
        'LblStatus
        '
        Me.LblStatus.ActiveLinkColor = System.Drawing.Color.Gray
        Me.LblStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LblStatus.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.LblStatus.ForeColor = System.Drawing.Color.White
        Me.LblStatus.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(710, 20)
        Me.LblStatus.Spring = True
        Me.LblStatus.Text = "Iniciando..."
        Me.LblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(112, 20)
        Me.ToolStripStatusLabel2.Text = "    Compilação :"
        '
        'LblVersaoBuild
        '
        Me.LblVersaoBuild.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.LblVersaoBuild.ForeColor = System.Drawing.Color.White
        Me.LblVersaoBuild.Name = "LblVersaoBuild"
        Me.LblVersaoBuild.Size = New System.Drawing.Size(39, 20)
        Me.LblVersaoBuild.Text = "1.0.0"
        '
        'LblVersaoNome
        '
        Me.LblVersaoNome.AutoSize = True
        Me.LblVersaoNome.BackColor = System.Drawing.Color.Transparent
        Me.LblVersaoNome.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVersaoNome.ForeColor = System.Drawing.Color.SaddleBrown
        Me.LblVersaoNome.Location = New System.Drawing.Point(184, 267)
        Me.LblVersaoNome.Name = "LblVersaoNome"
        Me.LblVersaoNome.Size = New System.Drawing.Size(226, 65)
        Me.LblVersaoNome.TabIndex = 107
        Me.LblVersaoNome.Text = "Versão xx"
        Me.LblVersaoNome.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'picSplash
        '
        Me.picSplash.BackColor = System.Drawing.Color.Transparent
        Me.picSplash.Image = My.Resources.Resources.SimpliciaGold
        Me.picSplash.Location = New System.Drawing.Point(185, 104)
        Me.picSplash.Name = "picSplash"
        Me.picSplash.Size = New System.Drawing.Size(551, 304)
        Me.picSplash.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSplash.TabIndex = 177
        Me.picSplash.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 405)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(886, 77)
        Me.Panel1.TabIndex = 178
        Me.Panel1.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(0, 50)
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.MidnightBlue
        Me.LinkLabel1.Location = New System.Drawing.Point(547, 37)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(303, 36)
        Me.LinkLabel1.TabIndex = 3
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.suporte-erp.example"
        Me.LinkLabel1.UseCompatibleTextRendering = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(19, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Aviso : Covid-19"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(371, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "SUPORTE"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(203, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(649, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Estamos prestando                         em formato home office, contatos em nosso" & _
            " site"
        '
        'f_Splash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.Splash_f
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(886, 507)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.picSplash)
        Me.Controls.Add(Me.LblVersaoNome)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "f_Splash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Iniciando"
        Me.barTitulo.ResumeLayout(False)
        CType(Me.picIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.barRodape.ResumeLayout(False)
        Me.barRodape.PerformLayout()
        CType(Me.picSplash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents barRodape As System.Windows.Forms.StatusStrip
    Friend WithEvents LblVersaoNome As System.Windows.Forms.Label
    Friend WithEvents LblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LblVersaoBuild As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents picIcone As System.Windows.Forms.PictureBox
    Friend WithEvents picSplash As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
