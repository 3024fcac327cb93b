Imports System.IO
Imports Xunit

Public Class ProveEMC
    ''' <summary>
    ''' Three pictures in different formats and sizes (30x20, 40x10, 16x16), so each entry of an
    ''' .mbm can be told apart by its dimensions alone.
    ''' </summary>
    Private Function Cartella3() As String
        Dim cartella As String = Path.Combine(Utente.Cartella, "prove", "emc")
        If Directory.Exists(cartella) Then Directory.Delete(cartella, True)
        Immagine("emc/rosso.png", 30, 20, Color.Red, Imaging.ImageFormat.Png)
        Immagine("emc/verde.jpg", 40, 10, Color.Green, Imaging.ImageFormat.Jpeg)
        Immagine("emc/blu.bmp", 16, 16, Color.Blue, Imaging.ImageFormat.Bmp)
        Return cartella
    End Function

    ''' <summary>
    ''' The creator lists a folder's pictures, adds them at /c24 and at /8 and creates an .mbm of each.
    ''' </summary>
    <Fact>
    Sub CreaMBM()
        SuThread(Sub()
                     langEss = "English" : leggiLingua()
                     Dim cartella As String = Cartella3()
                     frmEMC.Show()
                     ' percorsoFB is set first so the folder dialog opens there; PoiCartella only
                     ' presses OK.
                     frmEMC.percorsoFB = cartella
                     PoiCartella(frmEMC.CF)
                     Clicca(frmEMC, "cmdChooseF_Click")
                     ' Sorting makes the check independent of the order in which the folder is
                     ' listed.
                     Assert.Equal({"blu.bmp", "rosso.png", "verde.jpg"}, frmEMC.fileBox.Items.Cast(Of String).OrderBy(Function(x) x))
                     Assert.Equal("/c24", frmEMC.cmbType.SelectedItem)

                     ' The loop runs one pass at 24-bit colour and one at 8-bit.
                     For Each profondita As String In {"/c24", "/8"}
                         frmEMC.cmbType.SelectedItem = profondita
                         Clicca(frmEMC, "cmdSelAll_Click")
                         Clicca(frmEMC, "cmdAddS_Click")
                         ' Added entries are named with the depth option before the base name and
                         ' a .bmp ending, e.g. /c24rosso.bmp.
                         Assert.Contains(profondita & "rosso.bmp", frmEMC.listA.Items.Cast(Of String))
                         ' Substring(1) drops the slash: "/c24" gives uscitac24.mbm and "/8" gives
                         ' uscita8.mbm.
                         Dim mbm As String = Path.Combine(cartella, "uscita" & profondita.Substring(1) & ".mbm")
                         PoiFile(frmEMC.SaveMBM, mbm)
                         PoiOk()
                         Clicca(frmEMC, "cmdCrea_Click")
                         Assert.Equal(Linguaggio(70) & "!", Messaggi.Last())
                         ' Bitmaps reads width, height and bits per pixel from the .mbm trailer,
                         ' e.g. "30x20x24" for the red picture at /c24.
                         Dim bpp As Integer = If(profondita = "/8", 8, 24)
                         Assert.Equal({"30x20x" & bpp, "40x10x" & bpp, "16x16x" & bpp}.OrderBy(Function(x) x),
                                      Bitmaps(mbm).Select(Function(b) b(0) & "x" & b(1) & "x" & b(2)).OrderBy(Function(x) x))
                         ' The list is cleared after each creation, and the folder is listed again.
                         Assert.Equal(0, frmEMC.listA.Items.Count)
                         ' Each queued answer is used once, so the folder dialog needs a new
                         ' answer before the list is filled again for the next pass.
                         PoiCartella(frmEMC.CF)
                         Clicca(frmEMC, "cmdChooseF_Click")
                     Next
                 End Sub)
    End Sub

    ''' <summary>
    ''' The extractor lists the bitmaps of an .mbm, saves one and all, clears, and refuses a file
    ''' that isn't an MBM.
    ''' </summary>
    <Fact>
    Sub EstraiMBM()
        SuThread(Sub()
                     langEss = "English" : leggiLingua()
                     Dim cartella As String = Cartella3()
                     ' The .mbm mixes /c24, /8 and /c16, so the extractor sees entries of three
                     ' depths; they are listed as img1 to img3 in that order.
                     Esegui(Path.Combine(Stubs, "bmconv.exe"), "scala.mbm /c24rosso.png /8verde.jpg /c16blu.bmp", cartella)
                     frmEME.Show()
                     PoiFile(frmEME.oMBM, Path.Combine(cartella, "scala.mbm"))
                     Clicca(frmEME, "btnScegli_Click")
                     Assert.Equal({"img1.bmp", "img2.bmp", "img3.bmp"}, frmEME.lstFiles.Items.Cast(Of String))
                     Assert.True(frmEME.btnSave.Enabled)

                     ' Index 1 is the second entry, the green JPEG stored at /8.
                     frmEME.lstFiles.SelectedIndex = 1
                     PoiFile(frmEME.sBMP, Path.Combine(cartella, "verde2.bmp"))
                     Clicca(frmEME, "btnSave_Click")
                     Using b As New Bitmap(Path.Combine(cartella, "verde2.bmp"))
                         Assert.Equal(New Size(40, 10), b.Size)
                         Dim c As Color = b.GetPixel(5, 5)
                         Assert.True(c.R = c.G AndAlso c.G = c.B, "a /8 bitmap is grey")
                     End Using

                     Dim tutte As String = Path.Combine(cartella, "tutte")
                     Directory.CreateDirectory(tutte)
                     ' SelectedPath makes the folder browser open on tutte, so pressing OK picks
                     ' it.
                     frmEME.fSave.SelectedPath = tutte
                     PoiCartella(frmEME.fSave)
                     PoiOk()
                     Clicca(frmEME, "btnSaveAll_Click")
                     ' img1 was stored at /c24, so its red is expected back exactly.
                     Using b As New Bitmap(Path.Combine(tutte, "img1.bmp"))
                         Assert.Equal(New Size(30, 20), b.Size)
                         Assert.Equal(Color.Red.ToArgb(), b.GetPixel(1, 1).ToArgb())
                     End Using
                     Assert.True(File.Exists(Path.Combine(tutte, "img3.bmp")))

                     Clicca(frmEME, "btnDelete_Click")
                     Assert.Equal(0, frmEME.lstFiles.Items.Count)
                     Assert.True(frmEME.btnScegli.Enabled)

                     ' A text file with an .mbm name must raise message 62 and leave the list
                     ' empty.
                     File.WriteAllText(Path.Combine(cartella, "testo.mbm"), "not a bitmap file")
                     PoiFile(frmEME.oMBM, Path.Combine(cartella, "testo.mbm"))
                     PoiOk()
                     Clicca(frmEME, "btnScegli_Click")
                     Assert.Equal(Linguaggio(62) & "!", Messaggi.Last())
                     Assert.Equal(0, frmEME.lstFiles.Items.Count)
                 End Sub)
    End Sub
End Class
