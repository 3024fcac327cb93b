<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmESSC
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Form Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Form Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmESSC))
        Me.esscMenu = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StrumentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportaFotogrammiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportaGifAnimataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreaScreenSaverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SitoWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InformazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lstImg = New System.Windows.Forms.ListBox
        Me.picPreview = New System.Windows.Forms.PictureBox
        Me.tbSS = New System.Windows.Forms.TabControl
        Me.tbFrame = New System.Windows.Forms.TabPage
        Me.tbSetting = New System.Windows.Forms.TabPage
        Me.txtLight = New System.Windows.Forms.TextBox
        Me.lbli = New System.Windows.Forms.Label
        Me.txtDelay = New System.Windows.Forms.TextBox
        Me.lbldf = New System.Windows.Forms.Label
        Me.txtSusp = New System.Windows.Forms.TextBox
        Me.lblts = New System.Windows.Forms.Label
        Me.txtDur = New System.Windows.Forms.TextBox
        Me.lblds = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblns = New System.Windows.Forms.Label
        Me.tbPopup = New System.Windows.Forms.TabPage
        Me.txtPop = New System.Windows.Forms.TextBox
        Me.chkPop = New System.Windows.Forms.CheckBox
        Me.oFrame = New System.Windows.Forms.OpenFileDialog
        Me.sSS = New System.Windows.Forms.SaveFileDialog
        Me.oGif = New System.Windows.Forms.OpenFileDialog
        Me.pbEssc = New System.Windows.Forms.ProgressBar
        Me.esscMenu.SuspendLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbSS.SuspendLayout()
        Me.tbFrame.SuspendLayout()
        Me.tbSetting.SuspendLayout()
        Me.tbPopup.SuspendLayout()
        Me.SuspendLayout()
        '
        'esscMenu
        '
        Me.esscMenu.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.esscMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.StrumentiToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.esscMenu.Location = New System.Drawing.Point(0, 0)
        Me.esscMenu.Name = "esscMenu"
        Me.esscMenu.Size = New System.Drawing.Size(526, 24)
        Me.esscMenu.TabIndex = 0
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
        Me.StrumentiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportaFotogrammiToolStripMenuItem, Me.ImportaGifAnimataToolStripMenuItem, Me.CreaScreenSaverToolStripMenuItem})
        Me.StrumentiToolStripMenuItem.Name = "StrumentiToolStripMenuItem"
        Me.StrumentiToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.StrumentiToolStripMenuItem.Text = "Strumenti"
        '
        'ImportaFotogrammiToolStripMenuItem
        '
        Me.ImportaFotogrammiToolStripMenuItem.Image = My.Resources.Resources.AQUA_ICONS_APPLICATION_ICONOGRAPHERX
        Me.ImportaFotogrammiToolStripMenuItem.Name = "ImportaFotogrammiToolStripMenuItem"
        Me.ImportaFotogrammiToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ImportaFotogrammiToolStripMenuItem.Text = "Importa Fotogrammi"
        '
        'ImportaGifAnimataToolStripMenuItem
        '
        Me.ImportaGifAnimataToolStripMenuItem.Enabled = False
        Me.ImportaGifAnimataToolStripMenuItem.Image = My.Resources.Resources.kviu
        Me.ImportaGifAnimataToolStripMenuItem.Name = "ImportaGifAnimataToolStripMenuItem"
        Me.ImportaGifAnimataToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ImportaGifAnimataToolStripMenuItem.Text = "Importa Gif Animata"
        '
        'CreaScreenSaverToolStripMenuItem
        '
        Me.CreaScreenSaverToolStripMenuItem.Enabled = False
        Me.CreaScreenSaverToolStripMenuItem.Image = My.Resources.Resources.AQUA_ICONS_DRIVE_UTILITIES_HD
        Me.CreaScreenSaverToolStripMenuItem.Name = "CreaScreenSaverToolStripMenuItem"
        Me.CreaScreenSaverToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.CreaScreenSaverToolStripMenuItem.Text = "Crea ScreenSaver"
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
        'lstImg
        '
        Me.lstImg.FormattingEnabled = True
        Me.lstImg.Location = New System.Drawing.Point(6, 7)
        Me.lstImg.Name = "lstImg"
        Me.lstImg.Size = New System.Drawing.Size(230, 290)
        Me.lstImg.TabIndex = 1
        '
        'picPreview
        '
        Me.picPreview.BackColor = System.Drawing.Color.White
        Me.picPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPreview.Location = New System.Drawing.Point(242, 7)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(250, 290)
        Me.picPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPreview.TabIndex = 2
        Me.picPreview.TabStop = False
        '
        'tbSS
        '
        Me.tbSS.Controls.Add(Me.tbFrame)
        Me.tbSS.Controls.Add(Me.tbSetting)
        Me.tbSS.Controls.Add(Me.tbPopup)
        Me.tbSS.Location = New System.Drawing.Point(12, 33)
        Me.tbSS.Name = "tbSS"
        Me.tbSS.SelectedIndex = 0
        Me.tbSS.Size = New System.Drawing.Size(506, 332)
        Me.tbSS.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tbSS.TabIndex = 3
        '
        'tbFrame
        '
        Me.tbFrame.BackColor = System.Drawing.SystemColors.Window
        Me.tbFrame.Controls.Add(Me.lstImg)
        Me.tbFrame.Controls.Add(Me.picPreview)
        Me.tbFrame.Location = New System.Drawing.Point(4, 22)
        Me.tbFrame.Name = "tbFrame"
        Me.tbFrame.Padding = New System.Windows.Forms.Padding(3)
        Me.tbFrame.Size = New System.Drawing.Size(498, 306)
        Me.tbFrame.TabIndex = 0
        Me.tbFrame.Text = "Fotogrammi"
        Me.tbFrame.UseVisualStyleBackColor = True
        '
        'tbSetting
        '
        Me.tbSetting.BackColor = System.Drawing.SystemColors.Window
        Me.tbSetting.Controls.Add(Me.txtLight)
        Me.tbSetting.Controls.Add(Me.lbli)
        Me.tbSetting.Controls.Add(Me.txtDelay)
        Me.tbSetting.Controls.Add(Me.lbldf)
        Me.tbSetting.Controls.Add(Me.txtSusp)
        Me.tbSetting.Controls.Add(Me.lblts)
        Me.tbSetting.Controls.Add(Me.txtDur)
        Me.tbSetting.Controls.Add(Me.lblds)
        Me.tbSetting.Controls.Add(Me.txtName)
        Me.tbSetting.Controls.Add(Me.lblns)
        Me.tbSetting.Location = New System.Drawing.Point(4, 22)
        Me.tbSetting.Name = "tbSetting"
        Me.tbSetting.Padding = New System.Windows.Forms.Padding(3)
        Me.tbSetting.Size = New System.Drawing.Size(498, 306)
        Me.tbSetting.TabIndex = 1
        Me.tbSetting.Text = "Impostazioni"
        Me.tbSetting.UseVisualStyleBackColor = True
        '
        'txtLight
        '
        Me.txtLight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLight.Location = New System.Drawing.Point(168, 271)
        Me.txtLight.Name = "txtLight"
        Me.txtLight.Size = New System.Drawing.Size(314, 20)
        Me.txtLight.TabIndex = 9
        Me.txtLight.Text = "0"
        Me.txtLight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbli
        '
        Me.lbli.AutoSize = True
        Me.lbli.Location = New System.Drawing.Point(6, 274)
        Me.lbli.Name = "lbli"
        Me.lbli.Size = New System.Drawing.Size(70, 13)
        Me.lbli.TabIndex = 8
        Me.lbli.Text = "Illuminazione:"
        Me.lbli.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtDelay
        '
        Me.txtDelay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDelay.Location = New System.Drawing.Point(168, 208)
        Me.txtDelay.Name = "txtDelay"
        Me.txtDelay.Size = New System.Drawing.Size(314, 20)
        Me.txtDelay.TabIndex = 7
        Me.txtDelay.Text = "200000"
        Me.txtDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbldf
        '
        Me.lbldf.AutoSize = True
        Me.lbldf.Location = New System.Drawing.Point(6, 211)
        Me.lbldf.Name = "lbldf"
        Me.lbldf.Size = New System.Drawing.Size(99, 13)
        Me.lbldf.TabIndex = 6
        Me.lbldf.Text = "Durata Fotogrammi:"
        Me.lbldf.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtSusp
        '
        Me.txtSusp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSusp.Location = New System.Drawing.Point(168, 146)
        Me.txtSusp.Name = "txtSusp"
        Me.txtSusp.Size = New System.Drawing.Size(314, 20)
        Me.txtSusp.TabIndex = 5
        Me.txtSusp.Text = "0"
        Me.txtSusp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblts
        '
        Me.lblts.AutoSize = True
        Me.lblts.Location = New System.Drawing.Point(6, 149)
        Me.lblts.Name = "lblts"
        Me.lblts.Size = New System.Drawing.Size(118, 13)
        Me.lblts.TabIndex = 4
        Me.lblts.Text = "Tempo di Sospensione:"
        Me.lblts.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtDur
        '
        Me.txtDur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDur.Location = New System.Drawing.Point(168, 86)
        Me.txtDur.Name = "txtDur"
        Me.txtDur.Size = New System.Drawing.Size(314, 20)
        Me.txtDur.TabIndex = 3
        Me.txtDur.Text = "60000000"
        Me.txtDur.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblds
        '
        Me.lblds.AutoSize = True
        Me.lblds.Location = New System.Drawing.Point(6, 89)
        Me.lblds.Name = "lblds"
        Me.lblds.Size = New System.Drawing.Size(107, 13)
        Me.lblds.TabIndex = 2
        Me.lblds.Text = "Durata ScreenSaver:"
        Me.lblds.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtName
        '
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName.Location = New System.Drawing.Point(168, 26)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(314, 20)
        Me.txtName.TabIndex = 1
        Me.txtName.Text = "ScreenSaver"
        Me.txtName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblns
        '
        Me.lblns.AutoSize = True
        Me.lblns.Location = New System.Drawing.Point(6, 29)
        Me.lblns.Name = "lblns"
        Me.lblns.Size = New System.Drawing.Size(103, 13)
        Me.lblns.TabIndex = 0
        Me.lblns.Text = "Nome ScreenSaver:"
        Me.lblns.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tbPopup
        '
        Me.tbPopup.BackColor = System.Drawing.SystemColors.Window
        Me.tbPopup.Controls.Add(Me.txtPop)
        Me.tbPopup.Controls.Add(Me.chkPop)
        Me.tbPopup.Location = New System.Drawing.Point(4, 22)
        Me.tbPopup.Name = "tbPopup"
        Me.tbPopup.Padding = New System.Windows.Forms.Padding(3)
        Me.tbPopup.Size = New System.Drawing.Size(498, 306)
        Me.tbPopup.TabIndex = 2
        Me.tbPopup.Text = "Pop-Up"
        Me.tbPopup.UseVisualStyleBackColor = True
        '
        'txtPop
        '
        Me.txtPop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPop.Enabled = False
        Me.txtPop.Location = New System.Drawing.Point(6, 39)
        Me.txtPop.Multiline = True
        Me.txtPop.Name = "txtPop"
        Me.txtPop.Size = New System.Drawing.Size(486, 258)
        Me.txtPop.TabIndex = 1
        '
        'chkPop
        '
        Me.chkPop.AutoSize = True
        Me.chkPop.Location = New System.Drawing.Point(192, 14)
        Me.chkPop.Name = "chkPop"
        Me.chkPop.Size = New System.Drawing.Size(92, 17)
        Me.chkPop.TabIndex = 0
        Me.chkPop.Text = "Attiva Pop-Up"
        Me.chkPop.UseVisualStyleBackColor = True
        '
        'oFrame
        '
        Me.oFrame.Filter = "Bitmap|*.bmp"
        Me.oFrame.Multiselect = True
        '
        'oGif
        '
        Me.oGif.FileName = "oGif"
        Me.oGif.Filter = "Gif Animata|*.gif"
        '
        'pbEssc
        '
        Me.pbEssc.Location = New System.Drawing.Point(-8, 370)
        Me.pbEssc.Name = "pbEssc"
        Me.pbEssc.Size = New System.Drawing.Size(542, 10)
        Me.pbEssc.TabIndex = 4
        '
        'frmESSC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(526, 378)
        Me.Controls.Add(Me.pbEssc)
        Me.Controls.Add(Me.tbSS)
        Me.Controls.Add(Me.esscMenu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.esscMenu
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(542, 414)
        Me.MinimumSize = New System.Drawing.Size(542, 414)
        Me.Name = "frmESSC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Easy Symbian Suite: Easy ScreenSaver Creator"
        Me.esscMenu.ResumeLayout(False)
        Me.esscMenu.PerformLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbSS.ResumeLayout(False)
        Me.tbFrame.ResumeLayout(False)
        Me.tbSetting.ResumeLayout(False)
        Me.tbSetting.PerformLayout()
        Me.tbPopup.ResumeLayout(False)
        Me.tbPopup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents esscMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StrumentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportaFotogrammiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportaGifAnimataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreaScreenSaverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SitoWebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lstImg As System.Windows.Forms.ListBox
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents tbSS As System.Windows.Forms.TabControl
    Friend WithEvents tbFrame As System.Windows.Forms.TabPage
    Friend WithEvents tbSetting As System.Windows.Forms.TabPage
    Friend WithEvents tbPopup As System.Windows.Forms.TabPage
    Friend WithEvents oFrame As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sSS As System.Windows.Forms.SaveFileDialog
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblns As System.Windows.Forms.Label
    Friend WithEvents oGif As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtLight As System.Windows.Forms.TextBox
    Friend WithEvents lbli As System.Windows.Forms.Label
    Friend WithEvents txtDelay As System.Windows.Forms.TextBox
    Friend WithEvents lbldf As System.Windows.Forms.Label
    Friend WithEvents txtSusp As System.Windows.Forms.TextBox
    Friend WithEvents lblts As System.Windows.Forms.Label
    Friend WithEvents txtDur As System.Windows.Forms.TextBox
    Friend WithEvents lblds As System.Windows.Forms.Label
    Friend WithEvents txtPop As System.Windows.Forms.TextBox
    Friend WithEvents chkPop As System.Windows.Forms.CheckBox
    Friend WithEvents pbEssc As System.Windows.Forms.ProgressBar
End Class
