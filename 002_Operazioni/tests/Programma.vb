''' <summary>
''' What the shared tests need to know of this program: its title and the names of DataForm2's buttons.
''' </summary>
Public Module Programma
    Public Const Titolo As String = "MULTIBASE"
    Public Const Carica As String = "btnLoad"
    Public Const Aggiorna As String = "btnUpdate"
    Public Const Annulla As String = "btnCancelAll"
End Module
