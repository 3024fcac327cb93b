<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReg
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
    'Può essere modificata nella Finestra di progettazione.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReg))
        Me.lblNU = New System.Windows.Forms.Label()
        Me.lblCA = New System.Windows.Forms.Label()
        Me.lblCU = New System.Windows.Forms.Label()
        Me.txtNomeUser = New System.Windows.Forms.TextBox()
        Me.txtAttCode = New System.Windows.Forms.TextBox()
        Me.txtUCode = New System.Windows.Forms.TextBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblNU
        '
        Me.lblNU.AutoSize = True
        Me.lblNU.Location = New System.Drawing.Point(12, 19)
        Me.lblNU.Name = "lblNU"
        Me.lblNU.Size = New System.Drawing.Size(73, 13)
        Me.lblNU.TabIndex = 0
        Me.lblNU.Text = "Nome Utente:"
        '
        'lblCA
        '
        Me.lblCA.AutoSize = True
        Me.lblCA.Location = New System.Drawing.Point(12, 57)
        Me.lblCA.Name = "lblCA"
        Me.lblCA.Size = New System.Drawing.Size(98, 13)
        Me.lblCA.TabIndex = 1
        Me.lblCA.Text = "Codice Attivazione:"
        '
        'lblCU
        '
        Me.lblCU.AutoSize = True
        Me.lblCU.Location = New System.Drawing.Point(12, 94)
        Me.lblCU.Name = "lblCU"
        Me.lblCU.Size = New System.Drawing.Size(85, 13)
        Me.lblCU.TabIndex = 2
        Me.lblCU.Text = "Codice Sblocco:"
        '
        'txtNomeUser
        '
        Me.txtNomeUser.Location = New System.Drawing.Point(128, 16)
        Me.txtNomeUser.Name = "txtNomeUser"
        Me.txtNomeUser.Size = New System.Drawing.Size(272, 20)
        Me.txtNomeUser.TabIndex = 3
        '
        'txtAttCode
        '
        Me.txtAttCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtAttCode.Location = New System.Drawing.Point(128, 54)
        Me.txtAttCode.Name = "txtAttCode"
        Me.txtAttCode.ReadOnly = True
        Me.txtAttCode.Size = New System.Drawing.Size(272, 20)
        Me.txtAttCode.TabIndex = 4
        '
        'txtUCode
        '
        Me.txtUCode.Location = New System.Drawing.Point(128, 91)
        Me.txtUCode.Name = "txtUCode"
        Me.txtUCode.Size = New System.Drawing.Size(272, 20)
        Me.txtUCode.TabIndex = 5
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(154, 128)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(106, 30)
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'frmReg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 167)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.txtUCode)
        Me.Controls.Add(Me.txtAttCode)
        Me.Controls.Add(Me.txtNomeUser)
        Me.Controls.Add(Me.lblCU)
        Me.Controls.Add(Me.lblCA)
        Me.Controls.Add(Me.lblNU)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmReg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Easy Symbian Suite"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNU As System.Windows.Forms.Label
    Friend WithEvents lblCA As System.Windows.Forms.Label
    Friend WithEvents lblCU As System.Windows.Forms.Label
    Friend WithEvents txtNomeUser As System.Windows.Forms.TextBox
    Friend WithEvents txtAttCode As System.Windows.Forms.TextBox
    Friend WithEvents txtUCode As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
End Class
