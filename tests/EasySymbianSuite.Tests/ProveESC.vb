Imports System.IO
Imports System.Reflection
Imports Xunit

Public Class ProveESC
    ''' <summary>
    ''' The launcher starts Easy SIS Creator, stays hidden while it runs and comes back when it ends.
    ''' </summary>
    <Fact>
    Sub AvviaEasySISCreator()
        SuThread(Sub()
                     setDefLang("English.ini")
                     Dim suite As Form = Avvia()
                     Clicca(suite, "Button3_Click")
                     ' The launched process sits in the non-public field ESC_lanch, so the test
                     ' reads it by reflection.
                     Dim creatore As Process = GetType(frmMain).GetField("ESC_lanch", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(suite)
                     ' Waiting with DoEvents instead of sleeping lets the launcher's timers and
                     ' posted messages run meanwhile.
                     Dim fine As Date = Now.AddSeconds(2)
                     Do Until Now > fine
                         Application.DoEvents()
                     Loop
                     Assert.False(creatore.HasExited)
                     Assert.False(suite.Visible)
                     Assert.NotNull(frmMain.iconaST.Icon)

                     ' Killing the process ends the creator; the loop then waits up to five
                     ' seconds for the launcher to show again.
                     creatore.Kill()
                     fine = Now.AddSeconds(5)
                     Do Until suite.Visible OrElse Now > fine
                         Application.DoEvents()
                     Loop
                     Assert.True(suite.Visible)
                     Assert.Null(frmMain.iconaST.Icon)
                     Assert.False(frmMain.tmr_esc.Enabled)
                 End Sub)
    End Sub

    ''' <summary>
    ''' A .pkg argument while Easy SIS Creator is missing: the launcher stays and stops watching.
    ''' </summary>
    <Fact>
    Sub PacchettoSenzaEasySISCreator()
        ' Renaming the folder hides the creator. Finally puts it back even when SuThread rethrows
        ' a failed assertion.
        Dim creatore As String = Path.Combine(Cartella, "Easy SIS Creator")
        Directory.Move(creatore, creatore & "_")
        Try
            SuThread(Sub()
                         setDefLang("English.ini")
                         ' Setting the private InternalCommandLine of My.Application makes the
                         ' launcher see prova.pkg as its command-line argument when it starts.
                         GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(My.Application, New ObjectModel.ReadOnlyCollection(Of String)({"prova.pkg"}))
                         Dim suite As Form = Avvia()
                         Dim fine As Date = Now.AddSeconds(1)
                         Do Until Now > fine
                             Application.DoEvents()
                         Loop
                         Assert.True(suite.Visible)
                         Assert.False(frmMain.tmr_esc.Enabled)
                         Assert.Null(frmMain.iconaST.Icon)
                     End Sub)
        Finally
            Directory.Move(creatore & "_", creatore)
        End Try
    End Sub
End Class
