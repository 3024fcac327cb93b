Imports System.IO
Module modEME

    ''' <summary>
    ''' Runs bmconv twice. The first pass lists the archive into temp.log to learn the image count;
    ''' the second extracts img1.bmp to imgN.bmp using extract.txt. EME_Temp must already exist,
    ''' because nothing here creates it.
    ''' </summary>
    Public Sub caricaMBM(ByVal pFile As String)
        Dim comando As String
        Dim comando2 As String
        Dim bat As Process
        Dim bat2 As Process
        Dim n As Integer, c As Integer
        Dim i As Integer, nImmagini As Integer

        'nome file
        Dim tFile As String = GetFileName(pFile)

        'recupera percorso cartella temp
        Dim tempP As String = Application.StartupPath & "\EME_Temp\"

        'comando
        comando = "cd """ & tempP & """" & vbNewLine & "bmconv /v """ & pFile & """ > """ & tempP & "temp.log""" 'then bmconv.exe deve essere uguale al percorso x funzionare

        'comando2
        comando2 = "cd """ & tempP & """" & vbNewLine & "bmconv """ & "extract.txt""" 'then bmconv.exe deve essere uguale al percorso x funzionare

        'determina processo cmd.exe
        bat = New Process
        bat2 = New Process


        'imposta variabile
        nImmagini = 0
        i = 0
        n = 1
        c = 1

        'mette la barra di progresso sul minimo
        frmEME.pb.Minimum = 0
        'mette la barra di progresso sul massimo
        frmEME.pb.Maximum = 100

        'disabilita menu e form
        frmEME.FileToolStripMenuItem.Enabled = False
        frmEME.Enabled = False

        frmEME.pb.Value = 2


        'cancella temp.log, scan.bat, extract.txt, bmconv.exe
        If File.Exists(tempP & "temp.log") Then
            File.Delete(tempP & "temp.log")
        End If

        If File.Exists(tempP & "scan.bat") Then
            File.Delete(tempP & "scan.bat")
        End If

        If File.Exists(tempP & "extract.bat") Then
            File.Delete(tempP & "extract.bat")
        End If

        If File.Exists(tempP & "extract.txt") Then
            File.Delete(tempP & "extract.txt")
        End If

        If File.Exists(tempP & "bmconv.exe") Then
            File.Delete(tempP & "bmconv.exe")
        End If

        If File.Exists(tempP & "img1.bmp") Then
            File.Delete(tempP & "img1.bmp")
        End If

        frmEME.pb.Value = 5

        'copia il file mbm nella cartella di temp
        Try
            ' An earlier copy with this name is overwritten, so this file is the one converted.
            File.Copy(pFile, tempP & tFile, True)

        Catch ex As Exception

        End Try

        'crea lo scan.bat nella cartella di temp
        File.WriteAllText(tempP & "scan.bat", comando)

        frmEME.pb.Value = 10

        'crea bmconv.exe
        If isRegistred = True Then
            File.WriteAllBytes(tempP & "bmconv.exe", My.Resources.bmfconv)
        Else
            File.WriteAllBytes(tempP & "bmconv.exe", My.Resources.bmconv)
        End If


        frmEME.pb.Value = 20


        While True

            If File.Exists(tempP & "scan.bat") And _
            File.Exists(tempP & "bmconv.exe") Then
                bat.StartInfo.FileName = Environ("ComSpec") : bat.StartInfo.Arguments = "/c """ & tempP & "scan.bat" & """" 'il percorso di scan.bat
                bat.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                bat.StartInfo.UseShellExecute = True
                bat.StartInfo.WorkingDirectory = tempP.TrimEnd("\"c) 'il percorso della cartella dove si trova scan.bat
                bat.Start()
                Exit While
            End If
            Application.DoEvents()
        End While

        ' Polling with DoEvents keeps the window painting while the batch runs; this form was
        ' disabled earlier, so it can't start the routine again.
        While True
            If bat.HasExited Then
                Exit While
            End If
            Application.DoEvents()
        End While
        bat.Dispose()

        frmEME.pb.Value = 30

        ' Apre il file, processa ogni linea e lo chiude
        Dim log As Array
        Dim lineSplit As Array
        log = File.ReadAllLines(tempP & "temp.log")
        ' This assumes the fourth line of the verbose log holds the image count, and the last
        ' numeric token on that line is taken. A log shorter than four lines throws here.
        lineSplit = Microsoft.VisualBasic.Split(Trim(log(3)), " ", , CompareMethod.Binary)



        'trova numero di immagini e lo salva nella variabile nImmagini
        For i = 0 To lineSplit.Length - 1
            If IsNumeric(lineSplit(i)) Then
                nImmagini = lineSplit(i)
            End If
        Next

        frmEME.pb.Value = 40

        ' myArray has nImmagini+1 slots. With nImmagini = 3, extract.txt holds "/u name.mbm", img1.bmp,
        ' img2.bmp and img3.bmp.
        Dim myArray(nImmagini) As String
        myArray(0) = "/u " & tFile

        For n = 1 To nImmagini
            myArray(n) = "img" & n & ".bmp"
        Next

        frmEME.pb.Value = 50

        File.WriteAllLines(tempP & "extract.txt", myArray)
        frmEME.pb.Value = 60


        'crea lo extract.bat nella cartella di temp
        File.WriteAllText(tempP & "extract.bat", comando2)

        frmEME.pb.Value = 70

        While True

            If File.Exists(tempP & "extract.bat") And _
            File.Exists(tempP & "bmconv.exe") Then
                bat2.StartInfo.FileName = Environ("ComSpec") : bat2.StartInfo.Arguments = "/c """ & tempP & "extract.bat" & """" 'il percorso di extract.bat
                bat2.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                bat2.StartInfo.UseShellExecute = True
                bat2.StartInfo.WorkingDirectory = tempP.TrimEnd("\"c) 'il percorso della cartella dove si trova extract.bat
                bat2.Start()
                Exit While
            End If
            Application.DoEvents()
        End While

        While True
            If bat2.HasExited Then
                Exit While
            End If
            Application.DoEvents()
        End While
        bat2.Dispose()

        frmEME.pb.Value = 80

        'prova se ha estratto
        If Not File.Exists(tempP & "img" & nImmagini & ".bmp") Then
            MsgBox(Linguaggio(62) & "!", MsgBoxStyle.Critical)

            frmEME.btnScegli.Enabled = True
            frmEME.oMBM.FileName = ""
            frmEME.lstFiles.Enabled = False
            frmEME.pb.Value = 0

            frmEME.FileToolStripMenuItem.Enabled = True
            frmEME.Enabled = True

            Exit Sub
        End If


        'se ha estratto

        frmEME.lstFiles.Items.Clear()

        For c = 1 To nImmagini

            frmEME.lstFiles.Items.Add("img" & c & ".bmp")

        Next

        frmEME.pb.Value = 90

        'cancella temp.log, scan.bat, extract.txt, bmconv.exe
        If File.Exists(tempP & "temp.log") Then
            File.Delete(tempP & "temp.log")
        End If

        If File.Exists(tempP & "scan.bat") Then
            File.Delete(tempP & "scan.bat")
        End If

        If File.Exists(tempP & "extract.bat") Then
            File.Delete(tempP & "extract.bat")
        End If

        If File.Exists(tempP & "extract.txt") Then
            File.Delete(tempP & "extract.txt")
        End If

        If File.Exists(tempP & "bmconv.exe") Then
            File.Delete(tempP & "bmconv.exe")
        End If

        frmEME.pb.Value = 100

        frmEME.btnScegli.Enabled = False
        frmEME.oMBM.FileName = ""
        frmEME.btnDelete.Enabled = True
        frmEME.btnSave.Enabled = True
        frmEME.btnSaveAll.Enabled = True

        frmEME.lstFiles.Enabled = True
        frmEME.FileToolStripMenuItem.Enabled = True
        frmEME.pb.Value = 0
        frmEME.Enabled = True
        frmMain.Hide()


    End Sub

End Module
