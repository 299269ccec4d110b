<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTimeLeft
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTimeLeft))
    Me.BtnClose = New System.Windows.Forms.Button()
    Me.GrpBoxTop = New System.Windows.Forms.GroupBox()
    Me.lblAgeSeconds = New System.Windows.Forms.Label()
    Me.lblAgeYears = New System.Windows.Forms.Label()
    Me.lblAS = New System.Windows.Forms.Label()
    Me.lblAY = New System.Windows.Forms.Label()
    Me.lblBirthDate = New System.Windows.Forms.Label()
    Me.lblTdy = New System.Windows.Forms.Label()
    Me.lblToday = New System.Windows.Forms.Label()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.lblPDeath = New System.Windows.Forms.Label()
    Me.lblPD = New System.Windows.Forms.Label()
    Me.lblDDay = New System.Windows.Forms.Label()
    Me.lblSecondsLeft = New System.Windows.Forms.Label()
    Me.lblYearsLeft = New System.Windows.Forms.Label()
    Me.lblDD = New System.Windows.Forms.Label()
    Me.lblSL = New System.Windows.Forms.Label()
    Me.lblYL = New System.Windows.Forms.Label()
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.lstSex = New System.Windows.Forms.ListBox()
    Me.birthDatePicker = New System.Windows.Forms.DateTimePicker()
    Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.CopyContextMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.PrintPreviewContextMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
    Me.PrintContextMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
    Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
    Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel()
    Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel()
    Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
    Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel()
    Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel()
    Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel()
    Me.GrpBoxTop.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.ContextMenuStrip1.SuspendLayout()
    Me.MenuStrip1.SuspendLayout()
    Me.SuspendLayout()
    '
    'BtnClose
    '
    Me.BtnClose.BackColor = System.Drawing.SystemColors.Control
    Me.BtnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.BtnClose.ForeColor = System.Drawing.SystemColors.ControlText
    Me.BtnClose.Location = New System.Drawing.Point(460, 435)
    Me.BtnClose.Margin = New System.Windows.Forms.Padding(2)
    Me.BtnClose.Name = "BtnClose"
    Me.BtnClose.Size = New System.Drawing.Size(90, 45)
    Me.BtnClose.TabIndex = 1
    Me.BtnClose.Text = "&Close"
    Me.ToolTip1.SetToolTip(Me.BtnClose, "End TimeLeft")
    Me.BtnClose.UseVisualStyleBackColor = False
    '
    'GrpBoxTop
    '
    Me.GrpBoxTop.BackColor = System.Drawing.SystemColors.Control
    Me.GrpBoxTop.Controls.Add(Me.lblAgeSeconds)
    Me.GrpBoxTop.Controls.Add(Me.lblAgeYears)
    Me.GrpBoxTop.Controls.Add(Me.lblAS)
    Me.GrpBoxTop.Controls.Add(Me.lblAY)
    Me.GrpBoxTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GrpBoxTop.ForeColor = System.Drawing.SystemColors.ControlText
    Me.GrpBoxTop.Location = New System.Drawing.Point(11, 126)
    Me.GrpBoxTop.Margin = New System.Windows.Forms.Padding(2)
    Me.GrpBoxTop.Name = "GrpBoxTop"
    Me.GrpBoxTop.Padding = New System.Windows.Forms.Padding(2)
    Me.GrpBoxTop.Size = New System.Drawing.Size(541, 100)
    Me.GrpBoxTop.TabIndex = 0
    Me.GrpBoxTop.TabStop = False
    '
    'lblAgeSeconds
    '
    Me.lblAgeSeconds.AutoSize = True
    Me.lblAgeSeconds.ForeColor = System.Drawing.Color.Blue
    Me.lblAgeSeconds.Location = New System.Drawing.Point(211, 59)
    Me.lblAgeSeconds.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblAgeSeconds.MinimumSize = New System.Drawing.Size(190, 0)
    Me.lblAgeSeconds.Name = "lblAgeSeconds"
    Me.lblAgeSeconds.Size = New System.Drawing.Size(190, 29)
    Me.lblAgeSeconds.TabIndex = 3
    Me.lblAgeSeconds.Text = "Age in Seconds"
    Me.lblAgeSeconds.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblAgeYears
    '
    Me.lblAgeYears.AutoSize = True
    Me.lblAgeYears.ForeColor = System.Drawing.Color.Blue
    Me.lblAgeYears.Location = New System.Drawing.Point(211, 20)
    Me.lblAgeYears.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblAgeYears.MinimumSize = New System.Drawing.Size(190, 0)
    Me.lblAgeYears.Name = "lblAgeYears"
    Me.lblAgeYears.Size = New System.Drawing.Size(190, 29)
    Me.lblAgeYears.TabIndex = 2
    Me.lblAgeYears.Text = "Age in Years"
    Me.lblAgeYears.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblAS
    '
    Me.lblAS.AutoSize = True
    Me.lblAS.Location = New System.Drawing.Point(28, 59)
    Me.lblAS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblAS.Name = "lblAS"
    Me.lblAS.Size = New System.Drawing.Size(179, 29)
    Me.lblAS.TabIndex = 1
    Me.lblAS.Text = "Age (Seconds):"
    Me.lblAS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblAY
    '
    Me.lblAY.AutoSize = True
    Me.lblAY.Location = New System.Drawing.Point(60, 20)
    Me.lblAY.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblAY.Name = "lblAY"
    Me.lblAY.Size = New System.Drawing.Size(147, 29)
    Me.lblAY.TabIndex = 0
    Me.lblAY.Text = "Age (Years):"
    Me.lblAY.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblBirthDate
    '
    Me.lblBirthDate.AutoSize = True
    Me.lblBirthDate.BackColor = System.Drawing.SystemColors.Control
    Me.lblBirthDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblBirthDate.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblBirthDate.Location = New System.Drawing.Point(94, 51)
    Me.lblBirthDate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblBirthDate.Name = "lblBirthDate"
    Me.lblBirthDate.Size = New System.Drawing.Size(124, 29)
    Me.lblBirthDate.TabIndex = 0
    Me.lblBirthDate.Text = "Birth Date:"
    Me.lblBirthDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblTdy
    '
    Me.lblTdy.AutoSize = True
    Me.lblTdy.BackColor = System.Drawing.SystemColors.Control
    Me.lblTdy.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTdy.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblTdy.Location = New System.Drawing.Point(131, 95)
    Me.lblTdy.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblTdy.Name = "lblTdy"
    Me.lblTdy.Size = New System.Drawing.Size(87, 29)
    Me.lblTdy.TabIndex = 0
    Me.lblTdy.Text = "Today:"
    Me.lblTdy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblToday
    '
    Me.lblToday.AutoSize = True
    Me.lblToday.BackColor = System.Drawing.SystemColors.Control
    Me.lblToday.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblToday.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblToday.Location = New System.Drawing.Point(222, 95)
    Me.lblToday.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblToday.MinimumSize = New System.Drawing.Size(98, 0)
    Me.lblToday.Name = "lblToday"
    Me.lblToday.Size = New System.Drawing.Size(145, 29)
    Me.lblToday.TabIndex = 0
    Me.lblToday.Text = "01-Jan-1900"
    '
    'GroupBox1
    '
    Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
    Me.GroupBox1.Controls.Add(Me.lblPDeath)
    Me.GroupBox1.Controls.Add(Me.lblPD)
    Me.GroupBox1.Controls.Add(Me.lblDDay)
    Me.GroupBox1.Controls.Add(Me.lblSecondsLeft)
    Me.GroupBox1.Controls.Add(Me.lblYearsLeft)
    Me.GroupBox1.Controls.Add(Me.lblDD)
    Me.GroupBox1.Controls.Add(Me.lblSL)
    Me.GroupBox1.Controls.Add(Me.lblYL)
    Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.GroupBox1.Location = New System.Drawing.Point(11, 230)
    Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
    Me.GroupBox1.Size = New System.Drawing.Size(541, 192)
    Me.GroupBox1.TabIndex = 0
    Me.GroupBox1.TabStop = False
    '
    'lblPDeath
    '
    Me.lblPDeath.AutoSize = True
    Me.lblPDeath.ForeColor = System.Drawing.Color.Green
    Me.lblPDeath.Location = New System.Drawing.Point(213, 30)
    Me.lblPDeath.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblPDeath.MinimumSize = New System.Drawing.Size(190, 0)
    Me.lblPDeath.Name = "lblPDeath"
    Me.lblPDeath.Size = New System.Drawing.Size(190, 29)
    Me.lblPDeath.TabIndex = 8
    Me.lblPDeath.Text = "This Year"
    Me.lblPDeath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblPD
    '
    Me.lblPD.AutoSize = True
    Me.lblPD.Location = New System.Drawing.Point(5, 30)
    Me.lblPD.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblPD.Name = "lblPD"
    Me.lblPD.Size = New System.Drawing.Size(202, 29)
    Me.lblPD.TabIndex = 7
    Me.lblPD.Text = "Death Probability:"
    Me.lblPD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblDDay
    '
    Me.lblDDay.AutoSize = True
    Me.lblDDay.ForeColor = System.Drawing.Color.Red
    Me.lblDDay.Location = New System.Drawing.Point(213, 146)
    Me.lblDDay.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblDDay.MinimumSize = New System.Drawing.Size(190, 0)
    Me.lblDDay.Name = "lblDDay"
    Me.lblDDay.Size = New System.Drawing.Size(190, 29)
    Me.lblDDay.TabIndex = 6
    Me.lblDDay.Text = "D day"
    Me.lblDDay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblSecondsLeft
    '
    Me.lblSecondsLeft.AutoSize = True
    Me.lblSecondsLeft.ForeColor = System.Drawing.Color.Red
    Me.lblSecondsLeft.Location = New System.Drawing.Point(213, 108)
    Me.lblSecondsLeft.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblSecondsLeft.MinimumSize = New System.Drawing.Size(190, 0)
    Me.lblSecondsLeft.Name = "lblSecondsLeft"
    Me.lblSecondsLeft.Size = New System.Drawing.Size(190, 29)
    Me.lblSecondsLeft.TabIndex = 5
    Me.lblSecondsLeft.Text = "Seconds Left"
    Me.lblSecondsLeft.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblYearsLeft
    '
    Me.lblYearsLeft.AutoSize = True
    Me.lblYearsLeft.ForeColor = System.Drawing.Color.Red
    Me.lblYearsLeft.Location = New System.Drawing.Point(213, 69)
    Me.lblYearsLeft.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblYearsLeft.MinimumSize = New System.Drawing.Size(190, 0)
    Me.lblYearsLeft.Name = "lblYearsLeft"
    Me.lblYearsLeft.Size = New System.Drawing.Size(190, 29)
    Me.lblYearsLeft.TabIndex = 4
    Me.lblYearsLeft.Text = "Years Left"
    Me.lblYearsLeft.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblDD
    '
    Me.lblDD.AutoSize = True
    Me.lblDD.Location = New System.Drawing.Point(122, 146)
    Me.lblDD.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblDD.Name = "lblDD"
    Me.lblDD.Size = New System.Drawing.Size(85, 29)
    Me.lblDD.TabIndex = 3
    Me.lblDD.Text = "D-Day:"
    Me.lblDD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblSL
    '
    Me.lblSL.AutoSize = True
    Me.lblSL.Location = New System.Drawing.Point(48, 108)
    Me.lblSL.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblSL.Name = "lblSL"
    Me.lblSL.Size = New System.Drawing.Size(159, 29)
    Me.lblSL.TabIndex = 2
    Me.lblSL.Text = "Seconds Left:"
    Me.lblSL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblYL
    '
    Me.lblYL.AutoSize = True
    Me.lblYL.Location = New System.Drawing.Point(80, 69)
    Me.lblYL.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblYL.Name = "lblYL"
    Me.lblYL.Size = New System.Drawing.Size(127, 29)
    Me.lblYL.TabIndex = 1
    Me.lblYL.Text = "Years Left:"
    Me.lblYL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Timer1
    '
    Me.Timer1.Interval = 1000
    '
    'ToolTip1
    '
    Me.ToolTip1.IsBalloon = True
    '
    'lstSex
    '
    Me.lstSex.BackColor = System.Drawing.Color.White
    Me.lstSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lstSex.FormattingEnabled = True
    Me.lstSex.ItemHeight = 29
    Me.lstSex.Items.AddRange(New Object() {"Male", "Female"})
    Me.lstSex.Location = New System.Drawing.Point(435, 48)
    Me.lstSex.Margin = New System.Windows.Forms.Padding(2)
    Me.lstSex.Name = "lstSex"
    Me.lstSex.Size = New System.Drawing.Size(115, 33)
    Me.lstSex.TabIndex = 3
    Me.ToolTip1.SetToolTip(Me.lstSex, "Select your sex by clicking" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Male or Female.")
    '
    'birthDatePicker
    '
    Me.birthDatePicker.Checked = False
    Me.birthDatePicker.CustomFormat = "dd-MMM-yyyy"
    Me.birthDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.birthDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.birthDatePicker.Location = New System.Drawing.Point(227, 45)
    Me.birthDatePicker.Margin = New System.Windows.Forms.Padding(2)
    Me.birthDatePicker.Name = "birthDatePicker"
    Me.birthDatePicker.Size = New System.Drawing.Size(190, 35)
    Me.birthDatePicker.TabIndex = 2
    Me.ToolTip1.SetToolTip(Me.birthDatePicker, "Select your birth date by clicking" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the button o" &
            "r clicking the day, month" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or year.")
    '
    'ContextMenuStrip1
    '
    Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyContextMenuItem, Me.PrintPreviewContextMenuItem1, Me.PrintContextMenuItem1})
    Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
    Me.ContextMenuStrip1.Size = New System.Drawing.Size(241, 82)
    '
    'CopyContextMenuItem
    '
    Me.CopyContextMenuItem.Name = "CopyContextMenuItem"
    Me.CopyContextMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
    Me.CopyContextMenuItem.Size = New System.Drawing.Size(240, 26)
    Me.CopyContextMenuItem.Text = "&Copy"
    Me.CopyContextMenuItem.ToolTipText = "Copy the TimeLeft image to the system clipboard"
    '
    'PrintPreviewContextMenuItem1
    '
    Me.PrintPreviewContextMenuItem1.Name = "PrintPreviewContextMenuItem1"
    Me.PrintPreviewContextMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
    Me.PrintPreviewContextMenuItem1.Size = New System.Drawing.Size(240, 26)
    Me.PrintPreviewContextMenuItem1.Text = "Print Previe&w"
    Me.PrintPreviewContextMenuItem1.ToolTipText = "Select a printer and see a preview before printing"
    '
    'PrintContextMenuItem1
    '
    Me.PrintContextMenuItem1.Name = "PrintContextMenuItem1"
    Me.PrintContextMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
    Me.PrintContextMenuItem1.Size = New System.Drawing.Size(240, 26)
    Me.PrintContextMenuItem1.Text = "&Print..."
    Me.PrintContextMenuItem1.ToolTipText = "Print TimeLeft's image"
    '
    'PrintForm1
    '
    Me.PrintForm1.DocumentName = "TimeLeft"
    Me.PrintForm1.Form = Me
    Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
    Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
    Me.PrintForm1.PrintFileName = Nothing
    '
    'BottomToolStripPanel
    '
    Me.BottomToolStripPanel.Location = New System.Drawing.Point(0, 0)
    Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
    Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
    Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
    Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
    '
    'TopToolStripPanel
    '
    Me.TopToolStripPanel.Location = New System.Drawing.Point(0, 0)
    Me.TopToolStripPanel.Name = "TopToolStripPanel"
    Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
    Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
    Me.TopToolStripPanel.Size = New System.Drawing.Size(0, 0)
    '
    'MenuStrip1
    '
    Me.MenuStrip1.AutoSize = False
    Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
    Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.HelpToolStripMenuItem})
    Me.MenuStrip1.Location = New System.Drawing.Point(9, 0)
    Me.MenuStrip1.Name = "MenuStrip1"
    Me.MenuStrip1.Size = New System.Drawing.Size(352, 37)
    Me.MenuStrip1.TabIndex = 5
    Me.MenuStrip1.Text = "MenuStrip1"
    '
    'FileToolStripMenuItem
    '
    Me.FileToolStripMenuItem.BackColor = System.Drawing.SystemColors.MenuBar
    Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintPreviewToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
    Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
    Me.FileToolStripMenuItem.Size = New System.Drawing.Size(48, 33)
    Me.FileToolStripMenuItem.Text = "&File"
    '
    'PrintPreviewToolStripMenuItem
    '
    Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
    Me.PrintPreviewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
    Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(240, 26)
    Me.PrintPreviewToolStripMenuItem.Text = "Print Previe&w"
    Me.PrintPreviewToolStripMenuItem.ToolTipText = "Select a printer and see a preview before printing"
    '
    'PrintToolStripMenuItem
    '
    Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
    Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
    Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(240, 26)
    Me.PrintToolStripMenuItem.Text = "&Print..."
    Me.PrintToolStripMenuItem.ToolTipText = "Print TimeLeft's image"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    Me.ToolStripSeparator1.Size = New System.Drawing.Size(237, 6)
    '
    'ExitToolStripMenuItem
    '
    Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
    Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
    Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(240, 26)
    Me.ExitToolStripMenuItem.Text = "E&xit"
    Me.ExitToolStripMenuItem.ToolTipText = "End TimeLeft"
    '
    'EditToolStripMenuItem
    '
    Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem})
    Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
    Me.EditToolStripMenuItem.Size = New System.Drawing.Size(51, 33)
    Me.EditToolStripMenuItem.Text = "&Edit"
    '
    'CopyToolStripMenuItem
    '
    Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
    Me.CopyToolStripMenuItem.ShortcutKeyDisplayString = ""
    Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
    Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(174, 26)
    Me.CopyToolStripMenuItem.Text = "&Copy"
    Me.CopyToolStripMenuItem.ToolTipText = "Copy the TimeLeft image to the system clipboard"
    '
    'HelpToolStripMenuItem
    '
    Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
    Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
    Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(55, 33)
    Me.HelpToolStripMenuItem.Text = "&Help"
    '
    'AboutToolStripMenuItem
    '
    Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
    Me.AboutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
    Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(183, 26)
    Me.AboutToolStripMenuItem.Text = "&About"
    Me.AboutToolStripMenuItem.ToolTipText = "See the author, version and description"
    '
    'RightToolStripPanel
    '
    Me.RightToolStripPanel.Location = New System.Drawing.Point(0, 0)
    Me.RightToolStripPanel.Name = "RightToolStripPanel"
    Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
    Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
    Me.RightToolStripPanel.Size = New System.Drawing.Size(0, 0)
    '
    'LeftToolStripPanel
    '
    Me.LeftToolStripPanel.Location = New System.Drawing.Point(0, 0)
    Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
    Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
    Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
    Me.LeftToolStripPanel.Size = New System.Drawing.Size(0, 0)
    '
    'ContentPanel
    '
    Me.ContentPanel.Size = New System.Drawing.Size(352, 2)
    '
    'frmTimeLeft
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(14.0!, 29.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(566, 493)
    Me.ContextMenuStrip = Me.ContextMenuStrip1
    Me.Controls.Add(Me.MenuStrip1)
    Me.Controls.Add(Me.BtnClose)
    Me.Controls.Add(Me.birthDatePicker)
    Me.Controls.Add(Me.lblToday)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.lblBirthDate)
    Me.Controls.Add(Me.lstSex)
    Me.Controls.Add(Me.GrpBoxTop)
    Me.Controls.Add(Me.lblTdy)
    Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ForeColor = System.Drawing.Color.Black
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MainMenuStrip = Me.MenuStrip1
    Me.Margin = New System.Windows.Forms.Padding(5)
    Me.MaximizeBox = False
    Me.Name = "frmTimeLeft"
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Default"
    Me.GrpBoxTop.ResumeLayout(False)
    Me.GrpBoxTop.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.ContextMenuStrip1.ResumeLayout(False)
    Me.MenuStrip1.ResumeLayout(False)
    Me.MenuStrip1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents BtnClose As System.Windows.Forms.Button
  Friend WithEvents GrpBoxTop As System.Windows.Forms.GroupBox
  Friend WithEvents lblTdy As System.Windows.Forms.Label
  Friend WithEvents lblBirthDate As System.Windows.Forms.Label
  Friend WithEvents lblToday As System.Windows.Forms.Label
  Friend WithEvents lblAY As System.Windows.Forms.Label
  Friend WithEvents lblAgeSeconds As System.Windows.Forms.Label
  Friend WithEvents lblAgeYears As System.Windows.Forms.Label
  Friend WithEvents lblAS As System.Windows.Forms.Label
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents lblSL As System.Windows.Forms.Label
  Friend WithEvents lblYL As System.Windows.Forms.Label
  Friend WithEvents lblDD As System.Windows.Forms.Label
  Friend WithEvents lblDDay As System.Windows.Forms.Label
  Friend WithEvents lblSecondsLeft As System.Windows.Forms.Label
  Friend WithEvents lblYearsLeft As System.Windows.Forms.Label
  Friend WithEvents Timer1 As System.Windows.Forms.Timer
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents lstSex As System.Windows.Forms.ListBox
  Friend WithEvents birthDatePicker As System.Windows.Forms.DateTimePicker
  Friend WithEvents lblPDeath As System.Windows.Forms.Label
  Friend WithEvents lblPD As System.Windows.Forms.Label

  Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents CopyContextMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
  Friend WithEvents PrintPreviewContextMenuItem1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents PrintContextMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BottomToolStripPanel As ToolStripPanel
    Friend WithEvents TopToolStripPanel As ToolStripPanel
    Friend WithEvents RightToolStripPanel As ToolStripPanel
    Friend WithEvents LeftToolStripPanel As ToolStripPanel
    Friend WithEvents ContentPanel As ToolStripContentPanel
End Class
