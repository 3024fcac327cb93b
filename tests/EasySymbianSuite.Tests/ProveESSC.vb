Imports System.IO
Imports Xunit

Public Class ProveESSC
    ''' <summary>
    ''' The frames are smaller than, equal to and larger than 176 x 208, each one colour, so the
    ''' checks below show every frame brought to that size.
    ''' </summary>
    Private Function Importa() As String
        Dim cartella As String = Path.Combine(Utente.Cartella, "prove", "essc")
        If Directory.Exists(cartella) Then Directory.Delete(cartella, True)
        Dim nomi As String() = {Immagine("essc/a.bmp", 50, 60, Color.Red, Imaging.ImageFormat.Bmp),
                                Immagine("essc/b.bmp", 176, 208, Color.Green, Imaging.ImageFormat.Bmp),
                                Immagine("essc/c.bmp", 300, 100, Color.Blue, Imaging.ImageFormat.Bmp)}
        frmESSC.Show()
        ' The names are quoted and joined by spaces, as a multi-select open dialog takes several
        ' files in its name box.
        PoiFile(frmESSC.oFrame, String.Join(" ", nomi.Select(Function(n) """" & n & """")))
        Clicca(frmESSC, "ImportaFotogrammiToolStripMenuItem_Click")
        Return cartella
    End Function

    ''' <summary>
    ''' Three imported frames are listed, shown when selected and written as 176 x 208 bitmaps;
    ''' closing the tool removes its folder.
    ''' </summary>
    <Fact>
    Sub ImportaEMostraIFotogrammi()
        SuThread(Sub()
                     setDefLang("English.ini")
                     langEss = "English" : leggiLingua()
                     Importa()
                     Assert.Equal({"Frame: 1", "Frame: 2", "Frame: 3"}, frmESSC.lstImg.Items.Cast(Of String))
                     For i As Integer = 0 To 2
                         frmESSC.lstImg.SelectedIndex = i
                         Assert.Equal(New Size(176, 208), frmESSC.picPreview.Image.Size)
                         ' The centre pixel 88,104 keeps the frame's single colour whether the
                         ' frame was enlarged or reduced.
                         Assert.Equal({Color.Red, Color.Green, Color.Blue}(i).ToArgb(), CType(frmESSC.picPreview.Image, Bitmap).GetPixel(88, 104).ToArgb())
                         ' The frames are written to ESSC_Temp\Frames numbered from 1001, so i = 0
                         ' to 2 reads 1001.bmp to 1003.bmp.
                         Using b As New Bitmap(Path.Combine(Utente.Cartella, "ESSC_Temp", "Frames", (1001 + i) & ".bmp"))
                             Assert.Equal(New Size(176, 208), b.Size)
                         End Using
                     Next
                     Clicca(frmESSC, "EsciToolStripMenuItem_Click")
                     ' Exit removes the whole ESSC_Temp folder, frames included.
                     Assert.False(Directory.Exists(Path.Combine(Utente.Cartella, "ESSC_Temp")))
                 End Sub)
    End Sub

    ''' <summary>
    ''' The .sis holds the ini with the typed values, the plug-in, the frames at /c24 and the pop-up texts.
    ''' </summary>
    <Fact>
    Sub CreaLoScreenSaver()
        SuThread(Sub()
                     langEss = "English" : leggiLingua()
                     Dim cartella As String = Importa()
                     frmESSC.txtName.Text = "Prova"
                     frmESSC.txtDelay.Text = "500"
                     frmESSC.chkPop.Checked = True
                     frmESSC.txtPop.Text = "Ciao"
                     Dim sis As String = Path.Combine(cartella, "prova.sis")
                     PoiFile(frmESSC.sSS, sis)
                     Clicca(frmESSC, "CreaScreenSaverToolStripMenuItem_Click")
                     ' A successful creation empties the frame list.
                     Assert.Equal(0, frmESSC.lstImg.Items.Count)

                     Dim uscita As String = Path.Combine(cartella, "sis")
                     Directory.CreateDirectory(uscita)
                     ' sis.jar unpacks the .sis into uscita, so the files it holds can be read
                     ' back at their installed paths.
                     Esegui("java", "-cp """ & Path.Combine(Stubs, "sis.jar") & """ sis.Main """ & sis & """ """"", uscita)
                     Dim plugin As String = Path.Combine(uscita, "system", "screensavers", "BmpAnimScrPlugin")
                     Dim ini As String = File.ReadAllText(plugin & ".ini")
                     Assert.Contains("name=Prova" & vbCrLf, ini)
                     ' The test never types runningtime, so this value must come from the tool
                     ' itself.
                     Assert.Contains("runningtime=60000000" & vbCrLf, ini)
                     Assert.Contains("timing=500" & vbCrLf, ini)
                     ' lights must be the last entry, with no line break after it.
                     Assert.EndsWith("lights=0", ini)
                     ' The plug-in's .sc must match byte for byte the copy one folder above Stubs.
                     Assert.Equal(File.ReadAllText(Path.Combine(Stubs, "..", "BmpAnimScrPlugin.sc")), File.ReadAllText(plugin & ".sc"))
                     Assert.Equal(3, Bitmaps(plugin & ".mbm").Count)
                     ' All three frames must be stored as 176 x 208 at 24 bits per pixel.
                     Assert.True(Bitmaps(plugin & ".mbm").All(Function(b) b(0) = 176 AndAlso b(1) = 208 AndAlso b(2) = 24))
                     Assert.Equal("Ciao", File.ReadAllText(Path.Combine(uscita, "Popup.txt")))
                     Assert.Contains("Easy ScreenSaver Creator " & Linguaggio(1), File.ReadAllText(Path.Combine(uscita, "PopupO.txt")))
                 End Sub)
    End Sub

    ''' <summary>
    ''' With no name, only message 48 must appear. No save answer is queued, so a save dialog here
    ''' would wait unanswered until SuThread's one-minute timeout.
    ''' </summary>
    <Fact>
    Sub SenzaNomeNienteSis()
        SuThread(Sub()
                     langEss = "English" : leggiLingua()
                     Dim cartella As String = Importa()
                     frmESSC.txtName.Text = ""
                     PoiOk()
                     Clicca(frmESSC, "CreaScreenSaverToolStripMenuItem_Click")
                     Assert.Equal(Linguaggio(48), Messaggi.Last())
                     Assert.Empty(Directory.GetFiles(cartella, "*.sis"))
                     Assert.Equal(3, frmESSC.lstImg.Items.Count)
                 End Sub)
    End Sub
End Class
