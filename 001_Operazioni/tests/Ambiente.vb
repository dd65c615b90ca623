Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection

''' <summary>
''' Each test runs in a new working directory that holds a files/ folder, as the program runs from
''' its own folder, with the pictures of the program's own files/ folder.
''' </summary>
Public Class Ambiente
    Implements IDisposable

    Private ReadOnly vecchia As String = Directory.GetCurrentDirectory()
    Public ReadOnly Cartella As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Cartella, "files"))
        Dim origine As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../files"))
        For Each file As String In Directory.GetFiles(origine, "*.png", SearchOption.AllDirectories)
            Dim meta As String = Path.Combine(Cartella, "files", file.Substring(origine.Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(meta))
            IO.File.Copy(file, meta)
        Next
        Directory.SetCurrentDirectory(Cartella)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.SetCurrentDirectory(vecchia)
        Directory.Delete(Cartella, True)
    End Sub

    ''' <summary>
    ''' The main window, shown as at the start, in the screen's corner.
    ''' </summary>
    Public Shared Function Avvia() As DataForm1
        Dim f As New DataForm1()
        f.StartPosition = FormStartPosition.Manual
        f.Location = Point.Empty
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' The main window with the sheet chosen by the Items button of that number.
    ''' </summary>
    Public Shared Function Avvia(ByVal item As Integer) As DataForm1
        Dim f As DataForm1 = Avvia()
        CType(f.GroupBox3.Controls("RadioButton" & item), RadioButton).PerformClick()
        Return f
    End Function

    ''' <summary>
    ''' Presses Anteprima di stampa, checks that the preview shows the chosen sheet's document, and
    ''' returns that sheet's one page.
    ''' </summary>
    Public Shared Function Anteprima(ByVal f As DataForm1, ByVal item As Integer) As Bitmap
        Dim finestra As Form = Dialogo(Sub() Premi(f.ToolBar1, 2))
        Dim scheda As PrintDocument = Documento(f, "Item_" & item)
        Assert.Same(scheda, CType(finestra, PrintPreviewDialog).Document)
        Dim fogli As List(Of Bitmap) = Pagine(scheda)
        Assert.Equal(1, fogli.Count)
        Return fogli(0)
    End Function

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
    ''' What the screen showed of the last window that Dialogo closed, just before it closed it.
    ''' </summary>
    Public Shared Vista As Bitmap

    ''' <summary>
    ''' Runs azione and closes the first modal window it opens, with risposta as its result, and returns
    ''' that window (Nothing if none). OK is given by the window's own OK button, as a click on it does.
    ''' </summary>
    Public Shared Function Dialogo(ByVal azione As Action, Optional ByVal risposta As DialogResult = DialogResult.Cancel) As Form
        Dim aperta As Form = Nothing
        Dim orologio As New Timer()
        orologio.Interval = 300
        AddHandler orologio.Tick, Sub()
                                      For Each f As Form In Application.OpenForms
                                          If f.Modal AndAlso aperta Is Nothing Then
                                              aperta = f
                                              ' Lets the window paint before the screen is read.
                                              Application.DoEvents()
                                              Vista = Schermo(f)
                                              If risposta = DialogResult.OK AndAlso f.AcceptButton IsNot Nothing Then
                                                  f.AcceptButton.PerformClick()
                                              Else
                                                  f.DialogResult = risposta
                                              End If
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

    ''' <summary>
    ''' Presses the toolbar button at indice, as a click on it does.
    ''' </summary>
    Public Shared Sub Premi(ByVal barra As ToolBar, ByVal indice As Integer)
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(barra, {New ToolBarButtonClickEventArgs(barra.Buttons(indice))})
    End Sub

    ''' <summary>
    ''' The form's own PrintDocument of that name, such as Item_1.
    ''' </summary>
    Public Shared Function Documento(ByVal f As Form, ByVal nome As String) As PrintDocument
        Return CType(f.GetType().GetProperty(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), PrintDocument)
    End Function

    ''' <summary>
    ''' Renders the document as the print preview does and returns its pages.
    ''' </summary>
    Public Shared Function Pagine(ByVal documento As PrintDocument) As List(Of Bitmap)
        Dim anteprima As New PreviewPrintController()
        Dim controllo As PrintController = documento.PrintController
        documento.PrintController = anteprima
        documento.Print()
        documento.PrintController = controllo
        Dim risultato As New List(Of Bitmap)
        For Each pagina As PreviewPageInfo In anteprima.GetPreviewPageInfo()
            risultato.Add(New Bitmap(pagina.Image))
        Next
        Return risultato
    End Function

    ''' <summary>
    ''' How many pixels of the picture have exactly that colour.
    ''' </summary>
    Public Shared Function Conta(ByVal immagine As Bitmap, ByVal colore As Color) As Integer
        Dim n As Integer = 0
        For x As Integer = 0 To immagine.Width - 1
            For y As Integer = 0 To immagine.Height - 1
                If immagine.GetPixel(x, y).ToArgb() = colore.ToArgb() Then n += 1
            Next
        Next
        Return n
    End Function

    ''' <summary>
    ''' What the screen shows of a control, as far as it lies on the screen.
    ''' </summary>
    Public Shared Function Schermo(ByVal controllo As Control) As Bitmap
        Dim area As Rectangle = controllo.RectangleToScreen(controllo.ClientRectangle)
        area.Intersect(Screen.PrimaryScreen.Bounds)
        Dim immagine As New Bitmap(area.Width, area.Height)
        Using g As Graphics = Graphics.FromImage(immagine)
            g.CopyFromScreen(area.Location, Point.Empty, area.Size)
        End Using
        Return immagine
    End Function

    ''' <summary>
    ''' Clicks the button of that name on the form.
    ''' </summary>
    Public Shared Sub Clicca(ByVal f As Form, ByVal nome As String)
        CType(f.Controls.Find(nome, True)(0), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' Runs azione and waits, a minute at most, until the PDF printer has written a new file to
    ''' ~/PDF, or for as many seconds as given. Returns how many new files there are.
    ''' </summary>
    Public Shared Function NuoviPdf(ByVal azione As Action, Optional ByVal secondi As Integer = 60) As Integer
        Dim cartella As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Directory.CreateDirectory(cartella)
        Dim prima As Integer = Directory.GetFiles(cartella, "*.pdf").Length
        azione()
        Dim attesa As Stopwatch = Stopwatch.StartNew()
        Do While Directory.GetFiles(cartella, "*.pdf").Length = prima AndAlso attesa.Elapsed.TotalSeconds < secondi
            Threading.Thread.Sleep(500)
        Loop
        Return Directory.GetFiles(cartella, "*.pdf").Length - prima
    End Function
End Class
