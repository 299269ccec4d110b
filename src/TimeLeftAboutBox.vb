Public NotInheritable Class TimeLeftAboutBox

  Private Sub TimeLeftAboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' The values come from the assembly properties in TimeLeft.vbproj. OKButton closes the box
    ' through its DialogResult; Enter and Esc reach it as AcceptButton and CancelButton.
    Text = "About " & My.Application.Info.Title
    LabelTitle.Text = My.Application.Info.Title
    LabelVersion.Text = "Version " & My.Application.Info.Version.ToString
    LabelCopyright.Text = My.Application.Info.Copyright
    LabelCompanyName.Text = My.Application.Info.CompanyName
    TextBoxDescription.Text = My.Application.Info.Description
  End Sub

End Class
