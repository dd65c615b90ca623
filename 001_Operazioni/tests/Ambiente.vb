Imports System.IO

''' <summary>
''' Each test runs in a new working directory that holds a files/ folder, as the program runs from
''' its own folder. With pictures, files/images is copied there from the program's folder.
''' </summary>
Public Class Ambiente
    Implements IDisposable

    Private ReadOnly vecchia As String = Directory.GetCurrentDirectory()
    Public ReadOnly Cartella As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New(Optional ByVal immagini As Boolean = False)
        Directory.CreateDirectory(Path.Combine(Cartella, "files"))
        If immagini Then
            Dim origine As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../files/images"))
            For Each file As String In Directory.GetFiles(origine, "*.png", SearchOption.AllDirectories)
                Dim meta As String = Path.Combine(Cartella, "files/images", file.Substring(origine.Length + 1))
                Directory.CreateDirectory(Path.GetDirectoryName(meta))
                IO.File.Copy(file, meta)
            Next
        End If
        Directory.SetCurrentDirectory(Cartella)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.SetCurrentDirectory(vecchia)
        Directory.Delete(Cartella, True)
    End Sub

    ''' <summary>
    ''' Saves pupils through the program's own DataSet and adapter.
    ''' </summary>
    Public Shared Sub SalvaAlunni(ByVal ParamArray cognomi() As String)
        Using f As New DataForm1()
            For Each cognome As String In cognomi
                f.objopeSet.Tables("OpeAlunni").Rows.Add(Nothing, 3, cognome, "Nome" & cognome)
            Next
            f.UpdateDataSet()
        End Using
    End Sub

    ''' <summary>
    ''' Runs azione and closes the first modal window it opens, which it returns (Nothing if none).
    ''' </summary>
    Public Shared Function Dialogo(ByVal azione As Action) As Form
        Dim aperta As Form = Nothing
        Dim orologio As New Timer()
        orologio.Interval = 300
        AddHandler orologio.Tick, Sub()
                                      For Each f As Form In Application.OpenForms
                                          If f.Modal AndAlso aperta Is Nothing Then
                                              aperta = f
                                              f.Close()
                                              Exit For
                                          End If
                                      Next
                                  End Sub
        orologio.Start()
        Try
            azione()
        Finally
            orologio.Stop()
            orologio.Dispose()
        End Try
        Return aperta
    End Function
End Class
