Imports System.IO
Imports System.Drawing
''' <summary>
''' Stand-in for Symbian's bitmap converter (bmconv, and bmfconv in its place):
'''   bmconv out.mbm /c24a.bmp /8b.bmp ...   packs the pictures into a multi-bitmap file
'''   bmconv /v x.mbm                         lists it; the 4th line ends with the bitmap count
'''   bmconv file.txt                          runs the arguments the file holds: "/u x.mbm" and
'''                                            then the .bmp files to write, in order
''' The file is the MBM layout: four UIDs, the offset of the trailer, each bitmap as a 40-byte
''' header and its pixel rows padded to 32 bits, and the trailer: the count and each offset.
''' /1 /2 /4 /8 are grey, /c4 /c8 colour through a fixed palette, /c12 /c16 /c24 direct colour.
''' </summary>
Module Program
    Const UID1 As Integer = &H10000037, UID2 As Integer = &H10000042, UIDCHECK As Integer = &H47396439

    Function Main(ByVal args As String()) As Integer
        Try
            If args.Length = 1 AndAlso Not args(0).StartsWith("/") Then
                args = File.ReadAllText(Percorso(args(0))).Split(New Char() {" "c, ControlChars.Cr, ControlChars.Lf, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            End If
            If args.Length >= 2 AndAlso LCase(args(0)) = "/v" Then Return Elenca(Percorso(args(1)))
            If args.Length >= 2 AndAlso LCase(args(0)) = "/u" Then Return Estrai(Percorso(args(1)), args.Skip(2).ToArray())
            ' Only the output name may come first here: leading options of bmconv such as /h are
            ' not recognised, and an argument like /hfile.mbg is taken as the output file's name.
            If args.Length >= 2 Then Return Crea(Percorso(args(0)), args.Skip(1).ToArray())
            Console.WriteLine("usage: bmconv out.mbm /c24a.bmp ... | bmconv /v x.mbm | bmconv file.txt")
            Return 1
        Catch ex As Exception
            Console.WriteLine("bmconv: " & ex.Message)
            Return 1
        End Try
    End Function

    Function Percorso(ByVal testo As String) As String
        Return testo.Trim(""""c).Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    ' The depth switch in front of the name ("c24" of "c241001.bmp"): its bits per pixel and colour.
    Function Profondita(ByVal s As String, ByRef colore As Boolean) As Integer
        For Each switch As String In {"c24", "c16", "c12", "c8", "c4", "1", "2", "4", "8"}
            If s.StartsWith(switch) Then
                colore = switch.StartsWith("c")
                Return CInt(switch.TrimStart("c"c))
            End If
        Next
        Throw New ArgumentException("unknown depth in /" & s)
    End Function

    Function Palette(ByVal bpp As Integer) As Color()
        If bpp = 4 Then
            Return {Color.FromArgb(0, 0, 0), Color.FromArgb(85, 85, 85), Color.FromArgb(128, 0, 0), Color.FromArgb(128, 128, 0),
                    Color.FromArgb(0, 128, 0), Color.FromArgb(255, 0, 0), Color.FromArgb(255, 255, 0), Color.FromArgb(0, 255, 0),
                    Color.FromArgb(255, 0, 255), Color.FromArgb(0, 0, 255), Color.FromArgb(0, 255, 255), Color.FromArgb(128, 0, 128),
                    Color.FromArgb(0, 0, 128), Color.FromArgb(0, 128, 128), Color.FromArgb(170, 170, 170), Color.FromArgb(255, 255, 255)}
        End If
        ' 256 colours: the 6 x 6 x 6 cube, then 40 greys.
        Dim p(255) As Color
        For i As Integer = 0 To 215
            p(i) = Color.FromArgb((i \ 36) * 51, ((i \ 6) Mod 6) * 51, (i Mod 6) * 51)
        Next
        For i As Integer = 216 To 255
            p(i) = Color.FromArgb((i - 216) * 255 \ 39, (i - 216) * 255 \ 39, (i - 216) * 255 \ 39)
        Next
        Return p
    End Function

    Function Vicino(ByVal c As Color, ByVal p As Color()) As Integer
        Dim migliore As Integer = 0, distanza As Integer = Integer.MaxValue
        For i As Integer = 0 To p.Length - 1
            Dim d As Integer = (CInt(c.R) - p(i).R) ^ 2 + (CInt(c.G) - p(i).G) ^ 2 + (CInt(c.B) - p(i).B) ^ 2
            If d < distanza Then distanza = d : migliore = i
        Next
        Return migliore
    End Function

    ' The value of one pixel at the given depth.
    Function Valore(ByVal c As Color, ByVal bpp As Integer, ByVal colore As Boolean, ByVal p As Color()) As Integer
        If Not colore Then Return ((CInt(c.R) * 299 + CInt(c.G) * 587 + CInt(c.B) * 114) \ 1000) >> (8 - bpp)
        Select Case bpp
            Case 4, 8 : Return Vicino(c, p)
            Case 12 : Return ((CInt(c.R) >> 4) << 8) Or ((CInt(c.G) >> 4) << 4) Or (CInt(c.B) >> 4)
            Case 16 : Return ((CInt(c.R) >> 3) << 11) Or ((CInt(c.G) >> 2) << 5) Or (CInt(c.B) >> 3)
            Case Else : Return (CInt(c.R) << 16) Or (CInt(c.G) << 8) Or c.B
        End Select
    End Function

    Function Pixel(ByVal v As Integer, ByVal bpp As Integer, ByVal colore As Boolean, ByVal p As Color()) As Color
        If Not colore Then
            Dim g As Integer = v * 255 \ ((1 << bpp) - 1)
            Return Color.FromArgb(g, g, g)
        End If
        Select Case bpp
            Case 4, 8 : Return p(v)
            Case 12 : Return Color.FromArgb(((v >> 8) And 15) * 17, ((v >> 4) And 15) * 17, (v And 15) * 17)
            Case 16 : Return Color.FromArgb(((v >> 11) And 31) * 255 \ 31, ((v >> 5) And 63) * 255 \ 63, (v And 31) * 255 \ 31)
            Case Else : Return Color.FromArgb((v >> 16) And 255, (v >> 8) And 255, v And 255)
        End Select
    End Function

    Function Riga(ByVal larghezza As Integer, ByVal bpp As Integer) As Integer
        Dim bits As Integer = larghezza * If(bpp = 12, 16, bpp)
        Return ((bits + 31) \ 32) * 4
    End Function

    Function Crea(ByVal mbm As String, ByVal sorgenti As String()) As Integer
        Dim offsets As New List(Of Integer)
        Using ms As New MemoryStream, w As New BinaryWriter(ms)
            w.Write(UID1) : w.Write(UID2) : w.Write(0) : w.Write(UIDCHECK) : w.Write(0)
            For Each sorgente As String In sorgenti
                Dim s As String = sorgente.Trim(""""c).Substring(1)
                Dim colore As Boolean
                Dim bpp As Integer = Profondita(s, colore)
                Dim nome As String = s.Substring(If(colore, 1, 0) + CStr(bpp).Length)
                Dim p As Color() = Palette(bpp)
                Using bmp As New Bitmap(Percorso(nome))
                    Dim stride As Integer = Riga(bmp.Width, bpp), bytes As Integer = If(bpp = 12, 2, bpp \ 8)
                    Dim dati(stride * bmp.Height - 1) As Byte
                    For y As Integer = 0 To bmp.Height - 1
                        For x As Integer = 0 To bmp.Width - 1
                            Dim v As Integer = Valore(bmp.GetPixel(x, y), bpp, colore, p)
                            If bytes = 0 Then
                                Dim bit As Integer = x * bpp
                                dati(y * stride + bit \ 8) = dati(y * stride + bit \ 8) Or CByte(v << (bit Mod 8))
                            Else
                                For k As Integer = 0 To bytes - 1
                                    dati(y * stride + x * bytes + k) = CByte((v >> (8 * k)) And 255)
                                Next
                            End If
                        Next
                    Next
                    offsets.Add(CInt(ms.Position))
                    w.Write(40 + dati.Length) : w.Write(40)
                    w.Write(bmp.Width) : w.Write(bmp.Height) : w.Write(bmp.Width * 15) : w.Write(bmp.Height * 15)
                    w.Write(bpp) : w.Write(If(colore, 1, 0)) : w.Write(0) : w.Write(0)
                    w.Write(dati)
                End Using
            Next
            Dim trailer As Integer = CInt(ms.Position)
            w.Write(offsets.Count)
            For Each o As Integer In offsets
                w.Write(o)
            Next
            ms.Position = 16 : w.Write(trailer)
            File.WriteAllBytes(mbm, ms.ToArray())
        End Using
        Return 0
    End Function

    ''' <summary>
    ''' The offsets of the bitmaps, or Nothing when the file is not a multi-bitmap file.
    ''' </summary>
    Function Leggi(ByVal dati As Byte()) As Integer()
        If dati.Length < 24 OrElse BitConverter.ToInt32(dati, 0) <> UID1 OrElse BitConverter.ToInt32(dati, 4) <> UID2 Then Return Nothing
        Dim trailer As Integer = BitConverter.ToInt32(dati, 16)
        If trailer < 20 OrElse trailer + 4 > dati.Length Then Return Nothing
        Dim n As Integer = BitConverter.ToInt32(dati, trailer)
        If n < 0 OrElse trailer + 4 + n * 4 > dati.Length Then Return Nothing
        Dim o(n - 1) As Integer
        For i As Integer = 0 To n - 1
            o(i) = BitConverter.ToInt32(dati, trailer + 4 + i * 4)
        Next
        Return o
    End Function

    Function Elenca(ByVal mbm As String) As Integer
        Dim dati As Byte() = File.ReadAllBytes(mbm)
        Dim o As Integer() = Leggi(dati)
        Console.WriteLine("BMCONV stand-in")
        Console.WriteLine()
        Console.WriteLine("Epoc file: " & mbm)
        If o Is Nothing Then
            Console.WriteLine("Not a multi-bitmap file, bitmaps: 0")
            Return 1
        End If
        Console.WriteLine("Bitmaps in the file: " & o.Length)
        For i As Integer = 0 To o.Length - 1
            Console.WriteLine("Bitmap " & (i + 1) & ": " & BitConverter.ToInt32(dati, o(i) + 8) & "x" & BitConverter.ToInt32(dati, o(i) + 12) & ", " &
                              BitConverter.ToInt32(dati, o(i) + 24) & " bpp, " & If(BitConverter.ToInt32(dati, o(i) + 28) = 0, "grey", "colour"))
        Next
        Return 0
    End Function

    Function Estrai(ByVal mbm As String, ByVal bmps As String()) As Integer
        Dim dati As Byte() = File.ReadAllBytes(mbm)
        Dim o As Integer() = Leggi(dati)
        If o Is Nothing Then
            Console.WriteLine(mbm & " is not a multi-bitmap file.")
            Return 1
        End If
        For i As Integer = 0 To Math.Min(o.Length, bmps.Length) - 1
            Dim larghezza As Integer = BitConverter.ToInt32(dati, o(i) + 8), altezza As Integer = BitConverter.ToInt32(dati, o(i) + 12)
            Dim bpp As Integer = BitConverter.ToInt32(dati, o(i) + 24), colore As Boolean = BitConverter.ToInt32(dati, o(i) + 28) <> 0
            Dim p As Color() = Palette(bpp)
            Dim bytes As Integer = If(bpp = 12, 2, bpp \ 8)
            Dim stride As Integer = Riga(larghezza, bpp), inizio As Integer = o(i) + BitConverter.ToInt32(dati, o(i) + 4)
            Using bmp As New Bitmap(larghezza, altezza, Imaging.PixelFormat.Format24bppRgb)
                For y As Integer = 0 To altezza - 1
                    For x As Integer = 0 To larghezza - 1
                        Dim v As Integer = 0
                        If bytes = 0 Then
                            v = (dati(inizio + y * stride + (x * bpp) \ 8) >> ((x * bpp) Mod 8)) And ((1 << bpp) - 1)
                        Else
                            For k As Integer = 0 To bytes - 1
                                v = v Or (CInt(dati(inizio + y * stride + x * bytes + k)) << (8 * k))
                            Next
                        End If
                        bmp.SetPixel(x, y, Pixel(v, bpp, colore, p))
                    Next
                Next
                bmp.Save(Percorso(bmps(i)), Imaging.ImageFormat.Bmp)
            End Using
        Next
        Return 0
    End Function
End Module
