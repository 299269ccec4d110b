Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens frmTimeLeft as My.MyApplication does, answers its dialogs and leaves the user's saved
''' settings as it found them.
''' </summary>
Public MustInherit Class TimeLeftTest
  Implements IDisposable

  Protected Const App As String = "TimeLeft"
  Protected Const SecondsPerTropicalYear As Double = 365.2421898148148 * 24 * 3600
  Private ReadOnly savedSettings As String(,) = GetAllSettings(App, "Startup")
  Private ReadOnly savedCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
  Protected Form As frmTimeLeft

  ''' <summary>
  ''' A birth date as the program saves it.
  ''' </summary>
  Protected Shared Function Stored(ByVal birthDate As Date) As String
    Return String.Format("#{0}/{1}/{2} 12:00:01 AM#", birthDate.Month, birthDate.Day, birthDate.Year)
  End Function

  Protected Shared Sub SaveStartup(ByVal birthDate As Date, ByVal sex As String)
    SaveSetting(App, "Startup", "BirthDate", Stored(birthDate))
    SaveSetting(App, "Startup", "Sex", sex)
  End Sub

  ''' <summary>
  ''' Shows the program's main form, My.Forms.frmTimeLeft, reading a data file that holds the
  ''' lines given, or else the shipped one beside TimeLeft.exe.
  ''' </summary>
  Protected Sub OpenMainForm(ByVal ParamArray dataLines As String())
    Form = Global.TimeLeft.My.Forms.frmTimeLeft
    Dim dataFile As String = Nothing
    If dataLines.Length > 0 Then
      dataFile = Path.GetTempFileName()
      File.WriteAllText(dataFile, Join(dataLines, vbLf))
      GetType(frmTimeLeft).GetField("dataFileName", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Form, dataFile)
    End If
    Form.Show()
    If dataFile IsNot Nothing Then File.Delete(dataFile)
    Application.DoEvents()
  End Sub

  ''' <summary>
  ''' Lets the form's timer run for the given time, or until done.
  ''' </summary>
  Protected Shared Sub Pump(ByVal seconds As Double, Optional ByVal done As Func(Of Boolean) = Nothing)
    Dim until As Date = Now.AddSeconds(seconds)
    Do Until Now > until OrElse (done IsNot Nothing AndAlso done())
      Application.DoEvents()
      Threading.Thread.Sleep(20)
    Loop
  End Sub

  ''' <summary>
  ''' Runs action while a timer answers each open form that isIt picks.
  ''' </summary>
  Protected Shared Sub Answer(ByVal isIt As Func(Of Form, Boolean), ByVal answerIt As Action(Of Form), ByVal action As Action)
    Dim timer As New Timer With {.Interval = 100}
    AddHandler timer.Tick, Sub()
                             For Each open As Form In Application.OpenForms
                               If isIt(open) Then answerIt(open) : Return
                             Next
                           End Sub
    timer.Start()
    Try
      action()
    Finally
      timer.Dispose()
    End Try
  End Sub

  ''' <summary>
  ''' Runs action and returns the caption and text of the first message box that it opens, which
  ''' is closed; Nothing when none opens.
  ''' </summary>
  Protected Shared Function MessageFrom(ByVal action As Action) As String
    Dim seen As String = Nothing
    Answer(Function(open) open.GetType().Name = "MessageBoxForm",
           Sub(box)
             If seen Is Nothing Then seen = box.Text & ": " & CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
             box.Close()
           End Sub, action)
    Return seen
  End Function

  ''' <summary>
  ''' Runs an X tool for at most 20 seconds, answering the clipboard requests that it makes of
  ''' this process meanwhile, and returns what it prints.
  ''' </summary>
  Protected Shared Function RunTool(ByVal tool As String, ByVal arguments As String) As Byte()
    Using run As Process = Process.Start(New ProcessStartInfo(tool, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}), output As New MemoryStream
      Dim reading As Threading.Tasks.Task = run.StandardOutput.BaseStream.CopyToAsync(output)
      Pump(20, Function() run.HasExited)
      If Not run.HasExited Then run.Kill()
      reading.Wait()
      Return output.ToArray()
    End Using
  End Function

  ''' <summary>
  ''' Reads the X clipboard as target, asking again while the answer is empty.
  ''' </summary>
  Protected Shared Function ClipboardAs(ByVal target As String) As Byte()
    Dim data As Byte() = {}
    For attempt As Integer = 1 To 10
      data = RunTool("xclip", "-selection clipboard -o -t " & target)
      If data.Length > 0 Then Exit For
      Threading.Thread.Sleep(200)
    Next
    Return data
  End Function

  Public Sub Dispose() Implements IDisposable.Dispose
    If Form IsNot Nothing AndAlso Not Form.IsDisposed Then Form.Close()
    Threading.Thread.CurrentThread.CurrentCulture = savedCulture
    Try
      DeleteSetting(App)
    Catch ex As ArgumentException ' There was nothing saved.
    End Try
    If savedSettings IsNot Nothing Then
      For i As Integer = 0 To savedSettings.GetUpperBound(0)
        SaveSetting(App, "Startup", savedSettings(i, 0), savedSettings(i, 1))
      Next
    End If
  End Sub
End Class
