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
                     Dim creatore As Process = GetType(frmMain).GetField("ESC_lanch", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(suite)
                     Dim fine As Date = Now.AddSeconds(2)
                     Do Until Now > fine
                         Application.DoEvents()
                     Loop
                     Assert.False(creatore.HasExited)
                     Assert.False(suite.Visible)
                     Assert.NotNull(frmMain.iconaST.Icon)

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
End Class
