''' <summary>
''' What the shared tests need to know of this program: its title and the names of DataForm2's buttons.
''' </summary>
Public Module Programma
    Public Const Titolo As String = "Operazioni"
    Public Const Carica As String = "Button1"
    Public Const Aggiorna As String = "Button2"
    Public Const Annulla As String = "Button3"
End Module
