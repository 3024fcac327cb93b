Module modExLogo

    'costanti che specificano le dimensioni del logo operatore da estrarre
    ' The logo is a 97x25 block whose top-left corner is at (65,2) in the wallpaper.
    Private Const C_WIDTH = 97
    Private Const C_HEIGHT = 25
    Private Const C_CWIDTH = 65
    Private Const C_CHEIGHT = 2
    '-----------------------------------

    'funzione che estrae il logo operatore dall'immagine di sfondo
    Public Function EstraiLogo(ByVal picSource As PictureBox, ByVal picTarget As PictureBox) As Boolean
        'dichiariamo le variabili necessarie all'elaborazione
        Dim col As Color
        Dim px As Integer
        Dim py As Integer
        'variabili che salvano temporaneamente i riferimenti alle
        'immagini sorgente e destinazione
        Dim S As Bitmap
        Dim D As Bitmap
        '--------------------------------------------------------------

        'salviamo gli oggetti sorgente e destinazione
        S = New Bitmap(picSource.Image, picSource.Image.Width, picSource.Image.Height)
        D = New Bitmap(C_WIDTH, C_HEIGHT)
        '--------------------------------------------------------------


        'eseguiamo due cicli per prendere tutti i pixel del logo operatore
        For px = C_CWIDTH To C_CWIDTH + C_WIDTH - 1
            For py = C_CHEIGHT To C_CHEIGHT + C_HEIGHT - 1
                col = S.GetPixel(px, py)
                D.SetPixel(px - C_CWIDTH, py - C_CHEIGHT, col)
            Next
        Next
        '--------------------------------------------------------------

        'restituiamo il logo estratto tramite la picturebox passata come argomento alla funzione
        picTarget.Image = D
        '--------------------------------------------------------------
        S.Dispose()
        Return True
    End Function

    ''' <summary>
    ''' Copies the top-left 176x144 pixels. An image smaller than that in either direction makes
    ''' GetPixel throw.
    ''' </summary>
    Public Function EstraiWall(ByVal Percorso As String, ByVal picTarget As PictureBox) As Boolean
        Dim px As Integer
        Dim py As Integer
        Dim bmp As Bitmap, BMPB As Bitmap
        Dim col As Color

        bmp = New Bitmap(Percorso.Replace("\", IO.Path.DirectorySeparatorChar))
        BMPB = New Bitmap(176, 144)

        For px = 0 To 175
            For py = 0 To 143
                col = bmp.GetPixel(px, py)
                BMPB.SetPixel(px, py, col)
            Next
        Next

        'Copia l'immagine processata
        picTarget.Image = BMPB

        ' Disposing the Bitmap releases the lock on the file at Percorso. BMPB stays alive because
        ' picTarget now shows it.
        bmp.Dispose()
        Return True
    End Function

End Module
