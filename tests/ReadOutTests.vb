Public Class ReadOutTests
  Inherits TimeLeftTest

  <Fact>
  Public Sub StartNamesTheProgramAndReadsTheTable()
    OpenMainForm()
    Assert.Equal("TimeLeft", Form.Text)
    Assert.Equal("&About TimeLeft", Form.AboutToolStripMenuItem.Text)
    ' The picker reaches back to the table's last age, 119.
    Assert.Equal(119.0, (Now - Form.birthDatePicker.MinDate).TotalDays / 365.2421898148148, 2)
  End Sub

  ''' <summary>
  ''' An age of about 40.5 falls between the shipped table's rows for 40 and 41. The table's
  ''' decimal points hold in a culture that writes a decimal comma.
  ''' </summary>
  <Theory>
  <InlineData("0", 0.00224, 0.002427, 37.9, 36.98, "en-US")>
  <InlineData("1", 0.001352, 0.001488, 41.88, 40.93, "de-DE")>
  Public Sub ReadOutInterpolatesTheTableForTheSavedBirthDateAndSex(ByVal sex As String, ByVal q40 As Double, ByVal q41 As Double, ByVal e40 As Double, ByVal e41 As Double, ByVal culture As String)
    Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(culture)
    Dim birthDate As Date = Today.AddDays(-Math.Round(40.5 * 365.2421898148148)).AddSeconds(1)
    SaveStartup(birthDate, sex)
    OpenMainForm()
    Pump(1.2)
    Dim ageSeconds As Double = (Now - birthDate).TotalSeconds
    Dim age As Double = ageSeconds / SecondsPerTropicalYear
    Dim yearsLeft As Double = e40 + (e41 - e40) * (age - 40)
    Assert.Equal(ageSeconds, CDbl(Form.lblAgeSeconds.Text), 5.0)
    Assert.Equal(age, CDbl(Form.lblAgeYears.Text), 0.051)
    Assert.Equal((q40 + (q41 - q40) * (age - 40)) * 100, CDbl(Form.lblPDeath.Text.Split("%"c)(0)), 0.0051)
    Assert.Equal(yearsLeft, CDbl(Form.lblYearsLeft.Text), 0.051)
    Assert.Equal(yearsLeft, CDbl(Form.lblSecondsLeft.Text) / SecondsPerTropicalYear, 0.0001)
    Assert.Equal(Now.AddSeconds(yearsLeft * SecondsPerTropicalYear), Date.ParseExact(Form.lblDDay.Text.Trim, "dd-MMM-yyyy  hh:mm:ss tt", Globalization.CultureInfo.CurrentCulture), TimeSpan.FromSeconds(10))
  End Sub
End Class
