Imports System.IO
''' <summary>
''' Shared state for the forms. listFine is only ever set to True in this module, so callers must
''' reset it before each search.
''' </summary>
Module modFunct
    Public mbmPath As String 'percorso completo mbm selezionato
    Public mbmName As String 'nome senza percorso mbm selezionato
    Public NomeUser As String = ""
    Public aCod As String = ""
    Public uCod As String = ""
    Public listFine As Boolean = False
    Public isRegistred As Boolean = False


    ''' <summary>
    ''' Adds bare file names, without their folder, so files with the same name in different
    ''' subfolders show up as identical entries.
    ''' </summary>
    Public Sub ListFolder(ByVal root As String, ByVal ListBox As ListBox, Optional ByVal SubFolder As Boolean = True)
        ' ottiene la lista delle sottocartelle
        Dim dirs = Directory.GetDirectories(root)
        ' ottiene la lista dei file
        Dim files = Directory.GetFiles(root)

        Dim Estensione As String = ""

        For Each file As String In files
            'recupera l'estensione del file
            Estensione = LCase(Microsoft.VisualBasic.Right(file, 3))

            'se trova l'estensione imposta .. altrimenti non fa niente
            If Estensione = "bmp" Or Estensione = "gif" Or Estensione = "jpg" Or Estensione = "png" Then
                'aggiunte alla listbox in formato senza il percorso, x visualizzarli in lista
                ListBox.Items.Add(GetFileName(file))
            End If

        Next

        ' Se l'utente seleziona la ricorsione, processiamo le cartalle
        If SubFolder Then
            ' Each subfolder is scanned fully before the next one. An unreadable folder throws
            ' here, and nothing catches it.
            For Each d As String In dirs
                ListFolder(d, ListBox, SubFolder)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns the text after the last backslash or slash. For "C:\a\b.png" it returns "b.png".
    ''' With neither, InStrRev gives 0 and the whole string comes back; with a trailing separator
    ''' the result is "".
    ''' </summary>
    Public Function GetFileName(ByVal FullPath As String) As String
        Dim FileName As String
        'qua non si usa getFileNameWithoutExtension xkè le estensione files qua ci servono
        FileName = Mid(FullPath, Math.Max(InStrRev(FullPath, "\"), InStrRev(FullPath, "/")) + 1)
        Return FileName
    End Function

    Public Sub ListaFolder(ByVal root As String)

        ' ottiene la lista delle sottocartelle
        Dim dirs = Directory.GetDirectories(root)
        ' ottiene la lista dei file
        Dim files = Directory.GetFiles(root)

        For Each nFile As String In files
            ' This check is case-sensitive. When several archives match, the last one found wins,
            ' so a match in a subfolder replaces one in the parent.
            If Microsoft.VisualBasic.Right(nFile, 3) = "mbm" Then
                mbmPath = nFile
                mbmName = GetFileName(nFile)
                listFine = True
            End If
        Next
        'l'utilizzo della ricorsione per processare le sottocartelle
        For Each d As String In dirs
            ListaFolder(d)
        Next

    End Sub

    'funzione x sovrapporre due immagini
    Public Function PaintPicture(ByVal picImageBase As PictureBox, _
              ByVal picImageSopra As Image, _
              ByVal x As Integer, _
              ByVal y As Integer, _
              Optional ByVal pWidth As Single = 0, _
              Optional ByVal pHeight As Single = 0) As Boolean

        ' Any failing statement is skipped, so execution always reaches Return True.
        On Error Resume Next

        Dim img As Bitmap : img = New Bitmap(picImageBase.Width, picImageBase.Height)
        Dim g As Graphics

        'settiamo alcune proprietà della picturebox
        If picImageBase.Image Is Nothing Then
            picImageBase.Image = img
        End If

        ' The drawing goes straight onto the PictureBox's current image and changes it in place.
        g = Graphics.FromImage(picImageBase.Image)

        ' Both sizes must be nonzero to scale the overlay; if either is 0, it is drawn at its own
        ' size.
        If (pWidth <> 0) And (pHeight <> 0) Then
            'disegniamo l'immagine opera d'arte
            g.DrawImage(picImageSopra, x, y, pWidth, pHeight)

        Else
            'disegniamo l'immagine opera d'arte
            g.DrawImage(picImageSopra, x, y, picImageSopra.Width, picImageSopra.Height)

        End If


        If picImageBase.Image IsNot img Then img.Dispose()
        g.Dispose()
        Return True

    End Function

    ''' <summary>
    ''' Drops only the text after the last dot. "a.b.png" becomes "a.b". A name with no dot, or like
    ''' ".png", gives "".
    ''' </summary>
    Public Function togliEstensione(ByVal NomeFile As String) As String
        'toglie l'estensione, ovvero lascia solo il nome

        Dim Nome As String = ""
        Dim Separatori() As String

        Dim i As Integer = 0

        Separatori = Split(NomeFile, ".")

        For i = 0 To Separatori.Length - 2
            If i = Separatori.Length - 2 Then
                Nome &= Separatori(i)
            Else
                Nome &= Separatori(i) & "."
            End If
        Next

        Return Nome

    End Function

    ''' <summary>
    ''' Each folder is deleted with its contents. A folder that can't be removed, for example
    ''' because a file is locked, is skipped, and the rest are still tried.
    ''' </summary>
    Public Sub delTempFolder()
        On Error Resume Next

        If Directory.Exists(Application.StartupPath & "\ELWE_Temp") Then
            Directory.Delete(Application.StartupPath & "\ELWE_Temp", True)
        End If

        If Directory.Exists(Application.StartupPath & "\EMC_Temp") Then
            Directory.Delete(Application.StartupPath & "\EMC_Temp", True)
        End If

        If Directory.Exists(Application.StartupPath & "\EME_Temp") Then
            Directory.Delete(Application.StartupPath & "\EME_Temp", True)
        End If

        If Directory.Exists(Application.StartupPath & "\ELC_Temp") Then
            Directory.Delete(Application.StartupPath & "\ELC_Temp", True)
        End If

        If Directory.Exists(Application.StartupPath & "\EWC_Temp") Then
            Directory.Delete(Application.StartupPath & "\EWC_Temp", True)
        End If

        If Directory.Exists(Application.StartupPath & "\ESSC_Temp") Then
            Directory.Delete(Application.StartupPath & "\ESSC_Temp", True)
        End If

    End Sub



End Module
