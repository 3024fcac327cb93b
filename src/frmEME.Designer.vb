<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEME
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEME))
        Me.MenuEME = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SitoWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InformazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lblMBM = New System.Windows.Forms.Label
        Me.btnScegli = New System.Windows.Forms.Button
        Me.lblImg = New System.Windows.Forms.Label
        Me.lstFiles = New System.Windows.Forms.ListBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnSaveAll = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.pb = New System.Windows.Forms.ProgressBar
        Me.oMBM = New System.Windows.Forms.OpenFileDialog
        Me.sBMP = New System.Windows.Forms.SaveFileDialog
        Me.fSave = New System.Windows.Forms.FolderBrowserDialog
        Me.MenuEME.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuEME
        '
        Me.MenuEME.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuEME.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuEME.Location = New System.Drawing.Point(0, 0)
        Me.MenuEME.Name = "MenuEME"
        Me.MenuEME.Size = New System.Drawing.Size(360, 24)
        Me.MenuEME.TabIndex = 0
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
        Me.SitoWebToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.SitoWebToolStripMenuItem.Text = "Sito Web"
        '
        'InformazioniToolStripMenuItem
        '
        Me.InformazioniToolStripMenuItem.Image = My.Resources.Resources.informazioni16x16
        Me.InformazioniToolStripMenuItem.Name = "InformazioniToolStripMenuItem"
        Me.InformazioniToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.InformazioniToolStripMenuItem.Text = "Informazioni"
        '
        'lblMBM
        '
        Me.lblMBM.Location = New System.Drawing.Point(12, 34)
        Me.lblMBM.Name = "lblMBM"
        Me.lblMBM.Size = New System.Drawing.Size(250, 20)
        Me.lblMBM.TabIndex = 1
        Me.lblMBM.Text = "Scegli un file MBM"
        Me.lblMBM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnScegli
        '
        Me.btnScegli.Location = New System.Drawing.Point(268, 32)
        Me.btnScegli.Name = "btnScegli"
        Me.btnScegli.Size = New System.Drawing.Size(80, 24)
        Me.btnScegli.TabIndex = 2
        Me.btnScegli.Text = "Scegli"
        Me.btnScegli.UseVisualStyleBackColor = True
        '
        'lblImg
        '
        Me.lblImg.Location = New System.Drawing.Point(12, 62)
        Me.lblImg.Name = "lblImg"
        Me.lblImg.Size = New System.Drawing.Size(250, 16)
        Me.lblImg.TabIndex = 3
        Me.lblImg.Text = "Immagini del file"
        '
        'lstFiles
        '
        Me.lstFiles.Enabled = False
        Me.lstFiles.FormattingEnabled = True
        Me.lstFiles.Location = New System.Drawing.Point(12, 80)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(250, 160)
        Me.lstFiles.TabIndex = 4
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.Location = New System.Drawing.Point(268, 80)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 36)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Salva Selezionato"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnSaveAll
        '
        Me.btnSaveAll.Enabled = False
        Me.btnSaveAll.Location = New System.Drawing.Point(268, 122)
        Me.btnSaveAll.Name = "btnSaveAll"
        Me.btnSaveAll.Size = New System.Drawing.Size(80, 36)
        Me.btnSaveAll.TabIndex = 6
        Me.btnSaveAll.Text = "Salva Tutto"
        Me.btnSaveAll.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(268, 164)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 36)
        Me.btnDelete.TabIndex = 7
        Me.btnDelete.Text = "Cancella Tutto"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'pb
        '
        Me.pb.Location = New System.Drawing.Point(12, 250)
        Me.pb.Name = "pb"
        Me.pb.Size = New System.Drawing.Size(336, 16)
        Me.pb.TabIndex = 8
        '
        'frmEME
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 278)
        Me.Controls.Add(Me.pb)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSaveAll)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lstFiles)
        Me.Controls.Add(Me.lblImg)
        Me.Controls.Add(Me.btnScegli)
        Me.Controls.Add(Me.lblMBM)
        Me.Controls.Add(Me.MenuEME)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuEME
        Me.MaximizeBox = False
        Me.Name = "frmEME"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Easy Symbian Suite: Easy MBM Extractor"
        Me.MenuEME.ResumeLayout(False)
        Me.MenuEME.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuEME As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SitoWebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblMBM As System.Windows.Forms.Label
    Friend WithEvents btnScegli As System.Windows.Forms.Button
    Friend WithEvents lblImg As System.Windows.Forms.Label
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnSaveAll As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents pb As System.Windows.Forms.ProgressBar
    Friend WithEvents oMBM As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sBMP As System.Windows.Forms.SaveFileDialog
    Friend WithEvents fSave As System.Windows.Forms.FolderBrowserDialog
End Class
