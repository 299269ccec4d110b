Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' Clicks the About, Print, Copy and Exit commands and checks their results: dialog closed, PDF
''' written, clipboard image, form disposed.
''' </summary>
Public Class MenuTests
  Inherits TimeLeftTest

  <Fact>
  Public Sub AboutShowsTheTitleAndVersionAndOkClosesIt()
    OpenMainForm()
    ' Set by the Answer callback on a timer tick and read only after Answer returns.
    Dim box As TimeLeftAboutBox = Nothing
    Dim shown As String = Nothing
    Answer(Function(open) TypeOf open Is TimeLeftAboutBox,
           Sub(open)
             box = DirectCast(open, TimeLeftAboutBox)
             shown = box.LabelTitle.Text & " " & box.LabelVersion.Text
             box.OKButton.PerformClick()
           End Sub, Sub() Form.AboutToolStripMenuItem.PerformClick())
    Assert.Equal("TimeLeft Version 1.0.0.0", shown)
    Assert.False(box.Visible)
  End Sub

  <Fact>
  Public Sub PrintSendsTheFormsImageToTheDefaultPrinterAsAPdf()
    Dim pdfFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
    ' CUPS-PDF makes the folder only as it writes the first job, which may come after the first look.
    Directory.CreateDirectory(pdfFolder)
    ' Only PDFs written at or after this moment count, so files from earlier runs are ignored.
    Dim before As Date = Now
    OpenMainForm()
    ' The print dialog is accepted with the default printer, the CUPS-PDF queue.
    Answer(Function(open) open.GetType().FullName = "System.Windows.Forms.CommonDialog+DialogForm",
           Sub(dialog) DirectCast(dialog.AcceptButton, Button).PerformClick(),
           Sub() Form.PrintToolStripMenuItem.PerformClick())
    Dim content As String = ""
    ' Polls up to 60 times, half a second apart, since the queue writes the PDF later; %%EOF marks
    ' it finished.
    For wait As Integer = 1 To 60
      Dim pdf As String = Directory.GetFiles(pdfFolder, "*.pdf").FirstOrDefault(Function(name) File.GetLastWriteTime(name) >= before)
      If pdf IsNot Nothing Then content = File.ReadAllText(pdf)
      If content.Contains("%%EOF") Then Exit For
      Threading.Thread.Sleep(500)
    Next
    ' The page holds one image of the form's client area.
    Assert.Contains("/Width " & Form.ClientSize.Width, content)
    Assert.Contains("/Height " & Form.ClientSize.Height, content)
  End Sub

  <Fact>
  Public Sub CopyPutsAnImageOfTheFormOnTheClipboard()
    OpenMainForm()
    ' Both the menu bar item and the context menu item are checked; clearing first keeps a stale
    ' image from passing.
    For Each copy As ToolStripMenuItem In {Form.CopyToolStripMenuItem, Form.CopyContextMenuItem}
      Clipboard.Clear()
      copy.PerformClick()
      ' Mono gives other programs the Bitmap serialized.
      Using image As Bitmap = DirectCast(New BinaryFormatter().Deserialize(New MemoryStream(ClipboardAs("BITMAP"))), Bitmap)
        ' The expected size is Form.Size, the whole window with its frame, not the client area
        ' that the print test checks.
        Assert.Equal(Form.Size, image.Size)
      End Using
    Next
  End Sub

  <Fact>
  Public Sub ExitClosesTheFormAndEscReachesTheCloseButton()
    OpenMainForm()
    ' Esc reaches a form's CancelButton, so this check stands for pressing the key.
    Assert.Same(Form.BtnClose, Form.CancelButton)
    Form.ExitToolStripMenuItem.PerformClick()
    Assert.True(Form.IsDisposed)
  End Sub
End Class
