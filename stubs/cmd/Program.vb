Imports System.IO
''' <summary>
''' Stand-in for Windows' command interpreter: "cmd /c file.bat" runs the lines of the batch files
''' that the suite writes: @echo off, cd "dir", echo text > file, DEL [/F] [/Q] pattern, and
''' programs found in the current folder first, then on PATH, with > redirection of their output.
''' </summary>
Module Program

    Function Main(ByVal args As String()) As Integer
        If args.Length < 2 OrElse LCase(args(0)) <> "/c" Then
            Console.Error.WriteLine("usage: cmd /c file.bat")
            Return 1
        End If
        Try
            Return RunBatch(Percorso(args(1)))
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' A path with \ or / as separator, without quotes, as this system writes it.
    ''' </summary>
    Function Percorso(ByVal testo As String) As String
        Return testo.Trim().Trim(""""c).Replace("\"c, Path.DirectorySeparatorChar).Replace("/"c, Path.DirectorySeparatorChar)
    End Function

    Function RunBatch(ByVal batFile As String) As Integer
        Dim codice As Integer = 0
        For Each riga As String In File.ReadAllLines(batFile)
            codice = RunLine(riga.Trim())
        Next
        Return codice
    End Function

    Function RunLine(ByVal riga As String) As Integer
        Dim nome As String = Split(riga, " ")(0)
        Dim comando As String = LCase(nome)
        Dim resto As String = Mid(riga, Len(nome) + 2).Trim()
        Dim uscita As String = Nothing

        If riga = "" OrElse comando.StartsWith("@") OrElse comando = "rem" Then Return 0
        ' The output file after a > outside quotes.
        Dim pos As Integer = PosRedirect(resto)
        If pos > 0 Then
            uscita = Percorso(Mid(resto, pos + 1))
            resto = Left(resto, pos - 1).Trim()
        End If

        Select Case comando
            Case "cd"
                Directory.SetCurrentDirectory(Percorso(resto))
                Return 0
            Case "echo"
                If uscita Is Nothing Then Console.WriteLine(resto) Else File.WriteAllText(uscita, resto & vbCrLf)
                Return 0
            Case "del"
                Dim pattern As String = ""
                For Each parte As String In Split(resto, " ")
                    If parte <> "" AndAlso Not parte.StartsWith("/") Then pattern = Percorso(parte)
                Next
                Dim cartella As String = Path.GetDirectoryName(Path.GetFullPath(pattern))
                For Each f As String In Directory.GetFiles(cartella, Path.GetFileName(pattern))
                    File.Delete(f)
                Next
                Return 0
        End Select
        Return RunProgram(nome, resto, uscita)
    End Function

    Function PosRedirect(ByVal testo As String) As Integer
        Dim inQuote As Boolean = False
        For i As Integer = 1 To Len(testo)
            If Mid(testo, i, 1) = """" Then inQuote = Not inQuote
            If Mid(testo, i, 1) = ">" AndAlso Not inQuote Then Return i
        Next
        Return 0
    End Function

    ''' <summary>
    ''' The program's file: the current folder first (the name as written, or with .exe or .bat,
    ''' case ignored), then each folder of PATH.
    ''' </summary>
    Function TrovaProgramma(ByVal nome As String) As String
        Dim nomi() As String = {LCase(nome), LCase(nome) & ".exe", LCase(nome) & ".bat"}
        For Each f As String In Directory.GetFiles(Directory.GetCurrentDirectory())
            If Array.IndexOf(nomi, LCase(Path.GetFileName(f))) >= 0 Then Return f
        Next
        For Each cartella As String In Split(Environment.GetEnvironmentVariable("PATH"), Path.PathSeparator)
            For Each n As String In {nome, nome & ".exe", nome & ".bat"}
                If cartella <> "" AndAlso File.Exists(Path.Combine(cartella, n)) Then Return Path.Combine(cartella, n)
            Next
        Next
        Return Nothing
    End Function

    Function RunProgram(ByVal nome As String, ByVal argomenti As String, ByVal uscita As String) As Integer
        Dim programma As String = TrovaProgramma(Percorso(nome))
        If programma Is Nothing Then
            Console.Error.WriteLine("'" & nome & "' is not recognized as a program.")
            Return 9009
        End If
        If LCase(Path.GetExtension(programma)) = ".bat" Then Return RunBatch(programma)

        Dim p As New Process
        p.StartInfo.FileName = programma
        p.StartInfo.Arguments = argomenti.Replace("\"c, Path.DirectorySeparatorChar)
        p.StartInfo.UseShellExecute = False
        p.StartInfo.WorkingDirectory = Directory.GetCurrentDirectory()
        p.StartInfo.RedirectStandardOutput = uscita IsNot Nothing
        p.Start()
        If uscita IsNot Nothing Then File.WriteAllText(uscita, p.StandardOutput.ReadToEnd())
        p.WaitForExit()
        Return p.ExitCode
    End Function
End Module
