Imports System.Windows.Forms
''' <summary>
''' Plain stand-in for Easy SIS Creator 3, another program of the suite that is not in this
''' repository: a window that shows the package it was started with, until it is closed.
''' </summary>
Module Program
    Sub Main(ByVal args As String())
        Dim finestra As New Form With {.Text = "Easy SIS Creator 3", .Width = 480, .Height = 120}
        finestra.Controls.Add(New Label With {.Dock = DockStyle.Fill, .Name = "lblPkg",
                              .Text = "Package: " & If(args.Length > 0, args(0), "(none)")})
        Application.Run(finestra)
    End Sub
End Module
