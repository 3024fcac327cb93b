''' <summary>
''' Fills a combo box with the names of the .ini files in langPath and preselects the current
''' language. On OK, it saves the choice with setDefLang and closes both this form and frmMain.
''' </summary>
Public Class frmLang

    Private Sub frmLang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        btnOk.Text = Linguaggio(16) '16,OK
        popLang()
        ' FindString returns -1 when no entry starts with langEss minus its extension, which
        ' leaves nothing selected.
        cmbLang.SelectedIndex = cmbLang.FindString(togliEstensione(langEss))
    End Sub
    Public Sub popLang()
        Dim Filelist As Object, Temporanea As String
        Filelist = System.IO.Directory.GetFiles(langPath)
        cmbLang.Items.Clear()
        For Each Temporanea In Filelist
            ' The comparison is case-sensitive, so files ending ".INI" are left out.
            If Microsoft.VisualBasic.Right(Temporanea, 4) = ".ini" Then cmbLang.Items.Add(togliEstensione(GetFileName(Temporanea)))
        Next
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        On Error Resume Next
        setDefLang(cmbLang.SelectedItem & ".ini")
        MsgBox(Linguaggio(20), MsgBoxStyle.Exclamation) '20 Applying and closing application
        ' BeginInvoke queues frmMain's closing until after this handler returns.
        Me.Close() : frmMain.BeginInvoke(New MethodInvoker(AddressOf frmMain.Close))
    End Sub
End Class
