<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TimeLeftAboutBox
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.LabelTitle = New System.Windows.Forms.Label()
    Me.LabelVersion = New System.Windows.Forms.Label()
    Me.LabelCopyright = New System.Windows.Forms.Label()
    Me.LabelCompanyName = New System.Windows.Forms.Label()
    Me.TextBoxDescription = New System.Windows.Forms.TextBox()
    Me.OKButton = New System.Windows.Forms.Button()
    Me.SuspendLayout()
    '
    'LabelTitle
    '
    Me.LabelTitle.Location = New System.Drawing.Point(12, 9)
    Me.LabelTitle.Name = "LabelTitle"
    Me.LabelTitle.Size = New System.Drawing.Size(400, 29)
    Me.LabelTitle.TabIndex = 0
    Me.LabelTitle.Text = "Title"
    '
    'LabelVersion
    '
    Me.LabelVersion.Location = New System.Drawing.Point(12, 40)
    Me.LabelVersion.Name = "LabelVersion"
    Me.LabelVersion.Size = New System.Drawing.Size(400, 29)
    Me.LabelVersion.TabIndex = 1
    Me.LabelVersion.Text = "Version"
    '
    'LabelCopyright
    '
    Me.LabelCopyright.Location = New System.Drawing.Point(12, 71)
    Me.LabelCopyright.Name = "LabelCopyright"
    Me.LabelCopyright.Size = New System.Drawing.Size(400, 29)
    Me.LabelCopyright.TabIndex = 2
    Me.LabelCopyright.Text = "Copyright"
    '
    'LabelCompanyName
    '
    Me.LabelCompanyName.Location = New System.Drawing.Point(12, 102)
    Me.LabelCompanyName.Name = "LabelCompanyName"
    Me.LabelCompanyName.Size = New System.Drawing.Size(400, 29)
    Me.LabelCompanyName.TabIndex = 3
    Me.LabelCompanyName.Text = "Company Name"
    '
    'TextBoxDescription
    '
    Me.TextBoxDescription.Location = New System.Drawing.Point(12, 135)
    Me.TextBoxDescription.Multiline = True
    Me.TextBoxDescription.Name = "TextBoxDescription"
    Me.TextBoxDescription.ReadOnly = True
    Me.TextBoxDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.TextBoxDescription.Size = New System.Drawing.Size(400, 120)
    Me.TextBoxDescription.TabIndex = 4
    Me.TextBoxDescription.TabStop = False
    Me.TextBoxDescription.Text = "Description"
    '
    'OKButton
    '
    Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.OKButton.Location = New System.Drawing.Point(322, 265)
    Me.OKButton.Name = "OKButton"
    Me.OKButton.Size = New System.Drawing.Size(90, 45)
    Me.OKButton.TabIndex = 0
    Me.OKButton.Text = "&OK"
    '
    'TimeLeftAboutBox
    '
    Me.AcceptButton = Me.OKButton
    Me.AutoScaleDimensions = New System.Drawing.SizeF(14.0!, 29.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.OKButton
    Me.ClientSize = New System.Drawing.Size(424, 322)
    Me.Controls.Add(Me.OKButton)
    Me.Controls.Add(Me.TextBoxDescription)
    Me.Controls.Add(Me.LabelCompanyName)
    Me.Controls.Add(Me.LabelCopyright)
    Me.Controls.Add(Me.LabelVersion)
    Me.Controls.Add(Me.LabelTitle)
    Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "TimeLeftAboutBox"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "About"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents LabelTitle As System.Windows.Forms.Label
  Friend WithEvents LabelVersion As System.Windows.Forms.Label
  Friend WithEvents LabelCopyright As System.Windows.Forms.Label
  Friend WithEvents LabelCompanyName As System.Windows.Forms.Label
  Friend WithEvents TextBoxDescription As System.Windows.Forms.TextBox
  Friend WithEvents OKButton As System.Windows.Forms.Button
End Class
