Imports System.IO
''' <summary>
''' Stand-in for Rar.exe, handing on to bsdtar (libarchive), which reads RAR archives:
'''   RAR lb archive.rar              the bare names of the archive's files, one a line
'''   RAR e -o+ archive.rar folder    extracts the files without their folders, overwriting
''' </summary>
Module Program

    Function Main(ByVal args As String()) As Integer
        Dim nomi As String() = args.Where(Function(a) Not a.StartsWith("-")).ToArray()
        If nomi.Length >= 2 AndAlso LCase(nomi(0)) = "lb" Then
            Dim elenco As String = Esegui("bsdtar", "-tf """ & nomi(1) & """")
            If elenco Is Nothing Then Return 1
            For Each voce As String In elenco.Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                If Not voce.EndsWith("/") Then Console.WriteLine(voce.Substring(voce.LastIndexOf("/") + 1))
            Next
            Return 0
        ElseIf nomi.Length >= 2 AndAlso LCase(nomi(0)) = "e" Then
            Dim cartella As String = If(nomi.Length > 2, nomi(2), ".")
            Dim temp As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
            Directory.CreateDirectory(temp)
            Directory.CreateDirectory(cartella)
            If Esegui("bsdtar", "-xf """ & Path.GetFullPath(nomi(1)) & """ -C """ & temp & """") Is Nothing Then Return 1
            For Each f As String In Directory.GetFiles(temp, "*", SearchOption.AllDirectories)
                File.Copy(f, Path.Combine(cartella, Path.GetFileName(f)), True)
                Console.WriteLine(Path.GetFileName(f))
            Next
            Directory.Delete(temp, True)
            Return 0
        End If
        Console.WriteLine("usage: RAR lb archive.rar | RAR e -o+ archive.rar folder")
        Return 1
    End Function

    ''' <summary>
    ''' Runs the program and returns what it printed, or Nothing when it failed.
    ''' </summary>
    Function Esegui(ByVal programma As String, ByVal argomenti As String) As String
        Dim p As New Process
        p.StartInfo.FileName = programma
        p.StartInfo.Arguments = argomenti
        p.StartInfo.UseShellExecute = False
        p.StartInfo.RedirectStandardOutput = True
        p.Start()
        Dim uscita As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        If p.ExitCode <> 0 Then Return Nothing
        Return uscita
    End Function
End Module
