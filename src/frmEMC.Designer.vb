<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEMC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEMC))
        Me.MenuEMC = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SitoWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.fileBox = New System.Windows.Forms.ListBox()
        Me.listA = New System.Windows.Forms.ListBox()
        Me.cmdChooseF = New System.Windows.Forms.Button()
        Me.cmdAddS = New System.Windows.Forms.Button()
        Me.cmdSelAll = New System.Windows.Forms.Button()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.cmdCanc = New System.Windows.Forms.Button()
        Me.cmdCancAll = New System.Windows.Forms.Button()
        Me.cmdCrea = New System.Windows.Forms.Button()
        Me.CF = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveMBM = New System.Windows.Forms.SaveFileDialog()
        Me.PB = New System.Windows.Forms.ProgressBar()
        Me.MenuEMC.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuEMC
        '
        Me.MenuEMC.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuEMC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuEMC.Location = New System.Drawing.Point(0, 0)
        Me.MenuEMC.Name = "MenuEMC"
        Me.MenuEMC.Size = New System.Drawing.Size(497, 24)
        Me.MenuEMC.TabIndex = 0
        Me.MenuEMC.Text = "MenuStrip1"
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
        'fileBox
        '
        Me.fileBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fileBox.FormattingEnabled = True
        Me.fileBox.Location = New System.Drawing.Point(9, 27)
        Me.fileBox.Name = "fileBox"
        Me.fileBox.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.fileBox.Size = New System.Drawing.Size(227, 249)
        Me.fileBox.Sorted = True
        Me.fileBox.TabIndex = 1
        '
        'listA
        '
        Me.listA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.listA.FormattingEnabled = True
        Me.listA.Location = New System.Drawing.Point(245, 27)
        Me.listA.Name = "listA"
        Me.listA.Size = New System.Drawing.Size(245, 249)
        Me.listA.Sorted = True
        Me.listA.TabIndex = 3
        '
        'cmdChooseF
        '
        Me.cmdChooseF.Location = New System.Drawing.Point(6, 284)
        Me.cmdChooseF.Name = "cmdChooseF"
        Me.cmdChooseF.Size = New System.Drawing.Size(105, 26)
        Me.cmdChooseF.TabIndex = 4
        Me.cmdChooseF.Text = "Scegli Cartella"
        Me.cmdChooseF.UseVisualStyleBackColor = True
        '
        'cmdAddS
        '
        Me.cmdAddS.Location = New System.Drawing.Point(119, 284)
        Me.cmdAddS.Name = "cmdAddS"
        Me.cmdAddS.Size = New System.Drawing.Size(117, 26)
        Me.cmdAddS.TabIndex = 5
        Me.cmdAddS.Text = "Aggiungi Selezionato"
        Me.cmdAddS.UseVisualStyleBackColor = True
        '
        'cmdSelAll
        '
        Me.cmdSelAll.Location = New System.Drawing.Point(57, 322)
        Me.cmdSelAll.Name = "cmdSelAll"
        Me.cmdSelAll.Size = New System.Drawing.Size(117, 26)
        Me.cmdSelAll.TabIndex = 6
        Me.cmdSelAll.Text = "Seleziona Tutto"
        Me.cmdSelAll.UseVisualStyleBackColor = True
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Location = New System.Drawing.Point(206, 325)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(65, 21)
        Me.cmbType.TabIndex = 7
        '
        'cmdCanc
        '
        Me.cmdCanc.Location = New System.Drawing.Point(245, 284)
        Me.cmdCanc.Name = "cmdCanc"
        Me.cmdCanc.Size = New System.Drawing.Size(122, 26)
        Me.cmdCanc.TabIndex = 8
        Me.cmdCanc.Text = "Cancella Selezionato"
        Me.cmdCanc.UseVisualStyleBackColor = True
        '
        'cmdCancAll
        '
        Me.cmdCancAll.Location = New System.Drawing.Point(373, 284)
        Me.cmdCancAll.Name = "cmdCancAll"
        Me.cmdCancAll.Size = New System.Drawing.Size(117, 26)
        Me.cmdCancAll.TabIndex = 9
        Me.cmdCancAll.Text = "Cancella Tutto"
        Me.cmdCancAll.UseVisualStyleBackColor = True
        '
        'cmdCrea
        '
        Me.cmdCrea.Location = New System.Drawing.Point(305, 321)
        Me.cmdCrea.Name = "cmdCrea"
        Me.cmdCrea.Size = New System.Drawing.Size(117, 26)
        Me.cmdCrea.TabIndex = 10
        Me.cmdCrea.Text = "Crea MBM"
        Me.cmdCrea.UseVisualStyleBackColor = True
        '
        'CF
        '
        Me.CF.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'PB
        '
        Me.PB.Location = New System.Drawing.Point(-5, 351)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(513, 10)
        Me.PB.TabIndex = 11
        '
        'frmEMC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(497, 356)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.cmdCrea)
        Me.Controls.Add(Me.cmdCancAll)
        Me.Controls.Add(Me.cmdCanc)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.cmdSelAll)
        Me.Controls.Add(Me.cmdAddS)
        Me.Controls.Add(Me.cmdChooseF)
        Me.Controls.Add(Me.listA)
        Me.Controls.Add(Me.fileBox)
        Me.Controls.Add(Me.MenuEMC)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuEMC
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(513, 392)
        Me.MinimumSize = New System.Drawing.Size(513, 392)
        Me.Name = "frmEMC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Easy Symbian Suite: Easy MBM Creator"
        Me.MenuEMC.ResumeLayout(False)
        Me.MenuEMC.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuEMC As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SitoWebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fileBox As System.Windows.Forms.ListBox
    Friend WithEvents listA As System.Windows.Forms.ListBox
    Friend WithEvents cmdChooseF As System.Windows.Forms.Button
    Friend WithEvents cmdAddS As System.Windows.Forms.Button
    Friend WithEvents cmdSelAll As System.Windows.Forms.Button
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCanc As System.Windows.Forms.Button
    Friend WithEvents cmdCancAll As System.Windows.Forms.Button
    Friend WithEvents cmdCrea As System.Windows.Forms.Button
    Friend WithEvents CF As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SaveMBM As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
End Class
