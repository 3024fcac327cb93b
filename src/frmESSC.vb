' A form that turns a set of images into an installable .sis screensaver package, using a
' temporary working folder under the application's startup path. Frames come either from image
' files or from the frames of one animated GIF; each is scaled to 176 by 208 pixels and saved as a
' numbered bitmap in the Frames subfolder, with a matching entry in lstImg. Building the package
' writes bundled tools and generated batch scripts into the working folder and runs them hidden
' through the command interpreter: bmconv first packs the frames into an .mbm file, then makesis
' builds the .sis from a generated file.pkg. The list entries, the nameF counter and the bitmap
' names must stay in step, because every later step finds a frame's file from the number shown in
' its list entry.
Imports System.IO

Public Class frmESSC
    ''' <summary>
    ''' The trailing backslash matters, because every other path is built by appending a name
    ''' straight onto this one.
    ''' </summary>
    Public ssPath = Application.StartupPath & "\ESSC_Temp\"
    ''' <summary>
    ''' Frame counter: a frame's file is named nameF.bmp and its list entry shows nameF minus 1000.
    ''' For example, the third frame imported after a reset gets 1003.bmp and the entry text ends in
    ''' ": 3".
    ''' </summary>
    Public nameF As Integer = 1000

    Private Sub frmESSC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' With errors ignored, each cleanup step runs even when an earlier one fails, for example
        ' when the folder is already gone.
        On Error Resume Next
        delFrames()
        frmMain.Show()
        ' The whole working folder is removed recursively, including the .mbm, .txt and copied
        ' .bmp files that the build's own cleanup leaves behind.
        IO.Directory.Delete(ssPath, True)
        frmMain.iconaST.Icon = Nothing
    End Sub

    Private Sub frmESSC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        FileToolStripMenuItem.Text = Linguaggio(6)
        EsciToolStripMenuItem.Text = Linguaggio(8)
        SitoWebToolStripMenuItem.Text = Linguaggio(9)
        InformazioniToolStripMenuItem.Text = Linguaggio(11)

        StrumentiToolStripMenuItem.Text = Linguaggio(32)
        ImportaFotogrammiToolStripMenuItem.Text = Linguaggio(33)
        ImportaGifAnimataToolStripMenuItem.Text = Linguaggio(34)
        CreaScreenSaverToolStripMenuItem.Text = Linguaggio(35)

        tbFrame.Text = Linguaggio(36)
        tbSetting.Text = Linguaggio(37)
        tbPopup.Text = Linguaggio(38)

        lblns.Text = Linguaggio(39) & ":"
        lblds.Text = Linguaggio(40) & ":"
        lblts.Text = Linguaggio(41) & ":"
        lbldf.Text = Linguaggio(42) & ":"
        lbli.Text = Linguaggio(43) & ":"

        chkPop.Text = Linguaggio(44)

        ' Frames is only created together with the working folder, on first use or after closing
        ' the form has removed it.
        If Not IO.Directory.Exists(ssPath) Then
            IO.Directory.CreateDirectory(ssPath)
            IO.Directory.CreateDirectory(ssPath & "Frames")
        End If
        ' GIF import is only offered when isRegistred is True.
        If isRegistred = False Then
            ImportaGifAnimataToolStripMenuItem.Enabled = False
        Else
            ImportaGifAnimataToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub EsciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub InformazioniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformazioniToolStripMenuItem.Click
        MsgBox("Easy ScreenSaver Creator v2.0" & vbCrLf & vbCrLf & Linguaggio(19) & ": RenraRio", MsgBoxStyle.Information)
    End Sub

    Private Sub SitoWebToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SitoWebToolStripMenuItem.Click
        Process.Start("http://www.renrario.org")
    End Sub

    Private Sub chkPop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPop.CheckedChanged
        ' Unchecking the box also clears the text, so the packaging code never sees leftover popup
        ' text.
        If chkPop.Checked = True Then
            txtPop.Enabled = True
        Else
            txtPop.Enabled = False
            txtPop.Text = ""
        End If
    End Sub

    Private Sub ImportaFotogrammiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportaFotogrammiToolStripMenuItem.Click
        Dim bmpFrames As System.Drawing.Bitmap
        Dim i As Integer = 0
        picPreview.Image = Nothing
        oFrame.FileName = ""
        ' The filter pairs each description from Linguaggio with one extension; the dialog's
        ' FileNames is read below, so it is expected to allow several files.
        oFrame.Filter = Linguaggio(27) & "|*.bmp|" & Linguaggio(28) & "|*.jpg|" & Linguaggio(29) & "|*.gif|" & Linguaggio(30) & "|*.png"
        oFrame.ShowDialog()
        ' An empty FileName means the dialog was cancelled.
        If Not String.IsNullOrEmpty(oFrame.FileName) Then
            For i = 0 To oFrame.FileNames.Length - 1
                ' Numbering continues from the current nameF, so a second file import appends to
                ' the frames already in the list instead of replacing them.
                bmpFrames = New System.Drawing.Bitmap(System.Drawing.Image.FromFile(oFrame.FileNames(i)), 176, 208)
                nameF += 1
                ' Backslashes are turned into the platform's separator, which on Windows leaves
                ' the path unchanged.
                bmpFrames.Save((ssPath & "Frames\" & nameF & ".bmp").Replace("\", IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Bmp)
                lstImg.Items.Add(Linguaggio(45) & ": " & nameF - 1000)
            Next
            CreaScreenSaverToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub lstImg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstImg.SelectedIndexChanged
        picPreview.Image = Nothing
        If lstImg.SelectedItem Is Nothing Then Exit Sub
        ' The number shown in the entry is turned back into a file name; an entry ending in ": 3"
        ' opens 1003.bmp.
        picPreview.Image = System.Drawing.Image.FromFile((ssPath & "Frames\" & (1000 + estraiFrame(lstImg.SelectedItem)) & ".bmp").Replace("\", IO.Path.DirectorySeparatorChar))
    End Sub

    ''' <summary>
    ''' Returns the number after the first colon of an entry such as "label: 3". This relies on the
    ''' label from Linguaggio(45) containing no colon of its own.
    ''' </summary>
    Private Function estraiFrame(ByVal strList As String) As Integer
        Dim numFrame As String() = Nothing
        numFrame = Split(strList, ":")
        Return Integer.Parse(Trim(numFrame(1)))
    End Function

    Private Sub ImportaGifAnimataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportaGifAnimataToolStripMenuItem.Click
        Dim dimention As Drawing.Imaging.FrameDimension
        Dim img As Image
        Dim frames As Integer
        Dim i As Integer = 0
        Dim bmpFrames As System.Drawing.Bitmap
        picPreview.Image = Nothing
        ' Unlike file import, GIF import replaces the current frames: old bitmaps are deleted
        ' here, and the list and counter are reset at the next steps.
        delFrames()
        oGif.FileName = ""
        oGif.Filter = Linguaggio(46) & "|*.gif"

        oGif.ShowDialog()
        If Not String.IsNullOrEmpty(oGif.FileName) Then
            img = System.Drawing.Image.FromFile(oGif.FileName)
            ' Frames are read along the image's first frame dimension, which for a GIF is its time
            ' dimension.
            dimention = New System.Drawing.Imaging.FrameDimension(img.FrameDimensionsList(0))
            frames = img.GetFrameCount(dimention)
            nameF = 1000
            lstImg.Items.Clear()
            For i = 0 To frames - 1
                nameF += 1
                img.SelectActiveFrame(dimention, i)
                ' Each failure clears the preview and retries the same frame. The loop only ends
                ' once the frame has been saved and listed, so numbering never skips a frame.
                Do
                    Try
                        bmpFrames = New System.Drawing.Bitmap(img, 176, 208)
                        bmpFrames.Save((ssPath & "Frames\" & nameF & ".bmp").Replace("\", IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Bmp)
                        bmpFrames.Dispose()
                        lstImg.Items.Add(Linguaggio(45) & ": " & nameF - 1000)
                        Exit Do
                    Catch
                        picPreview.Image = Nothing
                    End Try
                Loop
            Next
            img.Dispose()
            CreaScreenSaverToolStripMenuItem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The script deletes only *.bmp, so delFrames.bat stays in Frames. It is waited for, so no
    ''' frame saved after this returns can be deleted by it.
    ''' </summary>
    Private Sub delFrames()
        ' The cd line lets the DEL with a bare wildcard act only inside Frames.
        Dim strTempDel As String = "cd " & """" & ssPath & "Frames" & """" & vbCrLf & "DEL /F /Q *.bmp"
        Dim delProc As New Process

        File.WriteAllText(ssPath & "Frames\delFrames.bat", strTempDel)
        ' ComSpec names the command interpreter; /c runs the script and then ends the process.
        delProc.StartInfo.FileName = Environ("ComSpec") : delProc.StartInfo.Arguments = "/c """ & ssPath & "Frames\delFrames.bat" & """"
        delProc.StartInfo.UseShellExecute = True
        delProc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        delProc.StartInfo.WorkingDirectory = ssPath & "Frames"
        delProc.Start()
        delProc.WaitForExit()
    End Sub

    Private Sub CreaScreenSaverToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreaScreenSaverToolStripMenuItem.Click
        Dim frameBatch As String = ""
        Dim framePath As String = ""
        Dim numberFrame As Integer = 0
        Dim bmCreaProc As New Process
        Dim bmInstProc As New Process
        Dim iniScreen As String = ""

        Dim pkgInstall(7) As String

        ' All inputs are checked before the save dialog opens, so a failed check leaves no files
        ' behind. Only emptiness is checked, not the form of the numbers.
        If lstImg.Items.Count < 1 Then
            MsgBox(Linguaggio(47), MsgBoxStyle.Critical)
            Exit Sub
        End If
        If String.IsNullOrEmpty(txtName.Text) Then
            MsgBox(Linguaggio(48), MsgBoxStyle.Critical)
            Exit Sub
        End If
        If String.IsNullOrEmpty(txtDur.Text) Then
            MsgBox(Linguaggio(49), MsgBoxStyle.Critical)
            Exit Sub
        End If
        If String.IsNullOrEmpty(txtSusp.Text) Then
            MsgBox(Linguaggio(50), MsgBoxStyle.Critical)
            Exit Sub
        End If
        If String.IsNullOrEmpty(txtDelay.Text) Then
            MsgBox(Linguaggio(51), MsgBoxStyle.Critical)
            Exit Sub
        End If

        If String.IsNullOrEmpty(txtLight.Text) Then
            MsgBox(Linguaggio(52), MsgBoxStyle.Critical)
            Exit Sub
        End If
        If chkPop.Checked = True Then
            If String.IsNullOrEmpty(txtPop.Text) Then
                MsgBox(Linguaggio(53), MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        sSS.FileName = ""
        sSS.Filter = Linguaggio(54) & "|*.sis"
        sSS.ShowDialog()

        If Not String.IsNullOrEmpty(sSS.FileName) Then
            Blocca(True)
            pbEssc.Minimum = 0
            ' Every frame adds one step in the copy loop, and 19 fixed steps follow outside it, so
            ' the value stays below this maximum.
            pbEssc.Maximum = lstImg.Items.Count + 21
            pbEssc.Value = 0

            ' The bundled converter is written out next to the frames so the script can call it by
            ' its bare name.
            File.WriteAllBytes(ssPath & "bmconv.exe", My.Resources.bmconv)

            pbEssc.Value += 1

            For numberFrame = 0 To lstImg.Items.Count - 1
                ' Frames are copied into the working folder itself because the script runs from
                ' there and names them without a folder. The copies keep the list order, which
                ' sets the frame order in the output.
                File.Copy(ssPath & "Frames\" & (1000 + estraiFrame(lstImg.Items(numberFrame))) & ".bmp", ssPath & (1000 + estraiFrame(lstImg.Items(numberFrame))) & ".bmp", True)
                ' With frames 1 and 2 this builds "/c241001.bmp" "/c241002.bmp", each argument
                ' quoted and followed by a space.
                frameBatch += """" & "/c24" & (1000 + estraiFrame(lstImg.Items(numberFrame))) & ".bmp" & """ "
                pbEssc.Value += 1
            Next

            framePath = "cd " & """" & ssPath & """" & vbCrLf & "bmconv " & Chr(34) & ssPath & "BmpAnimScrPlugin.mbm" & Chr(34) & " " & frameBatch

            pbEssc.Value += 1

            IO.File.WriteAllText(ssPath & "crea.bat", framePath)

            pbEssc.Value += 1

            bmCreaProc.StartInfo.FileName = Environ("ComSpec") : bmCreaProc.StartInfo.Arguments = "/c """ & ssPath & "crea.bat" & """"
            bmCreaProc.StartInfo.UseShellExecute = True
            bmCreaProc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            bmCreaProc.StartInfo.WorkingDirectory = ssPath.TrimEnd("\"c)
            bmCreaProc.Start()
            pbEssc.Value += 1
            ' Pumping messages while waiting keeps the form responsive, and it makes sure the .mbm
            ' exists before the frames are deleted and the package is built.
            Do Until bmCreaProc.HasExited = True
                Application.DoEvents()
            Loop

            pbEssc.Value += 1
            delFrames()

            pbEssc.Value += 1

            ' Cleanup failures are ignored so that packaging goes on. Directory.Delete without the
            ' recursive flag only succeeds on an empty folder.
            Try
                If Directory.Exists(ssPath & "Frames") = True Then
                    Directory.Delete(ssPath & "Frames")
                End If
                File.Delete(ssPath & "bmconv.exe")
                File.Delete(ssPath & "crea.bat")
            Catch ex As Exception
            End Try

            pbEssc.Value += 1

            ' Unregistered builds always get PopupO.txt, and the package shows it as a text during
            ' install.
            If isRegistred = False Then
                File.WriteAllText(ssPath & "PopupO.txt", Linguaggio(55) & " Easy ScreenSaver Creator " & Linguaggio(1) & "!" & vbCrLf & "RenraRio (http://www.renrario.org)")
            End If

            pbEssc.Value += 1

            If chkPop.Checked = True Then
                File.WriteAllText(ssPath & "Popup.txt", txtPop.Text)
            End If

            pbEssc.Value += 1

            IO.File.WriteAllBytes(ssPath & "BmpAnimScrPlugin.sc", My.Resources.BmpAnimScrPlugin)

            pbEssc.Value += 1

            ' Field values are written exactly as typed; the ini file lands in the package at the
            ' target path given below.
            iniScreen = "[info]" & vbCrLf & _
                        "; Plugin name" & vbCrLf & _
                        "name=" & txtName.Text & vbCrLf & vbCrLf & _
                        "; Bitmap file name (on ROM full path is needed)" & vbCrLf & _
                        ";mbmfile=c:\system\screensavers\BmpAnimScrPlugin.mbm" & vbCrLf & vbCrLf & _
                        "; Running time in millis" & vbCrLf & _
                        "runningtime=" & txtDur.Text & vbCrLf & vbCrLf & _
                        "; Suspend time in millis (max 6147483647, -1 indefinitely)" & vbCrLf & _
                        "suspendtime=" & txtSusp.Text & vbCrLf & vbCrLf & _
                        "; Time between images in millis" & vbCrLf & _
                        "timing=" & txtDelay.Text & vbCrLf & vbCrLf & _
                        "; Time to keep lights on in seconds" & vbCrLf & _
                        "lights=" & txtLight.Text

            File.WriteAllText(ssPath & "BmpAnimScrPlugin.ini", iniScreen)

            pbEssc.Value += 1

            File.WriteAllBytes(ssPath & "makesis.exe", My.Resources.makesis)

            pbEssc.Value += 1

            ' Together with bmconv.exe above, makesis.exe goes into the working folder so this
            ' script can run it by name and build file.sis from file.pkg.
            IO.File.WriteAllText(ssPath & "creasis.bat", "cd " & """" & ssPath & """" & vbCrLf & "makesis.exe -v file.pkg file.sis")

            pbEssc.Value += 1

            pkgInstall(0) = "&IT"
            ' The name from the form becomes the package name in this header line.
            pkgInstall(1) = "#{" & """" & txtName.Text & """" & "},(0x01001001),1,00,0,TYPE=SISAPP"
            pkgInstall(2) = "(0x101F6F88), 0, 0, 0, {" & """Series60ProductID" & """" & "}"
            pkgInstall(3) = """" & ssPath & "BmpAnimScrPlugin.ini" & """" & "-" & """" & "c:\system\screensavers\BmpAnimScrPlugin.ini" & """"
            pkgInstall(4) = """" & ssPath & "BmpAnimScrPlugin.sc" & """" & "-" & """" & "c:\system\screensavers\BmpAnimScrPlugin.sc" & """"
            pkgInstall(5) = """" & ssPath & "BmpAnimScrPlugin.mbm" & """" & "-" & """" & "c:\system\screensavers\BmpAnimScrPlugin.mbm" & """"

            pbEssc.Value += 1

            ' Popup entries: a registered build lists Popup.txt in slot 6 only when the box is
            ' checked. An unregistered build always puts PopupO.txt in slot 6, and Popup.txt in
            ' slot 7 when checked. Unfilled slots stay Nothing.
            If isRegistred = True Then
                If chkPop.Checked = True Then
                    pkgInstall(6) = """" & ssPath & "Popup.txt" & """" & "-" & """" & """" & ",FILETEXT,TEXTCONTINUE"
                End If
            Else
                pkgInstall(6) = """" & ssPath & "PopupO.txt" & """" & "-" & """" & """" & ",FILETEXT,TEXTCONTINUE"
                If chkPop.Checked = True Then
                    pkgInstall(7) = """" & ssPath & "Popup.txt" & """" & "-" & """" & """" & ",FILETEXT,TEXTCONTINUE"
                End If
            End If

            pbEssc.Value += 1

            File.WriteAllLines(ssPath & "file.pkg", pkgInstall)

            pbEssc.Value += 1

            bmInstProc.StartInfo.FileName = Environ("ComSpec") : bmInstProc.StartInfo.Arguments = "/c """ & ssPath & "creasis.bat" & """"
            bmInstProc.StartInfo.UseShellExecute = True
            bmInstProc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            bmInstProc.StartInfo.WorkingDirectory = ssPath.TrimEnd("\"c)
            bmInstProc.Start()


            pbEssc.Value += 1

            ' This waits for the package to be built before its output is copied; unlike the
            ' earlier wait, it does not pump messages.
            Do Until bmInstProc.HasExited = True
            Loop

            pbEssc.Value += 1

            ' An existing file at the chosen destination is overwritten.
            File.Copy(ssPath & "file.sis", sSS.FileName, True)

            pbEssc.Value += 1

            ' This removes the tools, scripts, ini, plugin and .sis files. The frame copies, the
            ' .mbm and the popup texts stay until the form closes, and the running script also
            ' matches DEL *.bat.
            execBat("cd " & """" & ssPath & """" & vbCrLf & "DEL *.exe" & vbCrLf & "DEL *.ini" & _
                    vbCrLf & "DEL *.sc" & vbCrLf & "DEL *.sis" & vbCrLf & "DEL *.bat")

            ' The state is reset so that the next import starts numbering at 1 again and building
            ' stays off until frames are loaded.
            lstImg.Items.Clear()
            nameF = 1000
            picPreview.Image = Nothing
            CreaScreenSaverToolStripMenuItem.Enabled = False
            pbEssc.Value = 0
            Blocca(False)
        End If
    End Sub

    ''' <summary>
    ''' The optional argument defaults to locking. Locking disables the menu, list, preview and
    ''' settings tabs while a build runs, so frames and settings cannot change halfway through.
    ''' </summary>
    Private Sub Blocca(Optional ByVal valore As Boolean = True)
        If valore = True Then
            esscMenu.Enabled = False
            lstImg.Enabled = False
            picPreview.Enabled = False
            tbSS.Enabled = False
        Else
            esscMenu.Enabled = True
            lstImg.Enabled = True
            picPreview.Enabled = True
            tbSS.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' This writes the commands to thebat.bat and runs them hidden through the command interpreter.
    ''' It pumps messages until the script ends, then removes the script and ignores any failure,
    ''' since the script may already have deleted itself.
    ''' </summary>
    Private Sub execBat(ByVal strBat As String)
        Dim batProc As New Process
        IO.File.WriteAllText(ssPath & "thebat.bat", strBat)
        batProc.StartInfo.FileName = Environ("ComSpec") : batProc.StartInfo.Arguments = "/c """ & ssPath & "thebat.bat" & """"
        batProc.StartInfo.UseShellExecute = True
        batProc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        batProc.StartInfo.WorkingDirectory = ssPath.TrimEnd("\"c)
        batProc.Start()
        Do
            If batProc.HasExited = True Then
                Try
                    File.Delete(ssPath & "thebat.bat")
                Catch ex As Exception
                End Try
                Exit Do
            End If
            Application.DoEvents()
        Loop
    End Sub

End Class
