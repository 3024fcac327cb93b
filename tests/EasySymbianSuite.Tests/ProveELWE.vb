Imports System.IO
Imports Xunit

Public Class ProveELWE
    ''' <summary>
    ''' A theme .sis made through the stand-ins: its .mbm holds a 176 x 44 picture with a green block
    ''' at 65,2, a blue 176 x 144 picture and two others, or the pictures named.
    ''' </summary>
    Private Function Tema(Optional ByVal bitmap As String = "/c24barra.bmp /c24sfondo.bmp /c8icona.bmp /1icona.bmp") As String
        Dim cartella As String = Path.Combine(Utente.Cartella, "prove", "elwe")
        ' Wiping the folder keeps pictures and packages from a previous call out of this theme;
        ' Immagine on the next line creates it again.
        If Directory.Exists(cartella) Then Directory.Delete(cartella, True)
        Immagine("elwe/sfondo.bmp", 176, 144, Color.Blue, Imaging.ImageFormat.Bmp)
        ' The bar is drawn here rather than by Immagine: red 176 x 44 with a lime 97 x 25 block
        ' from 65,2 to 161,26. This lets the logo cut from it be checked at both corners.
        Using b As New Bitmap(176, 44), g As Graphics = Graphics.FromImage(b)
            g.Clear(Color.Red)
            g.FillRectangle(Brushes.Lime, 65, 2, 97, 25)
            b.Save(Path.Combine(cartella, "barra.bmp"), Imaging.ImageFormat.Bmp)
        End Using
        Immagine("elwe/icona.bmp", 20, 20, Color.White, Imaging.ImageFormat.Bmp)
        ' The bmconv and makesis arguments are relative names, which is why each run uses cartella
        ' as its working directory.
        Esegui(Path.Combine(Stubs, "bmconv.exe"), "tema.mbm " & bitmap, cartella)
        File.WriteAllLines(Path.Combine(cartella, "tema.pkg"), {"&EN", "#{""Tema""},(0x10201234),1,0,0", """tema.mbm""-""c:\system\apps\tema\tema.mbm"""})
        Esegui(Path.Combine(Stubs, "makesis.exe"), "-v tema.pkg tema.sis", cartella)
        Return cartella
    End Function

    ''' <summary>
    ''' The logo and the wallpaper of a theme are shown and saved as BMP files; registered, Edit logo
    ''' opens the Logo Creator with the logo.
    ''' </summary>
    <Fact>
    Sub EstraiLogoESfondo()
        SuThread(Sub()
                     setDefLang("English.ini")
                     Dim cartella As String = Tema()
                     Avvia()
                     isRegistred = True
                     frmELWE.Show()
                     PoiFile(frmELWE.cdSIS, Path.Combine(cartella, "tema.sis"))
                     Clicca(frmELWE, "Button1_Click")
                     ' The extracted logo must be exactly the lime block: 97 x 25, lime at 0,0 and
                     ' at its opposite corner 96,24.
                     Assert.Equal(New Size(97, 25), frmELWE.picLogo.Image.Size)
                     Assert.Equal(Color.Lime.ToArgb(), CType(frmELWE.picLogo.Image, Bitmap).GetPixel(0, 0).ToArgb())
                     Assert.Equal(Color.Lime.ToArgb(), CType(frmELWE.picLogo.Image, Bitmap).GetPixel(96, 24).ToArgb())
                     ' The wallpaper is the blue 176 x 144 picture, taken whole.
                     Assert.Equal(New Size(176, 144), frmELWE.picWall.Image.Size)

                     ' The two save answers are queued one per click, each just before the handler
                     ' that opens its dialog.
                     PoiFile(frmELWE.cdLogo, Path.Combine(cartella, "logo.bmp"))
                     Clicca(frmELWE, "SalvaBaseToolStripMenuItem_Click")
                     PoiFile(frmELWE.cdWall, Path.Combine(cartella, "wall.bmp"))
                     Clicca(frmELWE, "SalvaWallPaperToolStripMenuItem_Click")
                     Using logo As New Bitmap(Path.Combine(cartella, "logo.bmp")), wall As New Bitmap(Path.Combine(cartella, "wall.bmp"))
                         Assert.Equal(New Size(97, 25), logo.Size)
                         ' Comparing RawFormat checks the encoding itself, not only the .bmp name.
                         Assert.Equal(Imaging.ImageFormat.Bmp.Guid, logo.RawFormat.Guid)
                         Assert.Equal(New Size(176, 144), wall.Size)
                         Assert.Equal(Color.Blue.ToArgb(), wall.GetPixel(100, 100).ToArgb())
                     End Using

                     ' Registration was set at the start, so the edit item is expected to be
                     ' enabled after a logo was found.
                     Assert.True(frmELWE.ModificaLogoToolStripMenuItem.Enabled)
                     Clicca(frmELWE, "ModificaLogoToolStripMenuItem_Click")
                     Assert.True(frmELC.Visible)
                     ' Pixel 50,10 lies inside the lime logo, so lime here shows that frmELC
                     ' received the extracted picture.
                     Assert.Equal(Color.Lime.ToArgb(), CType(frmELC.picLogo.Image, Bitmap).GetPixel(50, 10).ToArgb())
                     Assert.True(frmELC.cmbLogo.Enabled)
                 End Sub)
    End Sub

    ''' <summary>
    ''' A theme with fewer than four pictures, and no logo or no wallpaper among them, or a .sis with
    ''' no picture file, ends the extraction; only a picture that it holds can be saved or edited.
    ''' </summary>
    <Fact>
    Sub TemaSenzaLogoOSfondo()
        SuThread(Sub()
                     setDefLang("English.ini")
                     Avvia()
                     isRegistred = True
                     frmELWE.Show()
                     ' Only wallpaper and icon are packed, with no bar: the logo stays empty and
                     ' only wallpaper saving is enabled.
                     PoiFile(frmELWE.cdSIS, Path.Combine(Tema("/c24sfondo.bmp /c8icona.bmp"), "tema.sis"))
                     Clicca(frmELWE, "Button1_Click")
                     ' The form must be enabled again after the extraction stops early.
                     Assert.True(frmELWE.Enabled)
                     Assert.Null(frmELWE.picLogo.Image)
                     Assert.False(frmELWE.SalvaBaseToolStripMenuItem.Enabled)
                     Assert.False(frmELWE.ModificaLogoToolStripMenuItem.Enabled)
                     Assert.True(frmELWE.SalvaWallPaperToolStripMenuItem.Enabled)

                     ' Every Tema call deletes the folder, so this tema.sis holds only the bar and
                     ' no wallpaper.
                     PoiFile(frmELWE.cdSIS, Path.Combine(Tema("/c24barra.bmp"), "tema.sis"))
                     Clicca(frmELWE, "Button1_Click")
                     Assert.Null(frmELWE.picWall.Image)
                     Assert.True(frmELWE.SalvaBaseToolStripMenuItem.Enabled)
                     Assert.False(frmELWE.SalvaWallPaperToolStripMenuItem.Enabled)

                     ' app.sis packs icona.bmp, a plain picture and not an .mbm, which is the case
                     ' of a package with no picture file.
                     Dim cartella As String = Tema("/c24barra.bmp")
                     File.WriteAllLines(Path.Combine(cartella, "app.pkg"), {"&EN", "#{""App""},(0x10201235),1,0,0", """icona.bmp""-""c:\system\apps\app\icona.bmp"""})
                     Esegui(Path.Combine(Stubs, "makesis.exe"), "-v app.pkg app.sis", cartella)
                     PoiFile(frmELWE.cdSIS, Path.Combine(cartella, "app.sis"))
                     Clicca(frmELWE, "Button1_Click")
                     Assert.True(frmELWE.Enabled)
                     Assert.Null(frmELWE.picLogo.Image)
                     Assert.False(frmELWE.SalvaBaseToolStripMenuItem.Enabled)
                 End Sub)
    End Sub
End Class
