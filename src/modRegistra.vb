''' <summary>
''' The codes of the registration check in frmMain_Load: the activation code shown by frmReg comes
''' from this machine's name, and the unlock code from the activation code and the user name.
''' </summary>
Module modRegistra

    ''' <summary>
    ''' A number made from this machine's name, the same at every start.
    ''' </summary>
    Public Function GetSerial() As String
        Dim serial As Long = 7
        Dim i As Integer
        For i = 1 To Len(Environment.MachineName)
            serial = (serial * 31 + AscW(Mid(Environment.MachineName, i, 1))) Mod 99999989
        Next
        Return CStr(serial)
    End Function

    ''' <summary>
    ''' Each character becomes two digits, so the result is twice as long.
    ''' </summary>
    Public Function CodificaNum(ByVal testo As String) As String
        Dim risultato As String = ""
        Dim i As Integer
        For i = 1 To Len(testo)
            risultato &= Format((AscW(Mid(testo, i, 1)) * 7 + i * 3) Mod 100, "00")
        Next
        Return risultato
    End Function

    ''' <summary>
    ''' Each character, dashes included, becomes one digit.
    ''' </summary>
    Public Function CodificaNum2(ByVal testo As String) As String
        Dim risultato As String = ""
        Dim i As Integer
        For i = 1 To Len(testo)
            risultato &= CStr((AscW(Mid(testo, i, 1)) * 3 + i * 7) Mod 10)
        Next
        Return risultato
    End Function

    ''' <summary>
    ''' Groups of four characters joined by dashes: "12345678" gives "1234-5678".
    ''' </summary>
    Public Function Trattini(ByVal testo As String) As String
        Dim risultato As String = ""
        Dim i As Integer
        For i = 1 To Len(testo) Step 4
            If i > 1 Then risultato &= "-"
            risultato &= Mid(testo, i, 4)
        Next
        Return risultato
    End Function

    ''' <summary>
    ''' A dash and the sum of the name's character codes, so even an empty name gives "-0".
    ''' </summary>
    Public Function AddAsciiChar(ByVal nome As String) As String
        Dim somma As Long = 0
        Dim i As Integer
        For i = 1 To Len(nome)
            somma += AscW(Mid(nome, i, 1))
        Next
        Return "-" & somma
    End Function
End Module
