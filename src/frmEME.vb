Imports System.IO

Public Class frmEME

    ''' <summary>
    ''' On Error Resume Next lets each step run even when an earlier one fails, for instance when a
    ''' bitmap in EME_Temp is still open and the folder cannot be deleted; the main window is shown
    ''' again and the tray icon cleared either way.
    ''' </summary>
    Private Sub frmEME_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        frmMain.Show()
        Directory.Delete(Application.StartupPath & "\EME_Temp", True)
        frmMain.iconaST.Icon = Nothing
    End Sub

    ''' <summary>
    ''' The texts come from Linguaggio, filled by leggiLingua; an index that the language file does
    ''' not set stays Nothing and leaves its control without text.
    ''' </summary>
    Private Sub frmEME_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        FileToolStripMenuItem.Text = Linguaggio(6)
        EsciToolStripMenuItem.Text = Linguaggio(8)
        SitoWebToolStripMenuItem.Text = Linguaggio(9)
        InformazioniToolStripMenuItem.Text = Linguaggio(11)

        lblMBM.Text = Linguaggio(59)
        btnScegli.Text = Linguaggio(22)
        lblImg.Text = Linguaggio(60)
        btnSave.Text = Linguaggio(56)
        btnSaveAll.Text = Linguaggio(58)
        btnDelete.Text = Linguaggio(57)

        ' caricaMBM works in this folder and does not create it.
        If Not Directory.Exists(Application.StartupPath & "\EME_Temp") Then
            Directory.CreateDirectory(Application.StartupPath & "\EME_Temp")
        End If
    End Sub

    Private Sub btnScegli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScegli.Click
        ' The name is emptied first because the dialog's result is not checked: a cancelled dialog
        ' leaves it empty, so caricaMBM runs only when a file was picked.
        oMBM.FileName = ""
        oMBM.Filter = Linguaggio(68) & "|*.mbm"
        oMBM.ShowDialog()
        If Not String.IsNullOrEmpty(oMBM.FileName) Then caricaMBM(oMBM.FileName)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If lstFiles.SelectedItem Is Nothing Then Exit Sub
        ' The listed name is also the file's name in EME_Temp, so it is offered as the save name;
        ' the copy below overwrites a file of the same name.
        sBMP.FileName = lstFiles.SelectedItem
        sBMP.Filter = Linguaggio(27) & "|*.bmp"
        If sBMP.ShowDialog() <> DialogResult.OK Then Exit Sub
        File.Copy(Application.StartupPath & "\EME_Temp\" & lstFiles.SelectedItem, sBMP.FileName, True)
    End Sub

    Private Sub btnSaveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAll.Click
        If fSave.ShowDialog() <> DialogResult.OK Then Exit Sub
        For Each nome As String In lstFiles.Items
            ' Each file keeps its name from EME_Temp, and a file of that name already in the
            ' chosen folder is overwritten.
            File.Copy(Application.StartupPath & "\EME_Temp\" & nome, fSave.SelectedPath & "\" & nome, True)
        Next
        MsgBox(Linguaggio(61), MsgBoxStyle.Information)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Deleting and recreating EME_Temp empties it, and disabling everything but btnScegli puts
        ' the form back to its state before an MBM was loaded; errors are skipped, so a failed
        ' delete still resets the controls.
        On Error Resume Next
        lstFiles.Items.Clear()
        Directory.Delete(Application.StartupPath & "\EME_Temp", True)
        Directory.CreateDirectory(Application.StartupPath & "\EME_Temp")

        lstFiles.Enabled = False
        btnSave.Enabled = False
        btnSaveAll.Enabled = False
        btnDelete.Enabled = False
        btnScegli.Enabled = True
    End Sub

    Private Sub EsciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub SitoWebToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SitoWebToolStripMenuItem.Click
        Process.Start("http://www.renrario.org")
    End Sub

    Private Sub InformazioniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformazioniToolStripMenuItem.Click
        MsgBox("Easy MBM Extractor v2.0" & vbNewLine & vbNewLine & Linguaggio(19) & ": RenraRio", MsgBoxStyle.Information)
    End Sub
End Class
