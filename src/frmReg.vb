' Collects a user name and unlock code and stores both under one current-user registry key, then
' closes this form and the main form. On load the labels take text from Linguaggio, and the
' activation code in aCod is shown only when it is shorter than 136 characters.
Imports Microsoft.Win32.Registry
Public Class frmReg
    Private Sub frmReg_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        'carica lingua
        lblNU.Text = Linguaggio(13)
        lblCA.Text = Linguaggio(14)
        lblCU.Text = Linguaggio(15)
        btnOk.Text = Linguaggio(16)
        '////

        If Len(aCod) >= 136 Then
            'mette il codice di attivazione
            txtAttCode.Text = ""
        Else
            txtAttCode.Text = aCod
        End If

    End Sub

    Private Sub btnOk_Click(sender As System.Object, e As System.EventArgs) Handles btnOk.Click

        'se non è stato inserito quache campo esce
        If String.IsNullOrEmpty(txtNomeUser.Text) Or String.IsNullOrEmpty(txtUCode.Text) Then
            ' If either field is empty, both are cleared and the form closes without writing to
            ' the registry.
            txtNomeUser.Text = ""
            txtUCode.Text = ""
            Me.Close()
        Else
            'scrive nel registro ...
            SetValue("HKEY_CURRENT_USER\Software\Easy Symbian Suite\Unlock\", "NomeUtente", txtNomeUser.Text)
            SetValue("HKEY_CURRENT_USER\Software\Easy Symbian Suite\Unlock\", "Codice", txtUCode.Text)
            MsgBox(Linguaggio(17) & vbNewLine & vbNewLine & Linguaggio(18), MsgBoxStyle.Information)
            ' BeginInvoke queues the main form's Close to run after this click handler returns.
            Me.Close() : frmMain.BeginInvoke(New MethodInvoker(AddressOf frmMain.Close))

        End If

    End Sub
End Class
