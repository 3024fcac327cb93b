' Resizes a chosen picture to a preset or typed pixel size and saves it as BMP, JPEG, GIF or PNG.
' Picking a file enables the size list and selects its first preset, which fires the selection
' handler that fills or unlocks the width and height boxes. The two TextChanged handlers keep
' those boxes to digits only. Saving reads the source, stretches it into a new bitmap of that size
' and writes it in the format matching the chosen filter. Closing the form shows frmMain again.
Imports System.Drawing.Imaging
Public Class frmEWC

    Private Sub frmEWC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        frmMain.Show()
        frmMain.iconaST.Icon = Nothing
    End Sub

    Private Sub frmEWC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Menu and label texts come from Linguaggio by fixed index, so these indices must stay in
        ' step with that table.
        FileToolStripMenuItem.Text = Linguaggio(6)
        EsciToolStripMenuItem.Text = Linguaggio(8)
        SitoWebToolStripMenuItem.Text = Linguaggio(9)
        InformazioniToolStripMenuItem.Text = Linguaggio(11)
        lblImg.Text = Linguaggio(21) & ":"
        btnScegli.Text = Linguaggio(22)
        lbld.Text = Linguaggio(23) & ":"
        btnSave.Text = Linguaggio(24)
        cmbFormato.Items.Add("176 x 208")
        cmbFormato.Items.Add("352 x 416")
        cmbFormato.Items.Add("176 x 144")
        cmbFormato.Items.Add("352 x 288")
        cmbFormato.Items.Add("97 x 25")
        cmbFormato.Items.Add("194 x 50")
        ' This custom entry must stay at index 6, because the selection handler tests that index
        ' to unlock manual entry.
        cmbFormato.Items.Add(Linguaggio(25) & "...")
    End Sub

    Private Sub InformazioniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformazioniToolStripMenuItem.Click
        MsgBox("Easy WallPaper Creator v2.0" & vbNewLine & vbNewLine & _
        Linguaggio(19) & ": Sample Dev Studio", MsgBoxStyle.Information)
    End Sub

    Private Sub SitoWebToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SitoWebToolStripMenuItem.Click
        Process.Start("http://www.sampledevstudio.example")
    End Sub

    Private Sub btnScegli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScegli.Click
        ' Clearing the name first means a cancelled dialog leaves it empty, so nothing below is
        ' enabled.
        oImg.FileName = ""
        oImg.Filter = Linguaggio(26) & "|*.bmp;*.jpg;*.gif;*.png"
        oImg.ShowDialog()
        If Not String.IsNullOrEmpty(oImg.FileName) Then
            txtImg.Text = oImg.FileName
            cmbFormato.Enabled = True
            ' Setting the index raises SelectedIndexChanged, which fills the width and height from
            ' the first preset.
            cmbFormato.SelectedIndex = 0
            btnSave.Enabled = True
        End If
    End Sub

    Private Sub EsciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub cmbFormato_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormato.SelectedIndexChanged
        Dim str() As String = Nothing
        ' Only the custom entry lets the user type a size; presets lock the boxes and fill them
        ' from the item text.
        If cmbFormato.SelectedIndex = 6 Then
            txtW.Enabled = True
            txtH.Enabled = True
        Else
            txtW.Enabled = False
            txtH.Enabled = False
            ' Splitting "176 x 208" on "x" gives "176 " and " 208", which Trim turns into the two
            ' numbers.
            str = Split(cmbFormato.SelectedItem, "x")
            txtW.Text = Trim(str(0))
            txtH.Text = Trim(str(1))
        End If
    End Sub

    Private Sub txtW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtW.TextChanged
        ' Only text that is not numeric as a whole gets filtered; the caret then moves to the end,
        ' since replacing Text would otherwise reset it.
        If Not IsNumeric(txtW.Text) Then
            txtW.Text = deleteLetters(txtW.Text)
            txtW.SelectionStart = Len(txtW.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keeps each character that IsNumeric accepts on its own and drops the rest, so "12a4" becomes
    ''' "124" and an all-letter string becomes empty.
    ''' </summary>
    Function deleteLetters(ByVal Stringa As String) As String
        Dim x As Integer
        Dim Tmp As String
        Dim risultato As String
        risultato = ""
        x = 0 : Tmp = ""
        For x = 0 To Stringa.Length - 1 'conta le - le lettere delle parole
            Tmp = Mid(Stringa, x + 1, 1)
            If IsNumeric(Tmp) Then
                risultato = risultato & Tmp
            End If
        Next x
        Return risultato
    End Function

    Private Sub txtH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtH.TextChanged
        If Not IsNumeric(txtH.Text) Then
            txtH.Text = deleteLetters(txtH.Text)
            txtH.SelectionStart = Len(txtH.Text)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Both sizes are needed, since the bitmap constructor converts these texts to integer
        ' pixel counts.
        If String.IsNullOrEmpty(txtW.Text) Then
            Exit Sub
        End If
        If String.IsNullOrEmpty(txtH.Text) Then
            Exit Sub
        End If
        sImg.FileName = ""
        sImg.Filter = Linguaggio(27) & "|*.bmp|" & Linguaggio(28) & "|*.jpg|" & Linguaggio(29) & "|*.gif|" & Linguaggio(30) & "|*.png"
        sImg.ShowDialog()
        If Not String.IsNullOrEmpty(sImg.FileName) Then
            Dim sorgente As Image = System.Drawing.Image.FromFile(txtImg.Text)
            ' This constructor stretches the whole source to the given width and height, without
            ' keeping its aspect ratio.
            Dim immagine As New Bitmap(sorgente, txtW.Text, txtH.Text)
            ' Released at once, so that the picture can be saved over its own source file.
            sorgente.Dispose()
            ' FilterIndex counts from 1 in the order the filter string lists its entries: BMP,
            ' JPEG, GIF, PNG.
            Select Case sImg.FilterIndex
                Case 1 : immagine.Save(sImg.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
                Case 2 : immagine.Save(sImg.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
                Case 3 : immagine.Save(sImg.FileName, System.Drawing.Imaging.ImageFormat.Gif)
                Case 4 : immagine.Save(sImg.FileName, System.Drawing.Imaging.ImageFormat.Png)
            End Select
            immagine.Dispose()
            MsgBox(Linguaggio(31), MsgBoxStyle.Exclamation)
        End If
    End Sub

End Class
