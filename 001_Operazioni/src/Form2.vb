Option Strict On
Imports System
Imports System.ComponentModel
Imports System.Diagnostics

Public Class Form2

    Public Sub New()
        MyBase.New()

        '
        ' Required for Windows Forms Designer support
        '
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Opens the mail link through the shell, which starts the default mail program.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        'Can run an assoicated program
        Process.Start("mailto:paolo.rossi@mail.example")
    End Sub
End Class
