<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmELC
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
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmELC))
        Me.MenuELC = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StrumentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CaricaBaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportaLogoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalvaLogoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SitoWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lblLL = New System.Windows.Forms.Label
        Me.lblLO = New System.Windows.Forms.Label
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.cmbLogo = New System.Windows.Forms.ComboBox
        Me.oFile = New System.Windows.Forms.OpenFileDialog
        Me.sFile = New System.Windows.Forms.SaveFileDialog
        Me.oLogo = New System.Windows.Forms.OpenFileDialog
        Me.MenuELC.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuELC
        '
        Me.MenuELC.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuELC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.StrumentiToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuELC.Location = New System.Drawing.Point(0, 0)
        Me.MenuELC.Name = "MenuELC"
        Me.MenuELC.Size = New System.Drawing.Size(335, 24)
        Me.MenuELC.TabIndex = 0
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
        Me.EsciToolStripMenuItem.Size = New System.Drawing.Size(94, 22)
        Me.EsciToolStripMenuItem.Text = "Esci"
        '
        'StrumentiToolStripMenuItem
        '
        Me.StrumentiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CaricaBaseToolStripMenuItem, Me.ImportaLogoToolStripMenuItem, Me.SalvaLogoToolStripMenuItem})
        Me.StrumentiToolStripMenuItem.Name = "StrumentiToolStripMenuItem"
        Me.StrumentiToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.StrumentiToolStripMenuItem.Text = "Strumenti"
        '
        'CaricaBaseToolStripMenuItem
        '
        Me.CaricaBaseToolStripMenuItem.Image = My.Resources.Resources.img
        Me.CaricaBaseToolStripMenuItem.Name = "CaricaBaseToolStripMenuItem"
        Me.CaricaBaseToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CaricaBaseToolStripMenuItem.Text = "Carica Base"
        '
        'ImportaLogoToolStripMenuItem
        '
        Me.ImportaLogoToolStripMenuItem.Enabled = False
        Me.ImportaLogoToolStripMenuItem.Image = My.Resources.Resources.image
        Me.ImportaLogoToolStripMenuItem.Name = "ImportaLogoToolStripMenuItem"
        Me.ImportaLogoToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ImportaLogoToolStripMenuItem.Text = "Importa Logo"
        '
        'SalvaLogoToolStripMenuItem
        '
        Me.SalvaLogoToolStripMenuItem.Enabled = False
        Me.SalvaLogoToolStripMenuItem.Image = My.Resources.Resources.salva16x16
        Me.SalvaLogoToolStripMenuItem.Name = "SalvaLogoToolStripMenuItem"
        Me.SalvaLogoToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SalvaLogoToolStripMenuItem.Text = "Salva Logo"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SitoWebToolStripMenuItem, Me.InfoToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'SitoWebToolStripMenuItem
        '
        Me.SitoWebToolStripMenuItem.Image = My.Resources.Resources.sitoweb16x16
        Me.SitoWebToolStripMenuItem.Name = "SitoWebToolStripMenuItem"
        Me.SitoWebToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.SitoWebToolStripMenuItem.Text = "Sito Web"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Image = My.Resources.Resources.informazioni16x16
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.InfoToolStripMenuItem.Text = "Informazioni"
        '
        'lblLL
        '
        Me.lblLL.AutoSize = True
        Me.lblLL.Location = New System.Drawing.Point(10, 42)
        Me.lblLL.Name = "lblLL"
        Me.lblLL.Size = New System.Drawing.Size(61, 13)
        Me.lblLL.TabIndex = 2
        Me.lblLL.Text = "Lista Loghi:"
        '
        'lblLO
        '
        Me.lblLO.Location = New System.Drawing.Point(215, 42)
        Me.lblLO.Name = "lblLO"
        Me.lblLO.Size = New System.Drawing.Size(97, 13)
        Me.lblLO.TabIndex = 3
        Me.lblLO.Text = "Logo Operatore:"
        Me.lblLO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.SystemColors.Window
        Me.picLogo.Location = New System.Drawing.Point(215, 58)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(97, 25)
        Me.picLogo.TabIndex = 4
        Me.picLogo.TabStop = False
        '
        'cmbLogo
        '
        Me.cmbLogo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLogo.Enabled = False
        Me.cmbLogo.FormattingEnabled = True
        Me.cmbLogo.Location = New System.Drawing.Point(10, 62)
        Me.cmbLogo.Name = "cmbLogo"
        Me.cmbLogo.Size = New System.Drawing.Size(184, 21)
        Me.cmbLogo.Sorted = True
        Me.cmbLogo.TabIndex = 5
        '
        'oFile
        '
        Me.oFile.Filter = "Bitmap|*.bmp"
        '
        'sFile
        '
        Me.sFile.Filter = "Bitmap|*.bmp"
        '
        'frmELC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(335, 103)
        Me.Controls.Add(Me.cmbLogo)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lblLO)
        Me.Controls.Add(Me.lblLL)
        Me.Controls.Add(Me.MenuELC)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuELC
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(351, 139)
        Me.MinimumSize = New System.Drawing.Size(351, 139)
        Me.Name = "frmELC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Easy Symbian Suite: Easy Logo Creator"
        Me.MenuELC.ResumeLayout(False)
        Me.MenuELC.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuELC As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StrumentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaricaBaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalvaLogoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SitoWebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblLL As System.Windows.Forms.Label
    Friend WithEvents lblLO As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents cmbLogo As System.Windows.Forms.ComboBox
    Friend WithEvents oFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ImportaLogoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents oLogo As System.Windows.Forms.OpenFileDialog
End Class
