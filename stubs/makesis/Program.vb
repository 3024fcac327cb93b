Imports System.IO
Imports System.Text
''' <summary>
''' Stand-in for Symbian's SIS maker: "makesis [-v] file.pkg file.sis" packs the files that the
''' .pkg names into an installation file of the layout that Symbian OS 6 to 8 install: UIDs, a
''' header, the languages, the file records, the requisites and the component name, each file
''' stored uncompressed (options Unicode and NoCompress).
''' </summary>
Module Program
    Const UID2 As Integer = &H10003A12, UID3 As Integer = &H10000419

    Function Main(ByVal args As String()) As Integer
        Dim nomi As String() = args.Where(Function(a) Not a.StartsWith("-")).ToArray()
        If nomi.Length < 2 Then
            Console.WriteLine("usage: makesis [-v] file.pkg file.sis")
            Return 1
        End If
        Try
            Crea(nomi(0), nomi(1))
            Console.WriteLine("Created " & nomi(1))
            Return 0
        Catch ex As Exception
            Console.WriteLine("makesis: " & ex.Message)
            Return 1
        End Try
    End Function

    Function Percorso(ByVal testo As String) As String
        Return testo.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    ' The texts between quotes in a line.
    Function Virgolette(ByVal riga As String) As List(Of String)
        Dim testi As New List(Of String)
        Dim parti As String() = riga.Split(""""c)
        For i As Integer = 1 To parti.Length - 1 Step 2
            testi.Add(parti(i))
        Next
        Return testi
    End Function

    Function Numero(ByVal testo As String) As Integer
        testo = testo.Trim().Trim("("c, ")"c)
        If testo.StartsWith("0x") Then Return Convert.ToInt32(testo.Substring(2), 16)
        Return CInt(testo)
    End Function

    ' Symbian's CRC-CCITT (polynomial 0x1021, starting at 0).
    Function Crc(ByVal dati As IEnumerable(Of Byte)) As Integer
        Dim c As Integer = 0
        For Each b As Byte In dati
            c = c Xor (CInt(b) << 8)
            For k As Integer = 1 To 8
                c = If((c And &H8000) <> 0, (c << 1) Xor &H1021, c << 1) And &HFFFF
            Next
        Next
        Return c
    End Function

    Sub Crea(ByVal pkg As String, ByVal sis As String)
        Dim lingue As New List(Of Short), nome As String = "", uid As Integer = 0, major As Short = 1, minor As Short = 0
        Dim richieste As New List(Of String()), files As New List(Of String())
        ' Only language, header, requisite and file lines are read; other lines, such as IF and
        ' ENDIF, are skipped without error, so files inside every branch are packed, where makesis
        ' evaluates the conditions.
        For Each riga As String In File.ReadAllLines(Percorso(pkg))
            riga = riga.Trim()
            If riga.StartsWith("&") Then
                For Each l As String In riga.Substring(1).Split(","c)
                    ' Only EN, FR, GE, SP and IT are known; any other code is stored as -1, where
                    ' makesis accepts its full list of language codes.
                    lingue.Add(CShort(Array.IndexOf({"", "EN", "FR", "GE", "SP", "IT"}, l.Trim().ToUpper())))
                Next
            ElseIf riga.StartsWith("#") Then
                ' Only the first quoted name is kept and written for every language, where makesis
                ' takes one component name per language.
                nome = Virgolette(riga)(0)
                Dim campi As String() = riga.Substring(riga.IndexOf("}") + 2).Split(","c)
                uid = Numero(campi(0)) : major = CShort(campi(1)) : minor = CShort(campi(2))
            ElseIf riga.StartsWith("(") Then
                richieste.Add(riga.Split(","c))
            ElseIf riga.StartsWith("""") Then
                files.Add({Virgolette(riga)(0), Virgolette(riga)(1), riga.ToUpper()})
            End If
        Next
        If lingue.Count = 0 Then lingue.Add(1)

        Dim ms As New MemoryStream, w As New BinaryWriter(ms)
        ' Header: 100 bytes, its pointers filled in as the parts are written.
        Dim uids As Byte() = BitConverter.GetBytes(uid).Concat(BitConverter.GetBytes(UID2)).Concat(BitConverter.GetBytes(UID3)).ToArray()
        w.Write(uids)
        w.Write((Crc(uids.Where(Function(b, i) i Mod 2 = 1)) << 16) Or Crc(uids.Where(Function(b, i) i Mod 2 = 0)))
        w.Write(CShort(0)) : w.Write(CShort(lingue.Count)) : w.Write(CShort(files.Count)) : w.Write(CShort(richieste.Count))
        w.Write(CShort(0)) : w.Write(CShort(0)) : w.Write(0) : w.Write(0) : w.Write(200)
        w.Write(CShort(1 Or 8)) : w.Write(CShort(0)) : w.Write(major) : w.Write(minor) : w.Write(0)
        w.Write(New Byte(47) {})

        Dim testo = Function(s As String) Encoding.Unicode.GetBytes(s)
        Dim punta = Sub(posizione As Integer, valore As Integer)
                        Dim ora As Long = ms.Position
                        ms.Position = posizione : w.Write(valore) : ms.Position = ora
                    End Sub

        punta(52, CInt(ms.Position))
        For Each l As Short In lingue
            w.Write(l)
        Next

        ' The file records, in the reverse order of the .pkg as the installer reads them.
        punta(56, CInt(ms.Position))
        Dim record As New List(Of Integer)
        For i As Integer = files.Count - 1 To 0 Step -1
            record.Add(CInt(ms.Position))
            Dim tipo As Integer = If(files(i)(2).Contains("FILETEXT"), 1, 0)
            Dim dettagli As Integer = If(files(i)(2).Contains("TEXTSKIP"), 1, If(files(i)(2).Contains("TEXTABORT"), 2, 0))
            w.Write(0) : w.Write(tipo) : w.Write(dettagli)
            w.Write(New Byte(35) {})
        Next
        punta(60, CInt(ms.Position))
        For Each r As String() In richieste
            w.Write(Numero(r(0))) : w.Write(CShort(Numero(r(1)))) : w.Write(CShort(Numero(r(2)))) : w.Write(Numero(r(3)))
            Dim n As Byte() = testo(Virgolette(String.Join(",", r)).FirstOrDefault())
            w.Write(n.Length) : w.Write(CInt(ms.Position) + 4) : w.Write(n)
        Next
        punta(68, CInt(ms.Position))
        Dim posNomi As Integer = CInt(ms.Position)
        For Each l As Short In lingue
            w.Write(0)
        Next
        For Each l As Short In lingue
            w.Write(0)
        Next
        For k As Integer = 0 To lingue.Count - 1
            Dim n As Byte() = testo(nome)
            punta(posNomi + 4 * k, n.Length) : punta(posNomi + 4 * (lingue.Count + k), CInt(ms.Position))
            w.Write(n)
        Next

        ' Names and contents of each file.
        For i As Integer = 0 To files.Count - 1
            Dim r As Integer = record(files.Count - 1 - i)
            Dim sorgente As Byte() = testo(files(i)(0)), destinazione As Byte() = testo(files(i)(1))
            Dim contenuto As Byte() = File.ReadAllBytes(Percorso(files(i)(0)))
            punta(r + 12, sorgente.Length) : punta(r + 16, CInt(ms.Position)) : w.Write(sorgente)
            punta(r + 20, destinazione.Length) : punta(r + 24, CInt(ms.Position)) : w.Write(destinazione)
            punta(r + 28, contenuto.Length) : punta(r + 32, CInt(ms.Position)) : punta(r + 36, contenuto.Length)
            w.Write(contenuto)
        Next
        punta(80, CInt(ms.Length))
        punta(84, CInt(ms.Length))

        Dim dati As Byte() = ms.ToArray()
        Dim c As Integer = Crc(dati)
        dati(16) = CByte(c And 255) : dati(17) = CByte(c >> 8)
        File.WriteAllBytes(Percorso(sis), dati)
    End Sub
End Module
