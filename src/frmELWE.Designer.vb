<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmELWE
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmELWE))
        Me.MenuELWE = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StrumentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalvaBaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ModificaLogoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalvaWallPaperToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SitoWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InformazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cdSIS = New System.Windows.Forms.OpenFileDialog
        Me.cdLogo = New System.Windows.Forms.SaveFileDialog
        Me.cdWall = New System.Windows.Forms.SaveFileDialog
        Me.txtFile = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.picWall = New System.Windows.Forms.PictureBox
        Me.lblST = New System.Windows.Forms.Label
        Me.lblWP = New System.Windows.Forms.Label
        Me.lblBL = New System.Windows.Forms.Label
        Me.Pb = New System.Windows.Forms.ProgressBar
        Me.MenuELWE.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWall, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuELWE
        '
        Me.MenuELWE.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuELWE.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.StrumentiToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuELWE.Location = New System.Drawing.Point(0, 0)
        Me.MenuELWE.Name = "MenuELWE"
        Me.MenuELWE.Size = New System.Drawing.Size(432, 24)
        Me.MenuELWE.TabIndex = 0
        Me.MenuELWE.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EsciToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'EsciToolStripMenuItem
        '
        Me.EsciToolStripMenuItem.Image = My.Resources.Resources.exit16x16
        Me.EsciToolStripMenuItem.Name = "EsciToolStripMenuItem"
        Me.EsciToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.EsciToolStripMenuItem.Text = "Esci"
        '
        'StrumentiToolStripMenuItem
        '
        Me.StrumentiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalvaBaseToolStripMenuItem, Me.ModificaLogoToolStripMenuItem, Me.SalvaWallPaperToolStripMenuItem})
        Me.StrumentiToolStripMenuItem.Name = "StrumentiToolStripMenuItem"
        Me.StrumentiToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.StrumentiToolStripMenuItem.Text = "Strumenti"
        '
        'SalvaBaseToolStripMenuItem
        '
        Me.SalvaBaseToolStripMenuItem.Enabled = False
        Me.SalvaBaseToolStripMenuItem.Image = My.Resources.Resources.image
        Me.SalvaBaseToolStripMenuItem.Name = "SalvaBaseToolStripMenuItem"
        Me.SalvaBaseToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.SalvaBaseToolStripMenuItem.Text = "Salva Base"
        '
        'ModificaLogoToolStripMenuItem
        '
        Me.ModificaLogoToolStripMenuItem.Enabled = False
        Me.ModificaLogoToolStripMenuItem.Image = My.Resources.Resources.ELC
        Me.ModificaLogoToolStripMenuItem.Name = "ModificaLogoToolStripMenuItem"
        Me.ModificaLogoToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.ModificaLogoToolStripMenuItem.Text = "Modifica Logo"
        '
        'SalvaWallPaperToolStripMenuItem
        '
        Me.SalvaWallPaperToolStripMenuItem.Enabled = False
        Me.SalvaWallPaperToolStripMenuItem.Image = My.Resources.Resources.img
        Me.SalvaWallPaperToolStripMenuItem.Name = "SalvaWallPaperToolStripMenuItem"
        Me.SalvaWallPaperToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.SalvaWallPaperToolStripMenuItem.Text = "Salva WallPaper"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SitoWebToolStripMenuItem, Me.InformazioniToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'SitoWebToolStripMenuItem
        '
        Me.SitoWebToolStripMenuItem.Image = My.Resources.Resources.sitoweb16x16
        Me.SitoWebToolStripMenuItem.Name = "SitoWebToolStripMenuItem"
        Me.SitoWebToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SitoWebToolStripMenuItem.Text = "Sito Web"
        '
        'InformazioniToolStripMenuItem
        '
        Me.InformazioniToolStripMenuItem.Image = My.Resources.Resources.informazioni16x16
        Me.InformazioniToolStripMenuItem.Name = "InformazioniToolStripMenuItem"
        Me.InformazioniToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.InformazioniToolStripMenuItem.Text = "Informazioni"
        '
        'txtFile
        '
        Me.txtFile.Location = New System.Drawing.Point(12, 228)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.ReadOnly = True
        Me.txtFile.Size = New System.Drawing.Size(327, 20)
        Me.txtFile.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(345, 228)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 20)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Scegli"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'picLogo
        '
        Me.picLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picLogo.Location = New System.Drawing.Point(55, 115)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(97, 25)
        Me.picLogo.TabIndex = 3
        Me.picLogo.TabStop = False
        '
        'picWall
        '
        Me.picWall.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picWall.Location = New System.Drawing.Point(239, 53)
        Me.picWall.Name = "picWall"
        Me.picWall.Size = New System.Drawing.Size(176, 144)
        Me.picWall.TabIndex = 4
        Me.picWall.TabStop = False
        '
        'lblST
        '
        Me.lblST.Location = New System.Drawing.Point(14, 212)
        Me.lblST.Name = "lblST"
        Me.lblST.Size = New System.Drawing.Size(325, 12)
        Me.lblST.TabIndex = 5
        Me.lblST.Text = "Scegliere un Tema (*.sis)"
        Me.lblST.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWP
        '
        Me.lblWP.Location = New System.Drawing.Point(240, 40)
        Me.lblWP.Name = "lblWP"
        Me.lblWP.Size = New System.Drawing.Size(174, 13)
        Me.lblWP.TabIndex = 6
        Me.lblWP.Text = "WallPaper"
        Me.lblWP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBL
        '
        Me.lblBL.Location = New System.Drawing.Point(56, 101)
        Me.lblBL.Name = "lblBL"
        Me.lblBL.Size = New System.Drawing.Size(95, 14)
        Me.lblBL.TabIndex = 7
        Me.lblBL.Text = "Base Logo"
        Me.lblBL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Pb
        '
        Me.Pb.Location = New System.Drawing.Point(-8, 255)
        Me.Pb.Name = "Pb"
        Me.Pb.Size = New System.Drawing.Size(448, 10)
        Me.Pb.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Pb.TabIndex = 10
        '
        'frmELWE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(432, 264)
        Me.Controls.Add(Me.Pb)
        Me.Controls.Add(Me.lblBL)
        Me.Controls.Add(Me.lblWP)
        Me.Controls.Add(Me.lblST)
        Me.Controls.Add(Me.picWall)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.MenuELWE)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuELWE
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(448, 300)
        Me.MinimumSize = New System.Drawing.Size(448, 300)
        Me.Name = "frmELWE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Easy Symbian Suite: Easy Logo & WallPaper Extractor"
        Me.MenuELWE.ResumeLayout(False)
        Me.MenuELWE.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWall, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuELWE As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SitoWebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cdSIS As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cdLogo As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cdWall As System.Windows.Forms.SaveFileDialog
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents picWall As System.Windows.Forms.PictureBox
    Friend WithEvents lblST As System.Windows.Forms.Label
    Friend WithEvents lblWP As System.Windows.Forms.Label
    Friend WithEvents lblBL As System.Windows.Forms.Label
    Friend WithEvents Pb As System.Windows.Forms.ProgressBar
    Friend WithEvents StrumentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalvaBaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificaLogoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalvaWallPaperToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
