Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Microsoft.Win32

''' <summary>
''' What a user does: each test runs on its own STA thread, where the forms' default instances are
''' new; a handler is clicked, and the dialogs and message boxes that it opens are answered in
''' order from a timer that runs in their own message loop.
''' </summary>
Module Utente
    Public ReadOnly Cartella As String = Application.StartupPath
    Public ReadOnly Stubs As String = Path.GetFullPath(Path.Combine(Cartella, "..", "..", "..", "..", "..", "stubs", "bin"))
    Public Messaggi As New List(Of String)
    Private risposte As New Queue(Of Tuple(Of Func(Of Form, Boolean), Action(Of Form)))

    Sub SuThread(ByVal corpo As Action)
        Dim errore As Exception = Nothing
        Dim t As New Thread(Sub()
                                Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
                                AddHandler timer.Tick, AddressOf Rispondi
                                timer.Start()
                                Try
                                    corpo()
                                Catch ex As Exception
                                    errore = ex
                                End Try
                                timer.Dispose()
                                ' The launcher too, hidden or not, so that its tray icon goes with it.
                                For Each f As Form In Application.OpenForms.Cast(Of Form).Concat({My.Forms.m_frmMain}).ToList()
                                    If f IsNot Nothing Then f.Dispose()
                                Next
                                ' Mono's tray icon also ends in its finalizer, which must run while the display is open.
                                GC.Collect()
                                GC.WaitForPendingFinalizers()
                            End Sub)
        Messaggi.Clear()
        risposte.Clear()
        Environment.SetEnvironmentVariable("ComSpec", Path.Combine(Stubs, "cmd.exe"))
        Registry.CurrentUser.DeleteSubKeyTree("Software\Easy Symbian Suite", False)
        isRegistred = False
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        If Not t.Join(60000) Then Throw New TimeoutException("the test did not end")
        If errore IsNot Nothing Then Throw New Exception(errore.ToString())
    End Sub

    ''' <summary>
    ''' Runs a form's own event handler, as a click on its control does.
    ''' </summary>
    Sub Clicca(ByVal form As Object, ByVal gestore As String)
        form.GetType().GetMethod(gestore, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(form, {form, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The next modal window for which trova is true gets the answer fai.
    ''' </summary>
    Sub Poi(ByVal trova As Func(Of Form, Boolean), ByVal fai As Action(Of Form))
        risposte.Enqueue(Tuple.Create(trova, fai))
    End Sub

    Private Function Campo(ByVal oggetto As Object, ByVal nome As String) As Object
        Dim t As Type = oggetto.GetType()
        Do Until t.GetField(nome, BindingFlags.Instance Or BindingFlags.NonPublic) IsNot Nothing
            t = t.BaseType
        Loop
        Return t.GetField(nome, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(oggetto)
    End Function

    ''' <summary>
    ''' The next message box: its text is kept in Messaggi and its first button pressed.
    ''' </summary>
    Sub PoiOk()
        Poi(Function(f) f.GetType().Name = "MessageBoxForm",
            Sub(f)
                Messaggi.Add(Campo(f, "msgbox_text"))
                CType(Campo(f, "buttons"), Button())(0).PerformClick()
            End Sub)
    End Sub

    ''' <summary>
    ''' The next file dialog: the name is typed, the file type chosen (1 = the first), and Open or Save pressed.
    ''' </summary>
    Sub PoiFile(ByVal dialogo As FileDialog, ByVal nome As String, Optional ByVal tipo As Integer = 1)
        Poi(Function(f) f Is Campo(dialogo, "form"),
            Sub(f)
                CType(Campo(dialogo, "fileTypeComboBox"), ComboBox).SelectedIndex = tipo - 1
                CType(Campo(dialogo, "fileNameComboBox"), ComboBox).Text = nome
                CType(Campo(dialogo, "openSaveButton"), Button).PerformClick()
            End Sub)
    End Sub

    ''' <summary>
    ''' The next folder dialog, opened at the folder that the test chose, is confirmed with OK.
    ''' </summary>
    Sub PoiCartella(ByVal dialogo As FolderBrowserDialog)
        Poi(Function(f) f Is Campo(dialogo, "form"), Sub(f) CType(Campo(dialogo, "okButton"), Button).PerformClick())
    End Sub

    Private Sub Rispondi(ByVal sender As Object, ByVal e As EventArgs)
        If risposte.Count = 0 Then Exit Sub
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Visible AndAlso f.Modal AndAlso risposte.Peek().Item1.Invoke(f) Then
                ' While this timer waits for the answer, a new one answers the dialogs that it opens.
                Dim fai As Action(Of Form) = risposte.Dequeue().Item2
                Using annidato As New System.Windows.Forms.Timer With {.Interval = 100}
                    AddHandler annidato.Tick, AddressOf Rispondi
                    annidato.Start()
                    fai(f)
                End Using
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Starts the launcher as Application.Run does, its window made before it is shown and loaded, and returns it.
    ''' </summary>
    Function Avvia() As Form
        Dim finestra As IntPtr = frmMain.Handle
        frmMain.Show()
        Return frmMain
    End Function

    ''' <summary>
    ''' Whether the form, active again, closes within five seconds, its posted messages handled meanwhile.
    ''' </summary>
    Function Chiuso(ByVal form As Form) As Boolean
        Dim fine As Date = Now.AddSeconds(5)
        If Not form.IsDisposed Then form.Activate()
        Do Until form.IsDisposed OrElse Now > fine
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return form.IsDisposed
    End Function

    ''' <summary>
    ''' Runs a program in a folder and waits for it.
    ''' </summary>
    Sub Esegui(ByVal programma As String, ByVal argomenti As String, ByVal dove As String)
        Dim p As New Process
        p.StartInfo = New ProcessStartInfo(programma, argomenti) With {.UseShellExecute = False, .WorkingDirectory = dove}
        p.Start()
        p.WaitForExit()
    End Sub

    ''' <summary>
    ''' The size and the bits per pixel of each bitmap of a multi-bitmap file, read from its trailer.
    ''' </summary>
    Function Bitmaps(ByVal mbm As String) As List(Of Integer())
        Dim dati As Byte() = File.ReadAllBytes(mbm)
        Dim trailer As Integer = BitConverter.ToInt32(dati, 16)
        Dim elenco As New List(Of Integer())
        For i As Integer = 0 To BitConverter.ToInt32(dati, trailer) - 1
            Dim o As Integer = BitConverter.ToInt32(dati, trailer + 4 + 4 * i)
            elenco.Add({BitConverter.ToInt32(dati, o + 8), BitConverter.ToInt32(dati, o + 12), BitConverter.ToInt32(dati, o + 24)})
        Next
        Return elenco
    End Function

    ''' <summary>
    ''' A picture of the given size and colour, saved in the given format.
    ''' </summary>
    Function Immagine(ByVal nome As String, ByVal larghezza As Integer, ByVal altezza As Integer, ByVal colore As Color, ByVal formato As Imaging.ImageFormat) As String
        Dim percorso As String = Path.Combine(Cartella, "prove", nome)
        Directory.CreateDirectory(Path.GetDirectoryName(percorso))
        Using b As New Bitmap(larghezza, altezza), g As Graphics = Graphics.FromImage(b)
            g.Clear(colore)
            b.Save(percorso, formato)
        End Using
        Return percorso
    End Function
End Module
