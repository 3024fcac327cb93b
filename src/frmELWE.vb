''' <summary>
''' Lets the user pick a .sis package and pulls a 176x44 logo and a 176x144 wallpaper out of it into
''' picLogo and picWall, which can then be saved as BMP files. Button1_Click runs a fixed sequence
''' inside the ELWE_Temp folder under the startup path. It unpacks the package with the bundled
''' sis.jar through a hidden command shell, then finds the picture file with ListaFolder, which sets
''' listFine, mbmPath and mbmName. It then converts that file to bitmaps with the bundled bmconv and
''' passes each bitmap to dBMP to be sorted by size. Each external step is awaited by polling with
''' Application.DoEvents while the form is disabled, and closing the form deletes the folder and
''' brings frmMain back.
''' </summary>
Public Class frmELWE

    ''' <summary>
    ''' Closing runs frmELWE_FormClosed, which shows frmMain again.
    ''' </summary>
    Private Sub EsciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub frmELWE_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Each step runs even if an earlier one fails, so frmMain is shown even when the folder is
        ' locked or already gone.
        On Error Resume Next
        picLogo.Dispose()
        picWall.Dispose()
        frmMain.Show()
        IO.Directory.Delete(Application.StartupPath & "\ELWE_Temp", True)
        frmMain.iconaST.Icon = Nothing
    End Sub

    Private Sub frmELWE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Captions come from the Linguaggio table by fixed index, so every language must keep the
        ' same text at the same index.
        Me.FileToolStripMenuItem.Text = Linguaggio(6)
        Me.EsciToolStripMenuItem.Text = Linguaggio(8)
        Me.SitoWebToolStripMenuItem.Text = Linguaggio(9)
        Me.InformazioniToolStripMenuItem.Text = Linguaggio(11)
        Me.StrumentiToolStripMenuItem.Text = Linguaggio(71)
        Me.SalvaBaseToolStripMenuItem.Text = Linguaggio(72)
        Me.ModificaLogoToolStripMenuItem.Text = Linguaggio(73)
        Me.SalvaWallPaperToolStripMenuItem.Text = Linguaggio(74)
        Me.lblBL.Text = Linguaggio(75)
        Me.lblWP.Text = Linguaggio(76)
        Me.lblST.Text = Linguaggio(77)
        Button1.Text = Linguaggio(22)

        ' Ensures the folder exists before the first run; Button1_Click deletes and recreates it
        ' each time.
        If Not System.IO.Directory.Exists(Application.StartupPath & "\ELWE_Temp") Then System.IO.Directory.CreateDirectory(Application.StartupPath & "\ELWE_Temp")

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim p1 As New Process
        Dim p2 As New Process

        ' The dialog result isn't read; an empty FileName is taken as a cancel, which works
        ' because FileName is cleared at the end of each run.
        cdSIS.Filter = Linguaggio(78) + "|*.sis"
        cdSIS.ShowDialog()
        If Len(cdSIS.FileName) = 0 Then Exit Sub
        ' Progress uses a 0 to 10 scale, raised by one after each stage.
        Pb.Minimum = 0
        Pb.Value = 0
        Pb.Maximum = 10

        picLogo.Image = Nothing
        picWall.Image = Nothing
        txtFile.Text = ""
        ' Disabling the form blocks a second run while DoEvents keeps messages flowing.
        Me.Enabled = False
        SalvaBaseToolStripMenuItem.Enabled = False
        SalvaWallPaperToolStripMenuItem.Enabled = False
        ModificaLogoToolStripMenuItem.Enabled = False

Loop1:
        ' Loop1 repeats the recursive delete, pumping messages between tries, until the folder is
        ' gone; errors from a locked file are swallowed and lead to another try.
        System.IO.Directory.Delete(Application.StartupPath & "\ELWE_Temp", True)
        If System.IO.Directory.Exists(Application.StartupPath & "\ELWE_Temp") Then
            Application.DoEvents()
            GoTo Loop1
        End If
        Call System.IO.Directory.CreateDirectory(Application.StartupPath & "\ELWE_Temp")

        txtFile.Text = cdSIS.FileName
        ' The jar sits in the working directory set below, so the relative -cp path finds it.
        System.IO.File.WriteAllBytes(Application.StartupPath & "\ELWE_Temp\sis.jar", My.Resources.sis)
        Pb.Value = Pb.Value + 1
        ' Percent signs are doubled because cmd expands them in batch files; a name such as
        ' 100%.sis is written as 100%%.sis and reaches Java unchanged. An empty quoted second
        ' argument follows the file name.
        System.IO.File.WriteAllText(Application.StartupPath & "\ELWE_Temp\unsis.bat", "@echo off" & vbCrLf _
                                    & "java -cp " & Chr(34) & "sis.jar" & Chr(34) & " sis.Main " & Chr(34) & cdSIS.FileName.Replace("%", "%%") & Chr(34) & " """"")
        Pb.Value = Pb.Value + 1
        ' ComSpec with /c runs the batch and then exits, so HasExited marks the end of unpacking;
        ' Hidden keeps the console out of sight.
        p1.StartInfo.FileName = Environ("ComSpec") : p1.StartInfo.Arguments = "/c """ & Application.StartupPath & "\ELWE_Temp\unsis.bat" & """"
        p1.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        p1.StartInfo.UseShellExecute = True
        p1.StartInfo.WorkingDirectory = Application.StartupPath & "\ELWE_Temp"
        p1.Start()
        Pb.Value = Pb.Value + 1

Loop2:
        ' Loop2 polls with DoEvents, so the window keeps repainting while Java runs.
        If p1.HasExited = False Then
            Application.DoEvents()
            GoTo Loop2
        End If
        p1.Dispose()

        ' ListaFolder sets listFine only when it finds a picture file, and mbmPath and mbmName are
        ' read only after that. A .sis without one has nothing to extract: the run ends with no
        ' pictures.
        listFine = False
        ListaFolder(Application.StartupPath & "\ELWE_Temp")
        If listFine = False Then GoTo Fine

        ' Copying the file to the folder root under its own name lets extract.txt name it without
        ' a path.
        FileCopy(mbmPath, Application.StartupPath & "\ELWE_Temp\" & mbmName)
        Pb.Value = Pb.Value + 1

Loop5:
        ' Loop5 waits until the copy is visible before the next steps use it.
        If System.IO.File.Exists(Application.StartupPath & "\ELWE_Temp\" & mbmName) = False Then
            Application.DoEvents()
            GoTo Loop5
        End If

Loop9:
        ' Loop9 removes the unpacked system tree, retrying until it is gone; only the copied file
        ' is needed from here on.
        If System.IO.Directory.Exists(Application.StartupPath & "\ELWE_Temp\system") Then
            System.IO.Directory.Delete(Application.StartupPath & "\ELWE_Temp\system", True)
            Application.DoEvents()
            GoTo Loop9
        End If

        System.IO.File.WriteAllBytes(Application.StartupPath & "\ELWE_Temp\bmconv.exe", My.Resources.bmconv)
        Pb.Value = Pb.Value + 1
        ' The cd line makes bmconv run in the temp folder; percent signs are doubled as in
        ' unsis.bat.
        System.IO.File.WriteAllText(Application.StartupPath & "\ELWE_Temp\extract.bat", "cd " & Chr(34) & Application.StartupPath.Replace("%", "%%") & "\ELWE_Temp" & Chr(34) & vbCrLf _
                                    & "bmconv extract.txt")
        Pb.Value = Pb.Value + 1
        ' Line one names the source file, and the next four name the bitmaps to write.
        System.IO.File.WriteAllText(Application.StartupPath & "\ELWE_Temp\extract.txt", "/u " & mbmName & vbCrLf _
                                    & "0.bmp" & vbCrLf _
                                    & "1.bmp" & vbCrLf _
                                    & "00.bmp" & vbCrLf _
                                    & "11.bmp" & vbCrLf)
        Pb.Value = Pb.Value + 1

        p2.StartInfo.FileName = Environ("ComSpec") : p2.StartInfo.Arguments = "/c """ & Application.StartupPath & "\ELWE_Temp\extract.bat" & """"
        p2.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        p2.StartInfo.UseShellExecute = True
        p2.StartInfo.WorkingDirectory = Application.StartupPath & "\ELWE_Temp"
        p2.Start()
        Pb.Value = Pb.Value + 1

' Once the batch has exited, bmconv has written every bitmap the theme holds, four or fewer.
Loop6:
        If p2.HasExited = False Then
            Application.DoEvents()
            GoTo Loop6
        End If
        p2.Dispose()

        ' A theme with fewer than four bitmaps makes dBMP raise for the missing files, and On
        ' Error Resume Next skips that call.
        dBMP(Application.StartupPath & "\ELWE_Temp\0.bmp")
        dBMP(Application.StartupPath & "\ELWE_Temp\1.bmp")
        dBMP(Application.StartupPath & "\ELWE_Temp\00.bmp")
        dBMP(Application.StartupPath & "\ELWE_Temp\11.bmp")
        Pb.Value = Pb.Value + 1

' Fine is reached both after extraction and when no picture file was found, so the form is
' re-enabled and the folder reset either way.
Fine:
        Me.Enabled = True
        ' A theme without a 176x44 or a 176x144 bitmap leaves that picture empty, with nothing to save.
        SalvaBaseToolStripMenuItem.Enabled = picLogo.Image IsNot Nothing
        SalvaWallPaperToolStripMenuItem.Enabled = picWall.Image IsNot Nothing
        ' Logo editing is offered only when isRegistred is set and a logo was found.
        If isRegistred = True Then ModificaLogoToolStripMenuItem.Enabled = picLogo.Image IsNot Nothing
        IO.Directory.Delete(Application.StartupPath & "\ELWE_Temp", True)
        Call System.IO.Directory.CreateDirectory(Application.StartupPath & "\ELWE_Temp")
        Pb.Value = 0
        ' Clearing the name lets the next dialog's cancel be seen by the empty-name check.
        cdSIS.FileName = ""

    End Sub

    ''' <summary>
    ''' Sorts one bitmap by size. At 176x44 it loads a second copy into a throwaway PictureBox and
    ''' passes it to EstraiLogo for picLogo; at 176x144 it passes the path to EstraiWall for
    ''' picWall; other sizes are ignored. It returns True when it finishes, and a missing file
    ''' raises to the caller.
    ''' </summary>
    Function dBMP(ByVal FileImage As String) As Boolean

        ' On Windows the separator is already a backslash, so the path is unchanged there.
        Dim A As Bitmap = Bitmap.FromFile(FileImage.Replace("\", IO.Path.DirectorySeparatorChar))
        Dim tempPb As New PictureBox

        If A.Width() = 176 Then
            If A.Height() = 44 Then
                tempPb.Image = Bitmap.FromFile(FileImage.Replace("\", IO.Path.DirectorySeparatorChar))
                EstraiLogo(tempPb, picLogo)
                ' A bitmap from FromFile keeps its file locked until disposed, so releasing both
                ' copies lets the folder be deleted later.
                tempPb.Image.Dispose()
                tempPb.Image = Nothing
            End If

            If A.Height() = 144 Then
                EstraiWall(FileImage, picWall)
            End If

        End If

        A.Dispose()
        tempPb.Dispose()

        Return True

    End Function


    Private Sub InformazioniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformazioniToolStripMenuItem.Click
        MsgBox("Easy Logo & WallPaper Extractor v2.0" & vbCrLf & vbCrLf & _
               Linguaggio(19) & ": Example Studio", MsgBoxStyle.Information)
    End Sub

    Private Sub SitoWebToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SitoWebToolStripMenuItem.Click
        Call System.Diagnostics.Process.Start("http://www.examplestudio.example")
    End Sub

    Private Sub SalvaBaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaBaseToolStripMenuItem.Click
        cdLogo.Filter = Linguaggio(27) + "|*.bmp"
        cdLogo.ShowDialog()
        If Len(cdLogo.FileName) = 0 Then Exit Sub
        ' The image is written as BMP whatever extension is typed; this item is enabled only when
        ' picLogo holds an image.
        picLogo.Image.Save(cdLogo.FileName, Imaging.ImageFormat.Bmp)
        cdLogo.FileName = ""
    End Sub

    Private Sub SalvaWallPaperToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaWallPaperToolStripMenuItem.Click
        cdWall.Filter = Linguaggio(27) & "|*.bmp"
        cdWall.ShowDialog()
        If Len(cdWall.FileName) = 0 Then Exit Sub
        picWall.Image.Save(cdWall.FileName, Imaging.ImageFormat.Bmp)
        cdWall.FileName = ""
    End Sub

    Private Sub ModificaLogoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificaLogoToolStripMenuItem.Click

        If isRegistred = True Then

            ' Show then Hide loads frmELC, so its controls exist before caricaBase is called.
            frmELC.Show()
            frmELC.Hide()

            ' The image is handed over before Me.Close, whose handler disposes picLogo.
            frmELC.caricaBase(picLogo.Image)
            Me.Close()
            ' Closing this form shows frmMain through FormClosed, so it is hidden again here
            ' before frmELC appears.
            frmMain.Hide()
            frmELC.Show()
        End If

    End Sub
End Class
