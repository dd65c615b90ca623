Imports System.Windows.Forms

Public Class Form2

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The mailto link opens a new message in the system's default mail program.
        System.Diagnostics.Process.Start("mailto:mario.rossi@mail.example")
    End Sub
End Class
