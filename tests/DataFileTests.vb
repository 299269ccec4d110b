Imports System.IO

Public Class DataFileTests
  Inherits TimeLeftTest

  <Fact>
  Public Sub CommentsBlankLinesAndInlineCommentsAreSkipped()
    SaveStartup(Today.AddYears(-40), "0")
    OpenMainForm("# Age, then male and female death probability, survivors, life expectancy", "  " & vbTab & "# an indented comment", "", "0 0.01 0 80 0.008 0 84   # newborns", " " & vbTab, "100 0.5 0 2 0.4 0 3")
    Dim age As Double = CDbl(Form.lblAgeYears.Text)
    Assert.Equal(80 - 0.78 * age, CDbl(Form.lblYearsLeft.Text), 0.11)
  End Sub

  ''' <summary>
  ''' These end the process, so TimeLeft.exe runs as a child, in a folder of its own with the
  ''' data file given ('|' ends a line; none when Nothing) and its settings in that folder. The
  ''' message box is copied with Ctrl+C and closed with Enter; then the program must end.
  ''' </summary>
  <Theory>
  <InlineData(Nothing, "TimeLeft: Error", "Cannot open file", "LifeExpectancyData.txt")>
  <InlineData("# age|0 0.01 0 80 0.008 0 84|1 0.01 0 79|", "TimeLeft: Error", "Need exactly seven", "line number 3")>
  <InlineData("0 0.01 0 80 0.008 0 84|0 0.01 0 79 0.008 0 83|", "TimeLeft: Error", "must always increase", "line number 2")>
  <InlineData("# comments only|", "TimeLeft", "An unexpected error has occurred", "TimeLeft will close now")>
  Public Sub AFaultyDataFileGivesAMessageAndEndsTheProgram(ByVal data As String, ByVal caption As String, ByVal what As String, ByVal where As String)
    Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Directory.CreateDirectory(folder)
    For Each name As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
      If Path.GetFileName(name) <> "LifeExpectancyData.txt" Then File.Copy(name, Path.Combine(folder, Path.GetFileName(name)))
    Next
    If data IsNot Nothing Then File.WriteAllText(Path.Combine(folder, "LifeExpectancyData.txt"), data.Replace("|", vbLf))
    Dim start As New ProcessStartInfo("mono", "TimeLeft.exe") With {.WorkingDirectory = folder, .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
    start.EnvironmentVariables("HOME") = folder
    Using child As Process = Process.Start(start)
      ' While the program starts, a window that goes away can make xdotool's search fail.
      Dim message As String = ""
      For attempt As Integer = 1 To 5
        Dim box As String = Text.Encoding.UTF8.GetString(RunTool("xdotool", "search --sync --onlyvisible --name ""^" & caption & "$""")).Split(ChrW(10))(0)
        RunTool("xdotool", "windowfocus --sync " & box & " key ctrl+c")
        message = Text.Encoding.UTF8.GetString(ClipboardAs("UTF8_STRING"))
        If message <> "" Then Exit For
      Next
      RunTool("xdotool", "key Return")
      Dim ended As Boolean = child.WaitForExit(10000)
      If Not ended Then child.Kill()
      Directory.Delete(folder, True)
      Assert.Contains(vbLf & caption & vbLf, message)
      Assert.Contains(what, message)
      Assert.Contains(where, message)
      Assert.True(ended)
    End Using
  End Sub
End Class
