' Builds a 97x25 logo bitmap by drawing a logo image onto a user-chosen base of the same size,
' then saves the result as BMP. Loading a base copies it into lBase. It then unpacks an embedded
' RAR archive and the RAR tool into the lPath temp folder, runs them from a hidden batch file, and
' fills cmbLogo with the archive's entry names. Picking an entry or importing a PNG both go
' through setLogo, which redraws on a fresh copy of lBase and enables saving. The temp folder is
' created on load and deleted on close.
Imports System.IO
Imports System.Drawing.Imaging

Public Class frmELC
    Inherits System.Windows.Forms.Form
    Public lBase As Bitmap
    ''' <summary>
    ''' Temp working folder. It ends in a backslash, so file names are appended directly, and the
    ''' backslash is trimmed before the path is used as a working directory.
    ''' </summary>
    Public lPath As String = Application.StartupPath & "\ELC_Temp\"

    Private Sub EsciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub frmELC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Errors are ignored so that a failed delete, such as one on a file still in use, does not
        ' stop frmMain from being shown again.
        On Error Resume Next
        frmMain.Show()
        IO.Directory.Delete(lPath, True)
        frmMain.iconaST.Icon = Nothing
    End Sub

    Private Sub frmELC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FileToolStripMenuItem.Text = Linguaggio(6)
        EsciToolStripMenuItem.Text = Linguaggio(8)

        SitoWebToolStripMenuItem.Text = Linguaggio(9)
        InfoToolStripMenuItem.Text = Linguaggio(11)

        StrumentiToolStripMenuItem.Text = Linguaggio(71)
        lblLL.Text = Linguaggio(79)
        lblLO.Text = Linguaggio(80)
        CaricaBaseToolStripMenuItem.Text = Linguaggio(81)
        ImportaLogoToolStripMenuItem.Text = Linguaggio(82)
        SalvaLogoToolStripMenuItem.Text = Linguaggio(83)

        If Not Directory.Exists(lPath) Then
            Directory.CreateDirectory(lPath)
        End If

        ' When not registered, the form closes right after loading, which also runs the cleanup in
        ' FormClosed.
        If isRegistred = False Then
            Me.Close()
        End If
    End Sub

    Private Sub CaricaBaseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaricaBaseToolStripMenuItem.Click
        Dim tBase As Bitmap = Nothing

        oFile.FileName = ""
        oFile.Filter = Linguaggio(27) & "|*.bmp"
        oFile.ShowDialog()

        If Not String.IsNullOrEmpty(oFile.FileName) Then
            tBase = New Bitmap(oFile.FileName)           'carico bitmap
            ' Only bitmaps of exactly 97x25 are accepted; any other size is disposed and rejected
            ' with a message.
            If tBase.Width = 97 And tBase.Height = 25 Then
                picLogo.Image = tBase
                caricaBase(tBase)
            Else
                tBase.Dispose()
                MsgBox(Linguaggio(84) & "!")
                Exit Sub
            End If
        End If
    End Sub

    Sub caricaBase(ByVal baseImage As Bitmap)
        ' The batch first changes to the temp folder. Then lb writes the bare entry names of
        ' Loghi.rar to lista.txt, and e -o+ extracts the entries into the Logo folder, overwriting
        ' files from an earlier load.
        Dim bExtract As String = "cd """ & lPath & """" & vbNewLine & "RAR lb Loghi.rar > lista.txt" & vbNewLine & "RAR e -o+ Loghi.rar Logo"
        Dim myProcess As New Process
        Dim i As Integer = 0
        Dim s() As String

        ' A private copy, so later redraws never depend on the bitmap that was loaded from disk.
        lBase = New Bitmap(baseImage)                  'ridimensiono
        picLogo.Image = lBase

        System.IO.File.WriteAllText(lPath & "extract.bat", bExtract)

        System.IO.File.WriteAllBytes(lPath & "Loghi.rar", My.Resources.Loghi)
        System.IO.File.WriteAllBytes(lPath & "Rar.exe", My.Resources.Rar)
        Directory.CreateDirectory(lPath & "Logo")

        myProcess.StartInfo.FileName = Environ("ComSpec") : myProcess.StartInfo.Arguments = "/c ""extract.bat"""
        myProcess.StartInfo.UseShellExecute = True
        myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        myProcess.StartInfo.WorkingDirectory = lPath.TrimEnd("\"c)
        myProcess.Start()

        ' Polls until the batch ends, pumping messages so the UI stays responsive; lista.txt is
        ' only read after this loop.
        While True
            If myProcess.HasExited Then Exit While
            Application.DoEvents()
        End While
        myProcess.Dispose()

        s = System.IO.File.ReadAllLines(lPath & "lista.txt")
        ' A new base lists the logos anew.
        cmbLogo.Items.Clear()
        For i = 0 To s.Length - 1
            ' Blank lines in the listing are skipped.
            If Not String.IsNullOrEmpty(s(i)) Then cmbLogo.Items.Add(s(i))
        Next

        ImportaLogoToolStripMenuItem.Enabled = True
        cmbLogo.Enabled = True
    End Sub

    Private Sub InfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem.Click
        MsgBox("Easy Logo Creator v2.0" & vbNewLine & vbNewLine & Linguaggio(19) & ": Northwind Labs", MsgBoxStyle.Information)
    End Sub

    Private Sub SitoWebToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SitoWebToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.northwindlabs.example")
    End Sub

    Private Sub cmbLogo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLogo.SelectedIndexChanged
        ' Entry names come from lista.txt, so each one resolves to a file extracted into the Logo
        ' folder.
        setLogo(lPath & "\Logo\" & cmbLogo.SelectedItem)
    End Sub

    Function setLogo(ByVal logoName As String) As Boolean
        Dim Immagine1 As Image = System.Drawing.Image.FromFile(logoName.Replace("\", IO.Path.DirectorySeparatorChar))
        Dim nBase As Bitmap

        ' Drawing starts from a fresh copy of lBase each time, so switching logos never stacks one
        ' on another. lBase must already have been set by caricaBase.
        nBase = New Bitmap(lBase)                  'ridimensiono
        picLogo.Image = nBase
        PaintPicture(picLogo, Immagine1, 0, 0, 0, 0)
        Immagine1.Dispose()

        SalvaLogoToolStripMenuItem.Enabled = True
    End Function

    Private Sub ImportaLogoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportaLogoToolStripMenuItem.Click
        Dim nLogo As Bitmap

        oLogo.Filter = "Logo (97x25) PNG|*.png"
        oLogo.FileName = ""
        oLogo.ShowDialog()

        If Not String.IsNullOrEmpty(oLogo.FileName) Then
            nLogo = New Bitmap(oLogo.FileName)           'carico bitmap
            If nLogo.Width = 97 And nLogo.Height = 25 Then
                ' Disposed before setLogo, so here the file is only checked for size and is
                ' reopened there by path.
                nLogo.Dispose()
                setLogo(oLogo.FileName)
            Else
                nLogo.Dispose()
                MsgBox(Linguaggio(85) & "!")
                Exit Sub
            End If
        End If

    End Sub

    Private Sub SalvaLogoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaLogoToolStripMenuItem.Click
        sFile.FileName = ""
        sFile.Filter = "Logo Bitmap|*.bmp"
        sFile.ShowDialog()

        If Not String.IsNullOrEmpty(sFile.FileName) Then
            ' Saves whatever picLogo currently shows, which after setLogo is the composed image.
            picLogo.Image.Save(sFile.FileName, ImageFormat.Bmp)
        End If
    End Sub

End Class
