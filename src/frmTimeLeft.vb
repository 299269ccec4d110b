Option Explicit On
Option Strict On

Imports System.IO          ' For StreamReader
Imports System.Drawing.Printing  ' For PrintDocument


Public Class frmTimeLeft
  ''' <summary>
  ''' One table row. The survivor columns are read past but not kept.
  ''' </summary>
  Private Structure lifeExpectancy
    Public age As Double ' years
    Public maleDeathProb As Double ' probability, a decimal fraction
    Public maleLifeExpect As Double ' life expectancy at given age in years
    Public femaleDeathProb As Double ' probability, a decimal fraction
    Public femaleLifeExpect As Double ' life expectancy at given age in years
  End Structure

  Private Enum sex
    Male
    Female
  End Enum

  ''' <summary>
  ''' About 31,556,925.2 seconds.
  ''' </summary>
  Private Const SecondsPerTropicalYear As Double = DaysPerTropicalYear * SecondsPerDay ' This is from the Wikipedia page
  ' http://en.wikipedia.org/wiki/Tropical_year This is the most accurate value
  ' possible.  It's accurate to 5 or 6 decimal points, according to the page.

  Private Const SecondsPerDay As Double = 24 * 3600 ' 86400

  Private Const DaysPerTropicalYear As Double = 365.2421898148148 ' From the Wikipedia page
  ' http://en.wikipedia.org/wiki/Tropical_year as above.

  Private Const defaultBirthDate As String = "#1/30/1952 12:00:01 AM#" ' The leading
  ' and trailing times must be specified or the control won't accept it as a date.

  Const LF As String = vbLf ' Line feed
  ''' <summary>
  ''' The array grows by doubling when this is exceeded.
  ''' </summary>
  Private Const initialDataFileDataLines As Integer = 150 ' Initial maximum number of
  ' line feeds in the data file.  This number should be greater than the expected
  ' number of data lines in data file.
  ' It is much better to overestimate this number than underestanimate it,
  ' because it would require extra programming to handle overflows.

  Private dataFileName As String = My.Application.Info.DirectoryPath & "\LifeExpectancyData.txt"
  Private maxAgeAllowed As Double

  Private ApplicationTitle As String ' Without the extension
  Private myPrinterSettings As Printing.PrinterSettings = Nothing
  Private lifeExpect(initialDataFileDataLines - 1) As lifeExpectancy ' Array to hold the data

  Private Sub frmTimeLeft_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyClass.Load
  ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
  Text = ApplicationTitle
  AboutToolStripMenuItem.Text = "&About " & Text
    ' Must run before getAllSettings and the first tick, because it sets maxAgeAllowed and the
    ' picker's date range. Any file error ends the program here.
    readLifeExpectancyFileData() ' Proceed no further if this routine detects an error.

    getAllSettings() ' Extract whatever system registry info is available.

    Me.ActiveControl = lstSex
    Me.CancelButton = BtnClose
    Timer1.Interval = 1 * 1000 ' milliseconds
    Timer1.Enabled = True ' Start things moving
    ' Called directly with Nothing arguments. The handler ignores sender and e.
    Timer1_Tick(Nothing, Nothing) ' Do an immediate update for faster screen activity
  End Sub

  Private Sub readLifeExpectancyFileData()
    ' Data file contains lines of whitespace delimittd numeric values. From the United Sttae
    ' Social Security Adminstration Period Life Table, 2008
    ' See web page at URL http://www.socialsecurity.gov/OACT/STATS/table4c6.html
    ' and http://www.oes.ca.gov/Operations/OESHQ.nsf/0/8557e30293d3cf2488257637006cf89f/$FILE/Aging-Life-Table_AESCl_rcrdV8_FINAL_7-25-07.pdf
    ' Note that nominal dates are represented, shielding us from day-of-week confusion and the like

    ' Line format:
    '  #    lines beginning with zero or more spaces and/or tabs and then a hash
    '       mark are deemed to be comments and not processed
    '  A    lines whose first non-whitespace character is numeric contain data and these
    '       ards space-delimittd values. Note that other lines with other format are not processed.

    '  Age	Male Death Probability	Male Survivors	Male Life Expectancy	Female Death Probability	Female Survivors	Female Life Expectancy

    ' The values are as follows (without the top line of headings, of course):
    '  0=Age (years, integer),
    '  1=Male death probability (probability, float),
    '  2=Male number of survivors from 100000 sample (this line's value is not used; always
    '       set it zero, the value as numeric),
    '  3=Male life expectancy (years, float),
    '  4=Female death probability (probability, float),
    '  5=Female mumber of survivors from 100 people sample (this line's value is not used; always
    '       set it to zero, the value as numeric),
    '  6=Female life expectancy (years, float),
    Dim Whitespace As New System.Text.RegularExpressions.Regex("\s+")
    Dim ignoreLine As New System.Text.RegularExpressions.Regex("^[ \t]*\#|^[ \t]*$") ' Matches
    ' blank lines and lines beginning with # (but allows preceding spaces and tabs)
    Dim DataFileLine As String
    Dim dataFileLineCount As Integer
    Dim dataLineCount As Integer
    Dim hashMark As Integer ' Indicates inline comment, if present
    Dim StreamReader1 As StreamReader
Try
      StreamReader1 = New StreamReader(dataFileName)
    Catch ex As System.Exception
      MsgBox("Error: Cannot open file '" & dataFileName & "':" & LF & ex.Message & LF & ApplicationTitle & " will close now.", MsgBoxStyle.Exclamation, Text & ": Error")
      End ' Throw away the control form
    End Try
' Another way to do this, not as safe though, is to use the OpenFileDialog class.

    Try
      Dim token() As String
      dataFileLineCount = 1
      dataLineCount = 0
      Dim upperArrayBound As Integer = lifeExpect.GetUpperBound(0)
      Do
        DataFileLine = StreamReader1.ReadLine()
        If DataFileLine Is Nothing Then Exit Do
        If Not ignoreLine.IsMatch(DataFileLine) Then
          ' Doubles capacity when full: 150 slots become 299, then 597.
          If dataLineCount > upperArrayBound Then
            upperArrayBound = upperArrayBound * 2
            ReDim Preserve lifeExpect(upperArrayBound) 'VB Array (used 0-based) contains one more element than .GetUpperBound(0) returns
          End If

          ' Extract a data line.
          hashMark = InStr(DataFileLine, "#", CompareMethod.Text) ' Is there an inline comment?
          ' InStr is 1-based and returns 0 when there is no "#", so this keeps only the text
          ' before the hash.
          If hashMark > 0 Then DataFileLine = Mid(DataFileLine, 1, hashMark - 1) ' Throw away any inline comment 
          DataFileLine = DataFileLine.Trim
          token = Whitespace.Split(DataFileLine)

          ' Every data line needs all seven columns, although columns 2 and 5 are never stored.
          If token.GetUpperBound(0) + 1 <> 7 Then Throw New Exception("Need exactly seven " & _
              "whitespace-separated numeric values" & LF & "(although some are unused) at line number " & CStr(dataFileLineCount) & " in file" & LF & "'" & dataFileName & "'.")

          ' The file's numbers use a period for the decimal point, whatever the culture.
          lifeExpect(dataLineCount).age = Double.Parse(token(0), Globalization.CultureInfo.InvariantCulture)
          lifeExpect(dataLineCount).maleDeathProb = Double.Parse(token(1), Globalization.CultureInfo.InvariantCulture)
          lifeExpect(dataLineCount).maleLifeExpect = Double.Parse(token(3), Globalization.CultureInfo.InvariantCulture)
          lifeExpect(dataLineCount).femaleDeathProb = Double.Parse(token(4), Globalization.CultureInfo.InvariantCulture)
          lifeExpect(dataLineCount).femaleLifeExpect = Double.Parse(token(6), Globalization.CultureInfo.InvariantCulture)

          ' Now check this new data line for proper ordering of ages. Though good velocity data
          ' would preclude it, if future tabular data decreases with age, the sorting would
          ' have to be changed to match. For now, ensure that the ages do increase as age
          ' increases.
          If dataLineCount > 0 Then
            ' Ages must strictly increase, or the search in getYearsLeft could pick the wrong
            ' bracket and the interpolation could divide by zero.
            If lifeExpect(dataLineCount).age - lifeExpect(dataLineCount - 1).age <= 0 Then
              MsgBox("Ages on consecutive data lines in file" & LF & "'" & dataFileName & _
                  "'" & LF & "must always increase.  See line number " & CStr(dataFileLineCount) & " therein.", MsgBoxStyle.Exclamation, Text & ": Error")
              End
            End If
          End If
          dataLineCount += 1
        End If ' We have data to process (a line containing numeric values, not a comment nor blank)
        dataFileLineCount += 1
      Loop Until DataFileLine Is Nothing
      StreamReader1.Close()

    Catch exe As System.Exception
      MsgBox("Error at line number " & CStr(dataFileLineCount) & LF & "in file '" & _
          dataFileName & "':" & LF & exe.Message, MsgBoxStyle.Exclamation, Text & ": Error")
      End
    End Try

    ' Get rid of the unused spaces at the end.
    ReDim Preserve lifeExpect(dataLineCount - 1)
    ' After the ordering check, the last row holds the oldest age.
    maxAgeAllowed = lifeExpect(lifeExpect.GetUpperBound(0)).age

    ' Earliest birth date whose age still falls inside the table. For a last age of 119 that is
    ' about 43,464 days before now.
    birthDatePicker.MinDate = DateAdd(DateInterval.Day, -maxAgeAllowed * DaysPerTropicalYear, Now())

    birthDatePicker.MaxDate = Now
  End Sub

  Private Sub getAllSettings()
    Dim bDate As String, bTrueDate As DateTime
    bDate = GetSetting(ApplicationTitle, "Startup", "BirthDate", defaultBirthDate)
    Try
      bTrueDate = Date.Parse(bDate, Globalization.CultureInfo.InvariantCulture)
      ' The value is assigned before validation. A date outside MinDate or MaxDate makes the
      ' picker throw, which also falls through to the default.
      birthDatePicker.Value = bTrueDate
      If Not isValidBirthDate(bTrueDate) Then
        Throw New Exception("The birth date is too long ago or is in the future.")
      End If
    Catch exc As Exception
      birthDatePicker.Value = Date.Parse(defaultBirthDate, Globalization.CultureInfo.InvariantCulture)
      MsgBox("An invalid birth date was found in the system registry." & LF & "The birth date has been set to a default date.  Error message:" & LF & exc.Message, MsgBoxStyle.Exclamation, Text & ": Error")
    End Try

    Try
      ' Setting SelectedIndex raises lstSex_SelectedIndexChanged, which saves the value and calls
      ' Timer1_Tick. A non-numeric or out-of-range stored value throws and is handled below.
      lstSex.SelectedIndex = CInt(GetSetting(ApplicationTitle, "Startup", "Sex", CStr(sex.Male)))
    Catch exct As Exception
      ' Selecting Female and then Male makes SelectedIndexChanged fire even if Male was already
      ' selected, so the setting is saved and the display is refreshed.
      lstSex.SelectedIndex = sex.Female ' Force an "Update" if necessary and allowed
      lstSex.SelectedIndex = sex.Male
    End Try
  End Sub

  Private Function isValidBirthDate(ByVal birthDate As DateTime) As Boolean
    ' True only for a birth date strictly in the past and no more than maxAgeAllowed tropical
    ' years ago.
    Return birthDate < Now() And DateAdd(DateInterval.Day, maxAgeAllowed * DaysPerTropicalYear, birthDate) >= Now()
  End Function

  Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    Dim slbd As Double, ay As Double, pd As Double, yl As Double, hoursLeft As Double, sl As Double
    Dim tdy As DateTime = Now()
    lblToday.Text = Format(tdy, " dd-MMM-yyyy") ' Generally it doesn't look like it's time that's
    ' steadily increasing.
    slbd = DateDiff(DateInterval.Second, birthDatePicker.Value, tdy)
    lblAgeSeconds.Text = Format(slbd, " #,##0")
    ' Example: 1,000,000,000 seconds / 31,556,925.2 gives about 31.69 years.
    ay = slbd / SecondsPerTropicalYear
    ' This guard must come before getYearsLeft, which ends the program when no row is older than
    ' the age. Resetting the picker also saves the default date through ValueChanged.
    If ay >= maxAgeAllowed Then _
        Timer1.Enabled = False : MsgBox("You have grown too old.  The birth date will" & LF & "be set to a default date.", MsgBoxStyle.Exclamation, Text & ": Error") : birthDatePicker.Value = Date.Parse(defaultBirthDate, Globalization.CultureInfo.InvariantCulture) : Timer1.Enabled = True : Return
    lblAgeYears.Text = Format(ay, " #,#0.0")
    getYearsLeft(ay, pd, yl)
    ' The "%" format multiplies by 100, so 0.0123 shows as "1.23%".
    lblPDeath.Text = Format(pd, " #0.00% within one year")
    lblYearsLeft.Text = Format(yl, " #,#0.0")
    sl = yl * SecondsPerTropicalYear
    lblSecondsLeft.Text = Format(sl, " #,#00")
    ' Converts to hours for AddHours. Example: 30 years left is about 946,707,756 seconds, or
    ' 262,974.4 hours.
    hoursLeft = sl / (60 * 60) ' One hour per each following cell
    lblDDay.Text = Format(tdy.AddHours(hoursLeft), " dd-MMM-yyyy  hh:mm:ss tt")
  End Sub

  Private Sub getYearsLeft(ByVal AgeNowInYears As Double, ByRef pDeath As Double, ByRef lifeExpectResult As Double)
    ' We do simple straight-line interpolation.
    ' http://en.wikipedia.org/wiki/Linear_interpolation
    ' Output is in years, not hours or seconds; only interpolate after finding boundary ages.
    ' This sub should be called only with current ages not exceeding the oldest age
    ' found in the data tables.
    'http://www.socialsecurity.gov/OACT/STATS/table4c6.html

    Dim age1 As Double, age2 As Double
    Dim life1 As Double, life2 As Double
    Dim death1 As Double, death2 As Double
    Dim index1 As Integer, index2 As Integer, i As Integer
    index1 = -1
    ' Finds the first row older than the current age, so index1 is the row at or below it. An age
    ' at or past the last row leaves index1 at -1. An age below the first row still gets index1 =
    ' 0, so the result is extrapolated.
    For i = 1 To lifeExpect.GetUpperBound(0)
      If lifeExpect(i).age > AgeNowInYears Then
        index1 = i - 1
        index2 = i
        Exit For
      End If
    Next i

    If Not index1 = -1 Then
      age1 = lifeExpect(index1).age
      age2 = lifeExpect(index2).age
      Select Case lstSex.SelectedIndex
        Case sex.Male
          death1 = lifeExpect(index1).maleDeathProb
          death2 = lifeExpect(index2).maleDeathProb
          life1 = lifeExpect(index1).maleLifeExpect
          life2 = lifeExpect(index2).maleLifeExpect
        Case sex.Female
          death1 = lifeExpect(index1).femaleDeathProb
          death2 = lifeExpect(index2).femaleDeathProb
          life1 = lifeExpect(index1).femaleLifeExpect
          life2 = lifeExpect(index2).femaleLifeExpect
        Case Else
          Timer1.Enabled = False
          MsgBox("Internal error in getYearsLeft: Sex is neuter. Closing...", MsgBoxStyle.Exclamation, Text & ": Error")
          End
      End Select
    Else
      Timer1.Enabled = False
      MsgBox("Internal error in getYearsLeft: age not found. Closing...", MsgBoxStyle.Exclamation, Text & ": Error")
      End
    End If

    ' Linear interpolation between the two bracketing rows. Ages strictly increase, so age2 - age1
    ' is never zero. Example: ages 40 and 41 with life expectancies 38.0 and 37.1 give 37.55 at
    ' age 40.5.
    pDeath = death1 + ((death2 - death1) / (age2 - age1) * (AgeNowInYears - age1))
    lifeExpectResult = life1 + ((life2 - life1) / (age2 - age1) * (AgeNowInYears - age1))
  End Sub

  Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
    Dim AboutBox1 As New TimeLeftAboutBox
    AboutBox1.ShowDialog() ' Necessary to open another form here. Won't show unconditionally.
    AboutBox1.Dispose()
  End Sub

  Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click, ExitToolStripMenuItem.Click
    Me.Close()
  End Sub

  Private Sub lstSex_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSex.SelectedIndexChanged
    SaveSetting(ApplicationTitle, "Startup", "Sex", CStr(lstSex.SelectedIndex))
    Call Timer1_Tick(Nothing, Nothing)
  End Sub

  ''' <summary>
  ''' Asc of Enter is 13, matching Keys.Enter. Pressing it moves focus to lstSex.
  ''' </summary>
  Private Sub birthDatePicker_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles birthDatePicker.KeyPress
    ' Allow the return key to be used to end the typing into the date picker control
    If Asc(e.KeyChar) = Keys.Enter Then Me.ActiveControl = Me.lstSex
  End Sub

  Private Sub birthDatePicker_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles birthDatePicker.ValueChanged
    ' Use the format that's amenable to coversion to DateTime/Date:
    Dim bDate As Date = birthDatePicker.Value

    ' Same shape as defaultBirthDate, so getAllSettings can read it back. The time of day is
    ' always stored as 12:00:01 AM.
    Dim bString As String = String.Format("#{0}/{1}/{2} 12:00:01 AM#", bDate.Month, bDate.Day, bDate.Year)

    SaveSetting(ApplicationTitle, "Startup", "BirthDate", bString)
  End Sub

  Private Sub Copy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click, CopyContextMenuItem.Click
    Try
      My.Computer.Clipboard.Clear()
    Catch ex As Exception
      MsgBox("Failed to clear the system Clipboard:" & vbLf & ex.Message, MsgBoxStyle.Exclamation, Text & ": Error")
    End Try
    ' Pending window messages are processed before the form is drawn to the bitmap.
    My.Application.DoEvents()

    Try
      ' Uses Size rather than ClientSize, so the image includes the border and title bar.
      Dim PicBitmap As New Bitmap(Me.Size.Width, Me.Size.Height)
      Me.DrawToBitmap(PicBitmap, New Rectangle(0, 0, Me.Size.Width, Me.Size.Height))
      My.Computer.Clipboard.SetImage(PicBitmap)
    Catch e2 As Exception
      MsgBox("Failed to copy TimeLeft's image to the system Clipboard:" & vbLf & e2.Message, MsgBoxStyle.Exclamation, Text & ": Error")
    End Try
  End Sub

  Private Sub Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintContextMenuItem1.Click, PrintPreviewContextMenuItem1.Click, PrintToolStripMenuItem.Click, PrintPreviewToolStripMenuItem.Click
    My.Application.DoEvents()

    PrintForm1.Form = Me
    ' The menu item's ToString returns its Text, so renaming "Print Previe&w" would send previews
    ' to the printer.
    If sender.ToString = "Print Previe&w" Then
      PrintForm1.PrintAction = Printing.PrintAction.PrintToPreview
    Else
      PrintForm1.PrintAction = Printing.PrintAction.PrintToPrinter
    End If

    Dim dialogP As New PrintDialog
    ' Reuses the printer chosen earlier in this session. It is not saved between runs.
    If Not myPrinterSettings Is Nothing Then dialogP.PrinterSettings = myPrinterSettings
    Try
      If dialogP.ShowDialog = Windows.Forms.DialogResult.OK Then
        If dialogP.PrinterSettings.IsValid Then
          PrintForm1.PrinterSettings = dialogP.PrinterSettings
          myPrinterSettings = dialogP.PrinterSettings
          My.Application.DoEvents()
          PrintForm1.Print()
        Else
          MsgBox("The printer settings are invalid.", MsgBoxStyle.Exclamation, Text & ": Error")
        End If
      End If
    Catch ex As Exception ' Could result from print problem or cancellation of the print dialog
      If ex.Message <> "The operation completed successfully" Then MsgBox(ex.Message, MsgBoxStyle.Exclamation, Text & ": Print Failure")
    End Try
  End Sub

  Private Sub lblAgeSeconds_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAgeSeconds.Click

  End Sub

  Private Sub lblPD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPD.Click

  End Sub

 End Class
