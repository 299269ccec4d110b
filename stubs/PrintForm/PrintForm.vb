' Stand-in for the PrintForm component of the Visual Basic Power Packs, which cannot be had
' here. It holds only the members that frmTimeLeft uses. Print() takes the image of Form's
' client area as it shows on screen and prints it through a PrintDocument, to the printer or
' to a print preview.
Public Class PrintForm
  Inherits Component

  Public Sub New(ByVal container As IContainer)
    container.Add(Me)
  End Sub

  Public Property DocumentName As String
  Public Property Form As Global.System.Windows.Forms.Form
  Public Property PrintAction As PrintAction
  Public Property PrinterSettings As PrinterSettings
  Public Property PrintFileName As String

  Public Sub Print()
    ' Mono's DrawToBitmap leaves the child controls out, so the image is copied from the screen.
    Form.Refresh()
    Global.System.Windows.Forms.Application.DoEvents()
    Dim bounds As Rectangle = Form.RectangleToScreen(Form.ClientRectangle)
    Using image As New Bitmap(bounds.Width, bounds.Height), document As New PrintDocument
      Using g As Graphics = Graphics.FromImage(image)
        g.CopyFromScreen(bounds.Location, Point.Empty, bounds.Size)
      End Using
      document.DocumentName = DocumentName
      If PrinterSettings IsNot Nothing Then document.PrinterSettings = PrinterSettings
      AddHandler document.PrintPage, Sub(sender As Object, e As PrintPageEventArgs) e.Graphics.DrawImage(image, New Rectangle(e.MarginBounds.Location, image.Size))
      If PrintAction = PrintAction.PrintToPreview Then
        Using preview As New Global.System.Windows.Forms.PrintPreviewDialog
          preview.Document = document
          preview.ShowDialog(Form)
        End Using
      Else
        document.Print()
      End If
    End Using
  End Sub
End Class
