Imports System.IO
Imports Xunit

Public Class ProveEWC
    ''' <summary>
    ''' A 300 x 200 red PNG is resized and saved once in each of the four formats.
    ''' </summary>
    <Fact>
    Sub RidimensionaESalvaNeiQuattroFormati()
        SuThread(Sub()
                     langEss = "English" : leggiLingua()
                     Dim sorgente As String = Immagine("foto.png", 300, 200, Color.Red, Imaging.ImageFormat.Png)
                     frmEWC.Show()
                     PoiFile(frmEWC.oImg, sorgente)
                     Clicca(frmEWC, "btnScegli_Click")
                     Assert.Equal(sorgente, frmEWC.txtImg.Text)
                     ' Loading a picture fills in 176 x 208 whatever the source size.
                     Assert.Equal("176", frmEWC.txtW.Text)
                     Assert.Equal("208", frmEWC.txtH.Text)

                     frmEWC.cmbFormato.SelectedIndex = 6
                     ' The fields keep only digits: "1a2x0" becomes 120 and "4b0" becomes 40.
                     frmEWC.txtW.Text = "1a2x0"
                     frmEWC.txtH.Text = "4b0"
                     Assert.Equal("120", frmEWC.txtW.Text)
                     Assert.Equal("40", frmEWC.txtH.Text)
                     For tipo As Integer = 1 To 4
                         Dim uscita As String = Path.Combine(Cartella, "prove", "sfondo" & {".bmp", ".jpg", ".gif", ".png"}(tipo - 1))
                         File.Delete(uscita)
                         ' tipo chooses the file type entry, 1 to 4, expected to be BMP, JPEG, GIF
                         ' and PNG in that order; RawFormat checks the encoding, not the
                         ' extension.
                         PoiFile(frmEWC.sImg, uscita, tipo)
                         PoiOk()
                         Clicca(frmEWC, "btnSave_Click")
                         Using b As New Bitmap(uscita)
                             Assert.Equal(New Size(120, 40), b.Size)
                             Assert.Equal({Imaging.ImageFormat.Bmp, Imaging.ImageFormat.Jpeg, Imaging.ImageFormat.Gif, Imaging.ImageFormat.Png}(tipo - 1).Guid, b.RawFormat.Guid)
                         End Using
                     Next
                     ' Only the message after the last save is checked.
                     Assert.Equal(Linguaggio(31), Messaggi.Last())
                 End Sub)
    End Sub
End Class
