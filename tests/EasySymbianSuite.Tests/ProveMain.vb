Imports Microsoft.Win32
Imports Xunit

Public Class ProveMain
    ''' <summary>
    ''' SuThread deletes Software\Easy Symbian Suite before each test, so every test starts without
    ''' this key.
    ''' </summary>
    Const CHIAVE As String = "HKEY_CURRENT_USER\Software\Easy Symbian Suite\Unlock"

    <Fact>
    Sub AvvioConLaLinguaSceltaENonRegistrato()
        SuThread(Sub()
                     ' setDefLang selects Italian before the start, so no language chooser is
                     ' expected and the texts are Italian.
                     setDefLang("Italiano.ini")
                     Avvia()
                     Assert.Equal("Easy Symbian Suite - Non Registrato", frmMain.Text)
                     Assert.Equal("Esci", frmMain.EsciToolStripMenuItem1.Text)
                     Assert.Equal("Registra Suite", frmMain.RegistraSuiteToolStripMenuItem.Text)
                     Assert.True(frmMain.RegistraSuiteToolStripMenuItem.Enabled)
                 End Sub)
    End Sub

    ''' <summary>
    ''' The chooser at the first start, then the File menu: each choice closes the suite and the
    ''' next start shows the chosen texts.
    ''' </summary>
    <Fact>
    Sub SceltaDellaLingua()
        SuThread(Sub()
                     ' scegli queues two answers in order: the language chooser, then the message
                     ' box that follows the choice.
                     Dim scegli = Sub(lingua As String)
                                      Poi(Function(f) f Is frmLang, Sub(f)
                                                                         frmLang.cmbLang.SelectedItem = lingua
                                                                         Clicca(frmLang, "btnOk_Click")
                                                                     End Sub)
                                      PoiOk()
                                  End Sub
                     ' Queued before Avvia, since the key was removed and the chooser opens at the
                     ' first start.
                     scegli("Italiano")
                     Dim suite As Form = Avvia()
                     Assert.Equal({"English", "Italiano"}, frmLang.cmbLang.Items.Cast(Of String).OrderBy(Function(x) x))
                     ' The first start shows the bare title; after the restart it carries the
                     ' Italian not-registered text.
                     Assert.Equal("Easy Symbian Suite", suite.Text)
                     suite.Close()
                     suite = Avvia()
                     Assert.Equal("Easy Symbian Suite - Non Registrato", frmMain.Text)

                     scegli("English")
                     ' Choosing a language from the menu closes the suite; Chiuso waits up to five
                     ' seconds for that.
                     Clicca(suite, "LinguaggioToolStripMenuItem_Click")
                     Assert.True(Chiuso(suite))
                     Avvia()
                     Assert.Equal("Easy Symbian Suite - Not Registered", frmMain.Text)
                     Assert.Equal("Language", frmMain.LinguaggioToolStripMenuItem.Text)
                 End Sub)
    End Sub

    <Fact>
    Sub RegistrazioneSalvataMaNonValida()
        SuThread(Sub()
                     setDefLang("English.ini")
                     Dim suite As Form = Avvia()
                     ' The activation code is kept so it can be compared after the restart: saving
                     ' a registration must not change it.
                     Dim codice As String = aCod
                     ' Empty fields: the dialog closes and nothing is saved.
                     Poi(Function(f) f Is frmReg, Sub(f)
                                                      Assert.Equal(codice, frmReg.txtAttCode.Text)
                                                      frmReg.txtNomeUser.Text = "Mario Rossi"
                                                      Clicca(frmReg, "btnOk_Click")
                                                  End Sub)
                     ' No message box answer is queued, so the dialog is expected to close
                     ' silently when only the name is given.
                     Clicca(frmMain, "RegistraSuiteToolStripMenuItem_Click")
                     Assert.Null(Registry.GetValue(CHIAVE, "NomeUtente", Nothing))
                     Assert.False(frmMain.IsDisposed)

                     Poi(Function(f) f Is frmReg, Sub(f)
                                                      frmReg.txtNomeUser.Text = "Mario Rossi"
                                                      frmReg.txtUCode.Text = "1234-5678-9012"
                                                      Clicca(frmReg, "btnOk_Click")
                                                  End Sub)
                     ' With both fields filled, a message box follows the dialog, and the suite
                     ' then closes.
                     PoiOk()
                     Clicca(suite, "RegistraSuiteToolStripMenuItem_Click")
                     Assert.Equal("Mario Rossi", Registry.GetValue(CHIAVE, "NomeUtente", Nothing))
                     Assert.Equal("1234-5678-9012", Registry.GetValue(CHIAVE, "Codice", Nothing))
                     Assert.True(Chiuso(suite))

                     Avvia()
                     ' The saved name and code do not validate, so after the restart the suite is
                     ' still unregistered and shows the same activation code.
                     Assert.Equal(codice, aCod)
                     Assert.False(isRegistred)
                     Assert.Equal("Easy Symbian Suite - Not Registered", frmMain.Text)
                 End Sub)
    End Sub

    ''' <summary>
    ''' Empty strings stored under the key must not register the suite, and an activation code is
    ''' still made.
    ''' </summary>
    <Fact>
    Sub ValoriVuotiNonRegistrano()
        SuThread(Sub()
                     setDefLang("English.ini")
                     Registry.SetValue(CHIAVE, "NomeUtente", "")
                     Registry.SetValue(CHIAVE, "Codice", "")
                     Avvia()
                     Assert.False(isRegistred)
                     Assert.False(String.IsNullOrEmpty(aCod))
                 End Sub)
    End Sub

    ''' <summary>
    ''' About and Exit of the launcher and of each tool; closing a tool shows the launcher again.
    ''' </summary>
    <Fact>
    Sub InformazioniEdEsci()
        SuThread(Sub()
                     setDefLang("English.ini")
                     Dim suite As Form = Avvia()
                     PoiOk()
                     Clicca(frmMain, "InformazioniToolStripMenuItem_Click")
                     Assert.Contains("- Not Registered -", Messaggi.Last())

                     isRegistred = True
                     ' Casting the first element makes the array's element type Form.
                     For Each strumento As Form In {CType(frmEMC, Form), frmEME, frmELWE, frmELC, frmEWC, frmESSC}
                         strumento.Show()
                         ' The launcher is hidden first, so Visible after Exit shows that closing
                         ' the tool brings it back.
                         frmMain.Hide()
                         PoiOk()
                         ' In frmELC the About handler has a different name.
                         Clicca(strumento, If(strumento Is frmELC, "InfoToolStripMenuItem_Click", "InformazioniToolStripMenuItem_Click"))
                         Assert.Contains(" v2.0", Messaggi.Last())
                         Clicca(strumento, "EsciToolStripMenuItem_Click")
                         Assert.True(strumento.IsDisposed)
                         Assert.True(frmMain.Visible)
                     Next

                     ' Exit on the launcher must close and dispose it within Chiuso's five
                     ' seconds.
                     Clicca(suite, "EsciToolStripMenuItem1_Click")
                     Assert.True(Chiuso(suite))
                 End Sub)
    End Sub
End Class
