Imports System.IO
Imports Microsoft.Win32
''' <summary>
''' The texts of the interface. Each language is a file "Name.ini" in langPath whose lines read
''' "n=text"; leggiLingua fills Linguaggio(n) from the file of langEss. The chosen file is kept in
''' the registry by setDefLang and found again by findDefault at the next start.
''' </summary>
Module modLingua
    Public Linguaggio(85) As String
    Public langPath As String = Application.StartupPath & "\Lang\"
    Public langEss As String = ""

    Public Function findDefault() As String
        Dim nome As String = Registry.GetValue("HKEY_CURRENT_USER\Software\Easy Symbian Suite", "Lingua", "")
        If String.IsNullOrEmpty(nome) OrElse Not File.Exists(langPath & nome) Then Return ""
        Return langPath & nome
    End Function

    Public Sub setDefLang(ByVal nomeFile As String)
        Registry.SetValue("HKEY_CURRENT_USER\Software\Easy Symbian Suite", "Lingua", nomeFile)
    End Sub

    Public Sub leggiLingua()
        Dim pos As Integer
        For Each riga As String In File.ReadAllLines(langPath & langEss & ".ini")
            pos = InStr(riga, "=")
            If pos > 1 AndAlso IsNumeric(Left(riga, pos - 1)) Then Linguaggio(CInt(Left(riga, pos - 1))) = Mid(riga, pos + 1)
        Next
    End Sub
End Module
