Imports System.IO
Imports Xunit

''' <summary>
''' Each test queues its dialog answers (PoiOk, PoiFile) before the click that opens the dialog.
''' Rispondi only ever looks at the front of the queue, so answers must follow the order in which
''' the windows appear.
''' </summary>
Public Class ProveELC
    ''' <summary>
    ''' Unregistered, the launcher refuses the Logo Creator; registered, a base loads, the bundled
    ''' logos are listed and drawn on it, a PNG logo is imported and the result saved as a BMP.
    ''' </summary>
    <Fact>
    Sub CreaUnLogo()
        SuThread(Sub()
                     setDefLang("English.ini")
                     Dim suite As Form = Avvia()
                     ' This answer catches the refusal box and keeps its text in Messaggi, which
                     ' the assertion below reads.
                     PoiOk()
                     Clicca(suite, "Button5_Click")
                     Assert.Equal("Easy Symbian Suite - " & Linguaggio(5) & " " & Linguaggio(1) & "!", Messaggi.Last())
                     Assert.False(frmELC.Visible)

                     ' SuThread sets isRegistred to False before every test, so the first click
                     ' runs unregistered and only this assignment lets the tool open.
                     isRegistred = True
                     Clicca(suite, "Button5_Click")
                     Assert.True(frmELC.Visible)
                     ' Immagine writes an all-white 97 x 25 BMP under the test folder and returns
                     ' its full path, which PoiFile types into the open dialog.
                     Dim base As String = Immagine("elc/base.bmp", 97, 25, Color.White, Imaging.ImageFormat.Bmp)
                     PoiFile(frmELC.oFile, base)
                     Clicca(frmELC, "CaricaBaseToolStripMenuItem_Click")
                     Assert.Equal({"Logo1.png", "Logo2.png"}, frmELC.cmbLogo.Items.Cast(Of String))

                     frmELC.cmbLogo.SelectedIndex = 0
                     ' Selecting the first bundled logo redraws picLogo on the white base; the
                     ' test expects pixel 40,10 to turn black.
                     Assert.Equal(Color.Black.ToArgb(), CType(frmELC.picLogo.Image, Bitmap).GetPixel(40, 10).ToArgb())
                     PoiFile(frmELC.oLogo, Immagine("elc/mio.png", 97, 25, Color.Yellow, Imaging.ImageFormat.Png))
                     Clicca(frmELC, "ImportaLogoToolStripMenuItem_Click")
                     ' The imported PNG is solid yellow and as large as the base, so the same
                     ' pixel must now be yellow.
                     Assert.Equal(Color.Yellow.ToArgb(), CType(frmELC.picLogo.Image, Bitmap).GetPixel(40, 10).ToArgb())

                     Dim uscita As String = Path.Combine(Utente.Cartella, "prove", "elc", "nuovo.bmp")
                     ' Deleting first makes the size and pixel checks read what this save wrote,
                     ' not a file left by an earlier run.
                     File.Delete(uscita)
                     PoiFile(frmELC.sFile, uscita)
                     Clicca(frmELC, "SalvaLogoToolStripMenuItem_Click")
                     Using b As New Bitmap(uscita)
                         Assert.Equal(New Size(97, 25), b.Size)
                         Assert.Equal(Color.Yellow.ToArgb(), b.GetPixel(40, 10).ToArgb())
                     End Using

                     ' A 100 x 30 base differs from the 97 x 25 accepted above; loading it must
                     ' raise message 84, which the queued PoiOk records.
                     PoiFile(frmELC.oFile, Immagine("elc/grande.bmp", 100, 30, Color.White, Imaging.ImageFormat.Bmp))
                     PoiOk()
                     Clicca(frmELC, "CaricaBaseToolStripMenuItem_Click")
                     Assert.Equal(Linguaggio(84) & "!", Messaggi.Last())
                 End Sub)
    End Sub
End Class
