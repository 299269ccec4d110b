Public Class ChoiceTests
  Inherits TimeLeftTest

  Private Shared ReadOnly FortyYearsAgo As Date = Today.AddYears(-40)

  <Fact>
  Public Sub ChoosingASexRecomputesAtOnceAndSavesIt()
    SaveStartup(FortyYearsAgo, "0")
    OpenMainForm()
    Dim maleYearsLeft As Double = CDbl(Form.lblYearsLeft.Text)
    Form.lstSex.SelectedIndex = 1
    Assert.Equal("1", GetSetting(App, "Startup", "Sex"))
    ' At 40 the table gives women about four more years than men.
    Assert.Equal(maleYearsLeft + 3.98, CDbl(Form.lblYearsLeft.Text), 0.11)
  End Sub

  <Fact>
  Public Sub ChoosingABirthDateSavesItForTheNextTickAndEnterMovesToTheSexList()
    SaveStartup(FortyYearsAgo, "0")
    OpenMainForm()
    Form.birthDatePicker.Value = Today.AddYears(-20)
    Assert.Equal(Stored(Today.AddYears(-20)), GetSetting(App, "Startup", "BirthDate"))
    Pump(1.2)
    Assert.Equal(20.0, CDbl(Form.lblAgeYears.Text), 0.11)

    Form.birthDatePicker.Focus()
    RunTool("xdotool", "windowfocus --sync " & Form.Handle.ToString & " key Return")
    Application.DoEvents()
    Assert.Same(Form.lstSex, Form.ActiveControl)
  End Sub

  ''' <summary>
  ''' The date is saved month first, and a culture that puts the day first must not swap them.
  ''' </summary>
  <Theory>
  <InlineData("en-US")>
  <InlineData("en-GB")>
  Public Sub SettingsSavedInOneRunAreReadAtTheNextStart(ByVal culture As String)
    Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(culture)
    SaveStartup(#1/2/1980#, "0")
    OpenMainForm()
    Form.birthDatePicker.Value = #3/5/1990#
    Form.lstSex.SelectedIndex = 1
    Form.Close()
    OpenMainForm()
    Assert.Equal(#3/5/1990#, Form.birthDatePicker.Value.Date)
    Assert.Equal(1, Form.lstSex.SelectedIndex)
  End Sub

  <Fact>
  Public Sub AnInvalidSavedBirthDateGivesTheDefaultAndAnInvalidSexGivesMale()
    SaveSetting(App, "Startup", "BirthDate", "not a date")
    SaveSetting(App, "Startup", "Sex", "7")
    Dim message As String = MessageFrom(Sub() OpenMainForm())
    Assert.StartsWith("TimeLeft: Error: An invalid birth date was found", message)
    Assert.Equal(#1/30/1952 12:00:01 AM#, Form.birthDatePicker.Value)
    Assert.Equal(0, Form.lstSex.SelectedIndex)
    Assert.Equal("0", GetSetting(App, "Startup", "Sex"))
  End Sub

  ''' <summary>
  ''' The picker reaches back only to whole days within the table's last age. A last age just
  ''' past 36,525 days lets a birth date at that limit grow too old within a second or two.
  ''' </summary>
  <Fact>
  Public Sub GrowingPastTheTablesLastAgeGivesAMessageAndTheDefaultDate()
    SaveStartup(FortyYearsAgo, "0")
    OpenMainForm("0 0.01 0 80 0.01 0 84", (36525.00001 / 365.2421898148148).ToString("R") & " 0.5 0 1 0.5 0 1")
    Form.birthDatePicker.Value = Form.birthDatePicker.MinDate
    Dim message As String = MessageFrom(Sub() Pump(2.5))
    Assert.StartsWith("TimeLeft: Error: You have grown too old.", message)
    Assert.Equal(#1/30/1952 12:00:01 AM#, Form.birthDatePicker.Value)
  End Sub
End Class
