' Lets the user pick images from a folder, copies the selected ones as BMP files into an EMC_Temp
' folder under the startup path, and builds an MBM file from them with an embedded converter run
' through a generated batch file. percorsoFB holds the folder shown in fileBox. Adding files
' converts them and records each one in listA as the chosen type prefix followed by its bmp name.
' Creating writes the converter and a script into EMC_Temp, runs the script hidden, and polls for
' a done.log marker, then judges the result by whether the output file exists and is non-empty.
' EMC_Temp is shared state: it is created on load, emptied on clear and after each build, and
' deleted when the form closes.
Imports System.IO

Public Class frmEMC

    ''' <summary>
    ''' Folder currently listed in fileBox; cmdAddS joins it with the selected names to open the
    ''' source images, and it seeds the folder dialog.
    ''' </summary>
    Public percorsoFB As String
    ''' <summary>
    ''' Output path from the save dialog, used both in the batch command and in the result checks.
    ''' </summary>
    Public FileMBM As String

    ''' <summary>
    ''' On Error Resume Next lets a missing temp folder or any other failure pass without stopping
    ''' the remaining steps.
    ''' </summary>
    Private Sub frmEMC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next

        frmMain.Show()

        Directory.Delete(Application.StartupPath & "\EMC_Temp", True)

        frmMain.iconaST.Icon = Nothing

    End Sub

    Private Sub frmEMC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next

        ' Captions come from the Linguaggio table by index.
        FileToolStripMenuItem.Text = Linguaggio(6) 'File
        EsciToolStripMenuItem.Text = Linguaggio(8) 'Esci
        SitoWebToolStripMenuItem.Text = Linguaggio(9) 'Sito Web
        InformazioniToolStripMenuItem.Text = Linguaggio(11) 'Informazioni

        cmdChooseF.Text = Linguaggio(63) 'Scegli Cartella
        cmdAddS.Text = Linguaggio(64) 'Aggiungi Selezionato
        cmdSelAll.Text = Linguaggio(65) 'Seleziona Tutto
        cmdCanc.Text = Linguaggio(66) 'Cancella Selezionato
        cmdCancAll.Text = Linguaggio(57) 'Cancella Tutto
        cmdCrea.Text = Linguaggio(67) 'Crea MBM

        ' The temp folder must exist before cmdAddS saves bitmaps into it.
        If Not Directory.Exists(Application.StartupPath & "\EMC_Temp") Then
            Directory.CreateDirectory(Application.StartupPath & "\EMC_Temp")
        End If

        fileBox.Items.Clear()
        ListFolder(Application.StartupPath, fileBox, False)

        ' Kept in step with the listing above so that later path joins point at the same folder.
        percorsoFB = Application.StartupPath

        ' These strings are prefixed verbatim to each listA entry and so reach the converter's
        ' command line; index 8 selects "/c24" by default.
        cmbType.Items.Add("/1")
        cmbType.Items.Add("/2")
        cmbType.Items.Add("/4")
        cmbType.Items.Add("/8")
        cmbType.Items.Add("/c4")
        cmbType.Items.Add("/c8")
        cmbType.Items.Add("/c12")
        cmbType.Items.Add("/c16")
        cmbType.Items.Add("/c24")
        cmbType.SelectedIndex = 8

    End Sub

    Private Sub cmdChooseF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChooseF.Click
        CF.SelectedPath = percorsoFB
        CF.ShowDialog()

        ' If the dialog is cancelled, SelectedPath keeps the preset percorsoFB, so the same folder
        ' is simply listed again.
        If Len(CF.SelectedPath) <> 0 Then
            fileBox.Items.Clear()
            ListFolder(CF.SelectedPath, fileBox, False)
            percorsoFB = CF.SelectedPath

        End If
    End Sub

    Private Sub InformazioniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformazioniToolStripMenuItem.Click
        MsgBox("Easy MBM Creator v2.0" & vbNewLine & vbNewLine & Linguaggio(19) & ": Contoso Labs", vbInformation)
    End Sub

    Private Sub cmdSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelAll.Click

        Dim I As Integer
        On Error Resume Next

        For I = 0 To fileBox.Items.Count - 1
            fileBox.SetSelected(I, True)
        Next I

    End Sub

    Private Sub cmdAddS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddS.Click

        Dim I As Integer
        Dim temp As Bitmap
        On Error Resume Next

        ' Errors inside the loop do not stop it because of On Error Resume Next.
        For I = 0 To fileBox.SelectedItems.Count - 1

            ' Backslashes are swapped for the platform separator, which changes nothing on
            ' Windows.
            temp = New Bitmap((percorsoFB & "\" & fileBox.SelectedItems(I).ToString).Replace("\", IO.Path.DirectorySeparatorChar))
            temp.Save((Application.StartupPath & "\EMC_Temp\" & togliEstensione(fileBox.SelectedItems(I).ToString) & ".bmp").Replace("\", IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Bmp)

            ' For photo.png with the default type, the entry is "/c24photo.bmp". It is later
            ' quoted on the command line, so its name must match the bmp saved above.
            listA.Items.Add(cmbType.SelectedItem & togliEstensione(fileBox.SelectedItems(I)) & ".bmp")

            temp.Dispose()

        Next I

    End Sub

    Private Sub SitoWebToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SitoWebToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.contosolabs.example")
    End Sub

    Private Sub EsciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The folder is recreated empty so that no converted bitmap outlives its list entry.
    ''' </summary>
    Private Sub cmdCancAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancAll.Click
        On Error Resume Next

        listA.Items.Clear()
        Directory.Delete(Application.StartupPath & "\EMC_Temp", True)
        Directory.CreateDirectory(Application.StartupPath & "\EMC_Temp")

    End Sub

    Private Sub cmdCanc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCanc.Click
        On Error Resume Next

        listA.Items.Remove(listA.SelectedItem)

        File.Delete(Application.StartupPath & "\EMC_Temp\" & listA.SelectedItem.ToString)
    End Sub

    Private Sub cmdCrea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCrea.Click
        On Error Resume Next

        Dim buf As String = ""
        Dim command As Process = New Process()

        If listA.Items.Count = 0 Then
            Exit Sub
        End If

        SaveMBM.FileName = ""
        SaveMBM.Filter = Linguaggio(68) & "|*.mbm"

        SaveMBM.ShowDialog()

        ' An empty name means the dialog was cancelled. The form is not disabled yet, so
        ' re-enabling it changes nothing.
        If Len(SaveMBM.FileName) = 0 Then
            Me.Enabled = True

            Exit Sub

        End If


        ' The form stays disabled during the build so the lists cannot change while the polling
        ' loop runs DoEvents.
        Me.Enabled = False

        PB.Minimum = 0
        ' Example: with 3 entries, the loop below adds 3 and four single steps follow, giving 7 of
        ' a maximum 23.
        PB.Maximum = listA.Items.Count + 20
        PB.Value = 0

        FileMBM = SaveMBM.FileName

        Dim I As Integer

        For I = 0 To listA.Items.Count - 1

            ' This builds a space-separated list of quoted entries, such as "/c24a.bmp"
            ' "/c24b.bmp".
            buf = buf & """" & listA.Items.Item(I) & """" & " "
            PB.Value = PB.Value + 1

        Next I


        ' The converter is rewritten on every build because the cleanup after the previous build
        ' deletes the folder's contents.
        File.WriteAllBytes(Application.StartupPath & "\EMC_Temp\bmconv.exe", My.Resources.bmconv)
        PB.Value = PB.Value + 1

        ' The script changes into the temp folder so the bare bmp names resolve, runs the
        ' converter with the output path and the entries, then writes done.log whatever the
        ' converter's outcome.
        File.WriteAllText(Application.StartupPath & "\EMC_Temp\Create.bat", "cd """ & Application.StartupPath & "\EMC_Temp""" & vbNewLine & "bmconv """ & FileMBM & """ " & buf & vbNewLine & "echo ""fatto"" > """ & Application.StartupPath & "\EMC_Temp\done.log""")
        PB.Value = PB.Value + 1

        ' With /c, the ComSpec interpreter runs the batch file and then exits.
        command.StartInfo.FileName = Environ("ComSpec") : command.StartInfo.Arguments = "/c """ & Application.StartupPath & "\EMC_Temp\Create.bat" & """"
        command.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        command.StartInfo.UseShellExecute = True
        command.StartInfo.WorkingDirectory = Application.StartupPath & "\EMC_Temp"

        command.Start()

        PB.Value = PB.Value + 1
        PB.Value = PB.Value + 1

        ' Polls until done.log appears, with DoEvents keeping the form responsive. A missing or
        ' zero-length output shows message 69 as an error; otherwise message 70 is shown.
        Do

            If File.Exists(Application.StartupPath & "\EMC_Temp\done.log") Then

                If File.Exists(FileMBM) = False Then

                    MsgBox(Linguaggio(69) & "!", MsgBoxStyle.Critical, "Easy MBM Creator")
                    Directory.Delete(Application.StartupPath & "\EMC_Temp")
                    Directory.CreateDirectory(Application.StartupPath & "\EMC_Temp")

                    PB.Value = 0
                    Me.Enabled = True

                    Exit Do

                ElseIf FileLen(FileMBM) = 0 Then
                    MsgBox(Linguaggio(69) & "!", MsgBoxStyle.Critical, "Easy MBM Creator")
                    Directory.Delete(Application.StartupPath & "\EMC_Temp")
                    Directory.CreateDirectory(Application.StartupPath & "\EMC_Temp")

                    PB.Value = 0
                    Me.Enabled = True

                    Exit Do

                Else


                    MsgBox(Linguaggio(70) & "!", MsgBoxStyle.Exclamation, "Easy MBM Creator")
                    Directory.Delete(Application.StartupPath & "\EMC_Temp")
                    Directory.CreateDirectory(Application.StartupPath & "\EMC_Temp")

                    PB.Value = 0
                    Me.Enabled = True

                    Exit Do
                End If
            End If
            Application.DoEvents()
        Loop

        ' Whatever the outcome, both lists are cleared and the temp folder starts the next build
        ' empty.
        fileBox.Items.Clear()
        listA.Items.Clear()
        Directory.Delete(Application.StartupPath & "\EMC_Temp", True)
        Directory.CreateDirectory(Application.StartupPath & "\EMC_Temp")


    End Sub

End Class
