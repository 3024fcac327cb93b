<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuMain = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LinguaggioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EsciToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ApplicazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EasySISCreatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EasyLWExtractorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EasyMBMCreatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EasyMBMExtractorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EasyLogoCreatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EasyWallPaperCreatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EasyScreenSaverCreatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SitoWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RegistraSuiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InformazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Button1 = New System.Windows.Forms.Button
        ' Mono's NotifyIcon(container) leaves the container, so the form's Dispose would not remove the tray icon; on Windows Add finds it already there.
        Me.iconaST = New System.Windows.Forms.NotifyIcon(Me.components) : Me.components.Add(Me.iconaST)
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.tmr_esc = New System.Windows.Forms.Timer(Me.components)
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.MenuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuMain
        '
        Me.MenuMain.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ApplicazioniToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuMain.Location = New System.Drawing.Point(0, 0)
        Me.MenuMain.Name = "MenuMain"
        Me.MenuMain.Size = New System.Drawing.Size(395, 24)
        Me.MenuMain.TabIndex = 0
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LinguaggioToolStripMenuItem, Me.EsciToolStripMenuItem1})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'LinguaggioToolStripMenuItem
        '
        Me.LinguaggioToolStripMenuItem.Image = My.Resources.Resources.lingua
        Me.LinguaggioToolStripMenuItem.Name = "LinguaggioToolStripMenuItem"
        Me.LinguaggioToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LinguaggioToolStripMenuItem.Text = "Linguaggio"
        '
        'EsciToolStripMenuItem1
        '
        Me.EsciToolStripMenuItem1.Image = My.Resources.Resources.exit16x16
        Me.EsciToolStripMenuItem1.Name = "EsciToolStripMenuItem1"
        Me.EsciToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.EsciToolStripMenuItem1.Text = "Esci"
        '
        'ApplicazioniToolStripMenuItem
        '
        Me.ApplicazioniToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EasySISCreatorToolStripMenuItem, Me.EasyLWExtractorToolStripMenuItem, Me.EasyMBMCreatorToolStripMenuItem, Me.EasyMBMExtractorToolStripMenuItem, Me.EasyLogoCreatorToolStripMenuItem, Me.EasyWallPaperCreatorToolStripMenuItem, Me.EasyScreenSaverCreatorToolStripMenuItem})
        Me.ApplicazioniToolStripMenuItem.Name = "ApplicazioniToolStripMenuItem"
        Me.ApplicazioniToolStripMenuItem.Size = New System.Drawing.Size(84, 20)
        Me.ApplicazioniToolStripMenuItem.Text = "Applicazioni"
        '
        'EasySISCreatorToolStripMenuItem
        '
        Me.EasySISCreatorToolStripMenuItem.Image = My.Resources.Resources.ESC_Icon48
        Me.EasySISCreatorToolStripMenuItem.Name = "EasySISCreatorToolStripMenuItem"
        Me.EasySISCreatorToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.EasySISCreatorToolStripMenuItem.Text = "Easy SIS Creator"
        '
        'EasyLWExtractorToolStripMenuItem
        '
        Me.EasyLWExtractorToolStripMenuItem.Image = My.Resources.Resources.ELWE_Icon
        Me.EasyLWExtractorToolStripMenuItem.Name = "EasyLWExtractorToolStripMenuItem"
        Me.EasyLWExtractorToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.EasyLWExtractorToolStripMenuItem.Text = "Easy LW Extractor"
        '
        'EasyMBMCreatorToolStripMenuItem
        '
        Me.EasyMBMCreatorToolStripMenuItem.Image = My.Resources.Resources.EMCIcon
        Me.EasyMBMCreatorToolStripMenuItem.Name = "EasyMBMCreatorToolStripMenuItem"
        Me.EasyMBMCreatorToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.EasyMBMCreatorToolStripMenuItem.Text = "Easy MBM Creator"
        '
        'EasyMBMExtractorToolStripMenuItem
        '
        Me.EasyMBMExtractorToolStripMenuItem.Image = My.Resources.Resources.EME_Icon
        Me.EasyMBMExtractorToolStripMenuItem.Name = "EasyMBMExtractorToolStripMenuItem"
        Me.EasyMBMExtractorToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.EasyMBMExtractorToolStripMenuItem.Text = "Easy MBM Extractor"
        '
        'EasyLogoCreatorToolStripMenuItem
        '
        Me.EasyLogoCreatorToolStripMenuItem.Image = My.Resources.Resources.ELC
        Me.EasyLogoCreatorToolStripMenuItem.Name = "EasyLogoCreatorToolStripMenuItem"
        Me.EasyLogoCreatorToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.EasyLogoCreatorToolStripMenuItem.Text = "Easy Logo Creator"
        '
        'EasyWallPaperCreatorToolStripMenuItem
        '
        Me.EasyWallPaperCreatorToolStripMenuItem.Image = My.Resources.Resources.ewc
        Me.EasyWallPaperCreatorToolStripMenuItem.Name = "EasyWallPaperCreatorToolStripMenuItem"
        Me.EasyWallPaperCreatorToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.EasyWallPaperCreatorToolStripMenuItem.Text = "Easy WallPaper Creator"
        '
        'EasyScreenSaverCreatorToolStripMenuItem
        '
        Me.EasyScreenSaverCreatorToolStripMenuItem.Image = My.Resources.Resources.ESSC5
        Me.EasyScreenSaverCreatorToolStripMenuItem.Name = "EasyScreenSaverCreatorToolStripMenuItem"
        Me.EasyScreenSaverCreatorToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.EasyScreenSaverCreatorToolStripMenuItem.Text = "Easy ScreenSaver Creator"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SitoWebToolStripMenuItem, Me.RegistraSuiteToolStripMenuItem, Me.InformazioniToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'SitoWebToolStripMenuItem
        '
        Me.SitoWebToolStripMenuItem.Image = My.Resources.Resources.sitoweb16x16
        Me.SitoWebToolStripMenuItem.Name = "SitoWebToolStripMenuItem"
        Me.SitoWebToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.SitoWebToolStripMenuItem.Text = "Sito Web"
        '
        'RegistraSuiteToolStripMenuItem
        '
        Me.RegistraSuiteToolStripMenuItem.Image = My.Resources.Resources.Applications_2
        Me.RegistraSuiteToolStripMenuItem.Name = "RegistraSuiteToolStripMenuItem"
        Me.RegistraSuiteToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.RegistraSuiteToolStripMenuItem.Text = "Registra Suite"
        '
        'InformazioniToolStripMenuItem
        '
        Me.InformazioniToolStripMenuItem.Image = My.Resources.Resources.informazioni16x16
        Me.InformazioniToolStripMenuItem.Name = "InformazioniToolStripMenuItem"
        Me.InformazioniToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.InformazioniToolStripMenuItem.Text = "Informazioni"
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.EMCIcon
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Location = New System.Drawing.Point(120, 31)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(48, 48)
        Me.Button1.TabIndex = 1
        Me.Button1.UseVisualStyleBackColor = True
        '
        'iconaST
        '
        Me.iconaST.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.iconaST.BalloonTipTitle = "Easy Symbian Suite"
        Me.iconaST.Visible = True
        '
        'Button2
        '
        Me.Button2.BackgroundImage = My.Resources.Resources.ELWE_Icon
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.Location = New System.Drawing.Point(66, 31)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(48, 48)
        Me.Button2.TabIndex = 2
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackgroundImage = My.Resources.Resources.ESC_Icon48
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.Location = New System.Drawing.Point(12, 31)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(48, 48)
        Me.Button3.TabIndex = 3
        Me.Button3.UseVisualStyleBackColor = True
        '
        'tmr_esc
        '
        Me.tmr_esc.Interval = 10
        '
        'Button4
        '
        Me.Button4.BackgroundImage = My.Resources.Resources.EME_Icon
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button4.Location = New System.Drawing.Point(174, 31)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(48, 48)
        Me.Button4.TabIndex = 4
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackgroundImage = My.Resources.Resources.ELC
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button5.Location = New System.Drawing.Point(228, 31)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(48, 48)
        Me.Button5.TabIndex = 5
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.BackgroundImage = My.Resources.Resources.ewc
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button6.Location = New System.Drawing.Point(282, 31)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(48, 48)
        Me.Button6.TabIndex = 6
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.BackgroundImage = My.Resources.Resources.ESSC5
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button7.Location = New System.Drawing.Point(336, 31)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(48, 48)
        Me.Button7.TabIndex = 7
        Me.Button7.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(395, 88)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.MenuMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuMain
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(411, 124)
        Me.MinimumSize = New System.Drawing.Size(411, 124)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Easy Symbian Suite"
        Me.MenuMain.ResumeLayout(False)
        Me.MenuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApplicazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EasySISCreatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EasyLWExtractorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EasyMBMCreatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EasyMBMExtractorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EasyLogoCreatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EasyWallPaperCreatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EasyScreenSaverCreatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SitoWebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsciToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents iconaST As System.Windows.Forms.NotifyIcon
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents tmr_esc As System.Windows.Forms.Timer
    Friend WithEvents RegistraSuiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents LinguaggioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
