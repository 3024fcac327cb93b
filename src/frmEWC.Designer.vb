<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEWC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEWC))
        Me.MenuEWC = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SitoWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InformazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.txtImg = New System.Windows.Forms.TextBox
        Me.btnScegli = New System.Windows.Forms.Button
        Me.lblImg = New System.Windows.Forms.Label
        Me.cmbFormato = New System.Windows.Forms.ComboBox
        Me.lbld = New System.Windows.Forms.Label
        Me.txtW = New System.Windows.Forms.TextBox
        Me.txtH = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.oImg = New System.Windows.Forms.OpenFileDialog
        Me.sImg = New System.Windows.Forms.SaveFileDialog
        Me.MenuEWC.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuEWC
        '
        Me.MenuEWC.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuEWC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuEWC.Location = New System.Drawing.Point(0, 0)
        Me.MenuEWC.Name = "MenuEWC"
        Me.MenuEWC.Size = New System.Drawing.Size(473, 24)
        Me.MenuEWC.TabIndex = 0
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
        Me.EsciToolStripMenuItem.Image = Global.Easy_Symbian_Suite.My.Resources.Resources.exit16x16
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
        Me.SitoWebToolStripMenuItem.Image = Global.Easy_Symbian_Suite.My.Resources.Resources.sitoweb16x16
        Me.SitoWebToolStripMenuItem.Name = "SitoWebToolStripMenuItem"
        Me.SitoWebToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.SitoWebToolStripMenuItem.Text = "Sito Web"
        '
        'InformazioniToolStripMenuItem
        '
        Me.InformazioniToolStripMenuItem.Image = Global.Easy_Symbian_Suite.My.Resources.Resources.informazioni16x16
        Me.InformazioniToolStripMenuItem.Name = "InformazioniToolStripMenuItem"
        Me.InformazioniToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.InformazioniToolStripMenuItem.Text = "Informazioni"
        '
        'txtImg
        '
        Me.txtImg.Location = New System.Drawing.Point(12, 58)
        Me.txtImg.Name = "txtImg"
        Me.txtImg.ReadOnly = True
        Me.txtImg.Size = New System.Drawing.Size(370, 20)
        Me.txtImg.TabIndex = 1
        '
        'btnScegli
        '
        Me.btnScegli.Location = New System.Drawing.Point(388, 58)
        Me.btnScegli.Name = "btnScegli"
        Me.btnScegli.Size = New System.Drawing.Size(74, 20)
        Me.btnScegli.TabIndex = 2
        Me.btnScegli.Text = "Scegli"
        Me.btnScegli.UseVisualStyleBackColor = True
        '
        'lblImg
        '
        Me.lblImg.Location = New System.Drawing.Point(12, 44)
        Me.lblImg.Name = "lblImg"
        Me.lblImg.Size = New System.Drawing.Size(369, 14)
        Me.lblImg.TabIndex = 3
        Me.lblImg.Text = "Seleziona un Immagine da Ridimensionare:"
        Me.lblImg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbFormato
        '
        Me.cmbFormato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormato.Enabled = False
        Me.cmbFormato.FormattingEnabled = True
        Me.cmbFormato.Location = New System.Drawing.Point(179, 124)
        Me.cmbFormato.Name = "cmbFormato"
        Me.cmbFormato.Size = New System.Drawing.Size(96, 21)
        Me.cmbFormato.TabIndex = 4
        '
        'lbld
        '
        Me.lbld.Location = New System.Drawing.Point(158, 107)
        Me.lbld.Name = "lbld"
        Me.lbld.Size = New System.Drawing.Size(137, 14)
        Me.lbld.TabIndex = 5
        Me.lbld.Text = "Dimensione Finale:"
        Me.lbld.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtW
        '
        Me.txtW.Enabled = False
        Me.txtW.Location = New System.Drawing.Point(160, 162)
        Me.txtW.Name = "txtW"
        Me.txtW.Size = New System.Drawing.Size(50, 20)
        Me.txtW.TabIndex = 6
        Me.txtW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtH
        '
        Me.txtH.Enabled = False
        Me.txtH.Location = New System.Drawing.Point(245, 162)
        Me.txtH.Name = "txtH"
        Me.txtH.Size = New System.Drawing.Size(50, 20)
        Me.txtH.TabIndex = 7
        Me.txtH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(218, 162)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 20)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "X"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.Location = New System.Drawing.Point(179, 210)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(96, 27)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Salva Immagine"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'sImg
        '
        Me.sImg.Filter = "Jpg Image|*.jpg"
        '
        'frmEWC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(473, 248)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtH)
        Me.Controls.Add(Me.txtW)
        Me.Controls.Add(Me.lbld)
        Me.Controls.Add(Me.cmbFormato)
        Me.Controls.Add(Me.lblImg)
        Me.Controls.Add(Me.btnScegli)
        Me.Controls.Add(Me.txtImg)
        Me.Controls.Add(Me.MenuEWC)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuEWC
        Me.MaximizeBox = False
        Me.Name = "frmEWC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Easy Symbian Suite: Easy WallPaper Creator"
        Me.MenuEWC.ResumeLayout(False)
        Me.MenuEWC.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuEWC As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SitoWebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtImg As System.Windows.Forms.TextBox
    Friend WithEvents btnScegli As System.Windows.Forms.Button
    Friend WithEvents lblImg As System.Windows.Forms.Label
    Friend WithEvents cmbFormato As System.Windows.Forms.ComboBox
    Friend WithEvents lbld As System.Windows.Forms.Label
    Friend WithEvents txtW As System.Windows.Forms.TextBox
    Friend WithEvents txtH As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents oImg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sImg As System.Windows.Forms.SaveFileDialog
End Class
