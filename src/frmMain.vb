' Acts as the launcher window of the suite. Each tool button and its matching menu item opens one
' tool form, or starts the external SIS creator executable, then hides this window and shows a
' tray balloon through iconaST. Load does several things in order: it reads the registration
' values from the registry, compares the stored code with one computed from the machine serial and
' the user name, and sets isRegistred. That flag drives the window title and the About text, and
' it gates the Logo Creator. Load then applies the language strings and routes a .pkg or .mbm file
' passed on the command line. The external creator is watched by tmr_esc through the shared
' ESC_lanch and ctrl_esc fields, so both must be set before the timer is enabled.
Imports Microsoft.Win32
Public Class frmMain
    ''' <summary>
    ''' Holds the processes found by name just after the creator starts. The array can be empty, and
    ''' then the timer watches ESC_lanch instead. When it holds several instances, only the first is
    ''' checked.
    ''' </summary>
    Dim ctrl_esc() As Process
    ''' <summary>
    ''' One Process object is reused by every launch of the creator. Each launch overwrites
    ''' StartInfo and calls Start again, so ESC_lanch always refers to the latest start.
    ''' </summary>
    Dim ESC_lanch As New Process
    ''' <summary>
    ''' Button1 and the Easy MBM Creator menu item run identical code, so a change to one must be
    ''' copied to the other. The same pairing holds for every other tool.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmEMC.Show()
        Me.Hide()

        ' The tray icon gets its image here. In this file it is cleared only by tmr_esc after the
        ' SIS creator exits, so it stays set after a form-based tool is opened.
        iconaST.Icon = My.Resources.ESS_Prot
        ' The balloon text is Linguaggio(3), a line break, then Linguaggio(4) followed by the tool
        ' name. 200 is the timeout in milliseconds.
        iconaST.ShowBalloonTip(200, "Easy Symbian Suite", Linguaggio(3) & vbNewLine & Linguaggio(4) & ": Easy MBM Creator", ToolTipIcon.Info)
    End Sub

    Private Sub EasyMBMCreatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EasyMBMCreatorToolStripMenuItem.Click
        frmEMC.Show()
        Me.Hide()

        iconaST.Icon = My.Resources.ESS_Prot
        iconaST.ShowBalloonTip(200, "Easy Symbian Suite", Linguaggio(3) & vbNewLine & Linguaggio(4) & ": Easy MBM Creator", ToolTipIcon.Info)
    End Sub

    Private Sub SitoWebToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SitoWebToolStripMenuItem.Click
        Process.Start("http://www.renrario.org")
    End Sub

    Private Sub InformazioniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformazioniToolStripMenuItem.Click
        ' A registered copy shows Linguaggio(2) and NomeUser. An unregistered copy shows
        ' Linguaggio(1) wrapped in dashes.
        If isRegistred = True Then
            Dim msgSTR As String = "Easy Symbian Suite" & vbNewLine & vbNewLine & Linguaggio(19) & ": S.V. Softwares" & vbNewLine & vbNewLine & _
                                   Linguaggio(2) & ": " & NomeUser
            MsgBox(msgSTR, MsgBoxStyle.Information)
        Else
            Dim msgSTR As String = "Easy Symbian Suite" & vbNewLine & vbNewLine & Linguaggio(19) & ": S.V. Softwares" & vbNewLine & vbNewLine & _
                                   "- " & Linguaggio(1) & " -"
            MsgBox(msgSTR, MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub EsciToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem1.Click
        Me.Close()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every failing statement in Load is skipped silently. For example, if a Linguaggio read
        ' fails, that caption keeps its designer text and the rest of Load still runs.
        On Error Resume Next
        Dim calcCod As String

        ' Each button gets its own ToolTip component, and all seven are configured identically.
        Dim toolTipext As New ToolTip
        Dim toolTipext1 As New ToolTip
        Dim toolTipext2 As New ToolTip
        Dim toolTipext3 As New ToolTip
        Dim toolTipext4 As New ToolTip
        Dim toolTipext5 As New ToolTip
        Dim toolTipext6 As New ToolTip

        toolTipext.UseAnimation = True
        toolTipext.UseFading = True
        toolTipext1.UseAnimation = True
        toolTipext1.UseFading = True
        toolTipext2.UseAnimation = True
        toolTipext2.UseFading = True
        toolTipext3.UseAnimation = True
        toolTipext3.UseFading = True
        toolTipext4.UseAnimation = True
        toolTipext4.UseFading = True
        toolTipext5.UseAnimation = True
        toolTipext5.UseFading = True
        toolTipext6.UseAnimation = True
        toolTipext6.UseFading = True

        calcCod = ""

        'Pulisco la Cartella Temp
        delTempFolder()

        'Leggo le Vars di Registrazione
        NomeUser = Registry.GetValue("HKEY_CURRENT_USER\Software\Easy Symbian Suite\Unlock", "NomeUtente", "")
        ' uCod is the code stored at registration time, read from the same key as the user name.
        uCod = Registry.GetValue("HKEY_CURRENT_USER\Software\Easy Symbian Suite\Unlock", "Codice", "")
        ' aCod is derived from GetSerial, passed twice through CodificaNum and then through
        ' Trattini.
        aCod = Trattini(CodificaNum(CodificaNum(GetSerial)))

        ' A derived value of 136 characters or more is cleared before it is used in the check.
        If Len(aCod) >= 136 Then aCod = ""

        'Verifico Registrazione
        calcCod = Trattini(CodificaNum2(CodificaNum2(aCod))) & AddAsciiChar(NomeUser)
        ' A code counts as registered only when it equals aCod passed twice through CodificaNum2
        ' and through Trattini, with AddAsciiChar(NomeUser) appended. The name is part of the
        ' expected code, so a stored name that differs from the one used at registration fails the
        ' check. Once registered, the menu item is disabled.
        If uCod = calcCod Then
            isRegistred = True
            RegistraSuiteToolStripMenuItem.Enabled = False
        Else
            isRegistred = False
            RegistraSuiteToolStripMenuItem.Enabled = True
        End If

        'L'applicazione non è tradotta in nessun Linguaggio
        langEss = togliEstensione(GetFileName(findDefault))
        ' If no default language file name is found, frmLang opens modally and Load returns early.
        ' The captions, tooltips, title and command-line handling are then all skipped for this
        ' run.
        If String.IsNullOrEmpty(langEss) Then frmLang.ShowDialog() : Exit Sub

        'Setto l'Interfaccia
        leggiLingua()
        FileToolStripMenuItem.Text            = Linguaggio(6)
        LinguaggioToolStripMenuItem.Text      = Linguaggio(7)
        EsciToolStripMenuItem1.Text           = Linguaggio(8)
        SitoWebToolStripMenuItem.Text         = Linguaggio(9)
        RegistraSuiteToolStripMenuItem.Text   = Linguaggio(10)
        InformazioniToolStripMenuItem.Text    = Linguaggio(11)
        ApplicazioniToolStripMenuItem.Text    = Linguaggio(12)
        toolTipext.SetToolTip(Button3, "Easy SIS Creator")
        toolTipext1.SetToolTip(Button2, "Easy Logo & WallPaper Extractor")
        toolTipext2.SetToolTip(Button1, "Easy MBM Creator")
        toolTipext3.SetToolTip(Button4, "Easy MBM Extractor")
        toolTipext4.SetToolTip(Button5, "Easy Logo Creator")
        toolTipext5.SetToolTip(Button6, "Easy WallPaper Creator")
        toolTipext6.SetToolTip(Button7, "Easy ScreenSaver Creator")

        If isRegistred = False Then
            Me.Text = "Easy Symbian Suite - " & Linguaggio(1)
        Else
            Me.Text = "Easy Symbian Suite - " & Linguaggio(2) & ": " & NomeUser
        End If

        'Waiting File Select
        If My.Application.CommandLineArgs.Count = 0 Then : Exit Sub : Else
            If Not String.IsNullOrEmpty(My.Application.CommandLineArgs(0)) Then
                Select Case LCase(Microsoft.VisualBasic.Right(My.Application.CommandLineArgs(0), 3))
                    Case "pkg"
                        'Seleziono un Pkg
                        ESC_lanch.StartInfo.WorkingDirectory = Application.StartupPath & "\Easy SIS Creator"
                        ESC_lanch.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                        ESC_lanch.StartInfo.FileName = Application.StartupPath & "\Easy SIS Creator\Easy SIS Creator 3.exe"
                        ' The path is wrapped in quotes so that a path containing spaces reaches
                        ' the creator as one argument.
                        ESC_lanch.StartInfo.Arguments = """" & My.Application.CommandLineArgs(0) & """"
                        ESC_lanch.StartInfo.UseShellExecute = True
                        ESC_lanch.Start()

                        iconaST.Icon = My.Resources.ESS_Prot
                        iconaST.ShowBalloonTip(200, "Easy Symbian Suite", Linguaggio(3) & vbNewLine & Linguaggio(4) & ": Easy SIS Creator", ToolTipIcon.Info)

                        ' The lookup runs straight after Start. If the new process is not listed
                        ' yet, the array is empty and the timer falls back to ESC_lanch.
                        ctrl_esc = Process.GetProcessesByName("Easy SIS Creator 3")
                        ' The timer is enabled only after ctrl_esc is set, because its first tick
                        ' reads that field.
                        tmr_esc.Enabled = True
                        Me.Hide()

                    Case "mbm"
                        'Seleziono un MBM
                        frmEME.Show()
                        iconaST.Icon = My.Resources.ESS_Prot
                        iconaST.ShowBalloonTip(200, "Easy Symbian Suite", Linguaggio(3) & vbNewLine & Linguaggio(4) & ": Easy MBM Extractor", ToolTipIcon.Info)

                        ' The choose button and the file list are disabled, so the only file the
                        ' extractor works on is the one passed on the command line.
                        frmEME.btnScegli.Enabled = False
                        frmEME.lstFiles.Enabled = False

                        caricaMBM(My.Application.CommandLineArgs(0))

                End Select
            End If

        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        frmELWE.Show()
        Me.Hide()

        iconaST.Icon = My.Resources.ESS_Prot
        iconaST.ShowBalloonTip(200, "Easy Symbian Suite", Linguaggio(3) & vbNewLine & Linguaggio(4) & ": Easy Logo & WallPaper Extractor", ToolTipIcon.Info)
    End Sub

    Private Sub EasyLWExtractorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EasyLWExtractorToolStripMenuItem.Click
        frmELWE.Show()
        Me.Hide()

        iconaST.Icon = My.Resources.ESS_Prot
        iconaST.ShowBalloonTip(200, "Easy Symbian Suite", Linguaggio(3) & vbNewLine & Linguaggio(4) & ": Easy Logo & WallPaper Extractor", ToolTipIcon.Info)
    End Sub

    ''' <summary>
    ''' Starts the creator with no arguments. The same steps appear in the menu handler and, with
    ''' the file argument added, in the pkg branch of Load.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ESC_lanch.StartInfo.WorkingDirectory = Application.StartupPath & "\Easy SIS Creator"
        ESC_lanch.StartInfo.WindowStyle = ProcessWindowStyle.Normal
        ESC_lanch.StartInfo.FileName = Application.StartupPath & "\Easy SIS Creator\Easy SIS Creator 3.exe"
        ESC_lanch.StartInfo.UseShellExecute = True
        ESC_lanch.Start()
        Me.Hide()

        iconaST.Icon = My.Resources.ESS_Prot
        iconaST.ShowBalloonTip(200, "Easy Symbian Suite", Linguaggio(3) & vbNewLine & Linguaggio(4) & ": Easy SIS Creator", ToolTipIcon.Info)

        ctrl_esc = Process.GetProcessesByName("Easy SIS Creator 3")
        tmr_esc.Enabled = True
    End Sub

    Private Sub tmr_esc_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr_esc.Tick
        ' A creator that failed to start in Load has no process to ask: the error resumes inside the
        ' first branch, as if it had exited.
        On Error Resume Next
        ' Under Mono the creator runs as mono-sgen and the name finds nothing, so the started process is watched.
        If If(ctrl_esc.Length > 0, ctrl_esc(0), ESC_lanch).HasExited = True Then
            ' Once the watched process exits, the launcher reappears, the tray icon is cleared,
            ' and the timer stops, so this branch runs once per launch.
            Me.Show()
            iconaST.Icon = Nothing
            tmr_esc.Enabled = False
        Else
            ' While the creator runs, each tick hides the window again, so showing it elsewhere
            ' does not keep it visible.
            Me.Hide()
        End If
    End Sub

    Private Sub EasySISCreatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EasySISCreatorToolStripMenuItem.Click
        ESC_lanch.StartInfo.WorkingDirectory = Application.StartupPath & "\Easy SIS Creator"
        ESC_lanch.StartInfo.WindowStyle = ProcessWindowStyle.Normal
        ESC_lanch.StartInfo.FileName = Application.StartupPath & "\Easy SIS Creator\Easy SIS Creator 3.exe"
        ESC_lanch.StartInfo.UseShellExecute = True
        ESC_lanch.Start()
        Me.Hide()

        iconaST.Icon = My.Resources.ESS_Prot
        iconaST.ShowBalloonTip(200, "Easy Symbian Suite", Linguaggio(3) & vbNewLine & Linguaggio(4) & ": Easy SIS Creator", ToolTipIcon.Info)

        ctrl_esc = Process.GetProcessesByName("Easy SIS Creator 3")
        tmr_esc.Enabled = True
    End Sub

    Private Sub EasyMBMExtractorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EasyMBMExtractorToolStripMenuItem.Click
        frmEME.Show()
        Me.Hide()

        iconaST.Icon = My.Resources.ESS_Prot
        iconaST.ShowBalloonTip(200, "Easy Symbian Suite", Linguaggio(3) & vbNewLine & Linguaggio(4) & ": Easy MBM Extractor", ToolTipIcon.Info)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        frmEME.Show()
        Me.Hide()

        iconaST.Icon = My.Resources.ESS_Prot
        iconaST.ShowBalloonTip(200, "Easy Symbian Suite", Linguaggio(3) & vbNewLine & Linguaggio(4) & ": Easy MBM Extractor", ToolTipIcon.Info)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The Logo Creator is the only tool here gated on registration. An unregistered user gets
        ' a critical message built from Linguaggio(5) and Linguaggio(1), and nothing opens.
        If isRegistred = False Then MsgBox("Easy Symbian Suite - " & Linguaggio(5) & " " & Linguaggio(1) & "!", MsgBoxStyle.Critical) : Exit Sub
        frmELC.Show()
        Me.Hide()

        iconaST.Icon = My.Resources.ESS_Prot
        iconaST.ShowBalloonTip(200, "Easy Symbian Suite", Linguaggio(3) & vbNewLine & Linguaggio(4) & ": Easy Logo Creator", ToolTipIcon.Info)
    End Sub

    Private Sub EasyLogoCreatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EasyLogoCreatorToolStripMenuItem.Click
        ' Mirrors Button5, including the registration gate.
        If isRegistred = False Then MsgBox("Easy Symbian Suite - " & Linguaggio(5) & " " & Linguaggio(1) & "!", MsgBoxStyle.Critical) : Exit Sub
        frmELC.Show()
        Me.Hide()

        iconaST.Icon = My.Resources.ESS_Prot
        iconaST.ShowBalloonTip(200, "Easy Symbian Suite", Linguaggio(3) & vbNewLine & Linguaggio(4) & ": Easy Logo Creator", ToolTipIcon.Info)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        frmEWC.Show()
        Me.Hide()

        iconaST.Icon = My.Resources.ESS_Prot
        iconaST.ShowBalloonTip(200, "Easy Symbian Suite", Linguaggio(3) & vbNewLine & Linguaggio(4) & ": Easy WallPaper Creator", ToolTipIcon.Info)
    End Sub

    Private Sub EasyWallPaperCreatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EasyWallPaperCreatorToolStripMenuItem.Click
        frmEWC.Show()
        Me.Hide()

        iconaST.Icon = My.Resources.ESS_Prot
        iconaST.ShowBalloonTip(200, "Easy Symbian Suite", Linguaggio(3) & vbNewLine & Linguaggio(4) & ": Easy WallPaper Creator", ToolTipIcon.Info)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        frmESSC.Show()
        Me.Hide()

        iconaST.Icon = My.Resources.ESS_Prot
        iconaST.ShowBalloonTip(200, "Easy Symbian Suite", Linguaggio(3) & vbNewLine & Linguaggio(4) & ": Easy ScreenSaver Creator", ToolTipIcon.Info)
    End Sub

    Private Sub EasyScreenSaverCreatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EasyScreenSaverCreatorToolStripMenuItem.Click
        frmESSC.Show()
        Me.Hide()

        iconaST.Icon = My.Resources.ESS_Prot
        iconaST.ShowBalloonTip(200, "Easy Symbian Suite", Linguaggio(3) & vbNewLine & Linguaggio(4) & ": Easy ScreenSaver Creator", ToolTipIcon.Info)
    End Sub

    Private Sub RegistraSuiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistraSuiteToolStripMenuItem.Click
        ' Registration opens as a modal dialog that blocks this window until it closes.
        frmReg.ShowDialog()
    End Sub

    Private Sub LinguaggioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinguaggioToolStripMenuItem.Click
        ' The language dialog is modal. In this file, menu captions and the title are assigned
        ' only in Load.
        frmLang.ShowDialog()
    End Sub
End Class
