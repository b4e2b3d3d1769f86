<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives Form1 as the program joins it, with Form2 and Form3 as My.Forms gives them, on the
' stand-in device. The test command runs it under a temporary HOME.
Public Class Form1Tests

    ''' <summary>
    ''' Path of the file whose text, True or False, the StandIn driver parses on every IsSafe read;
    ''' the tests flip the device's state by rewriting it while Form1 polls.
    ''' </summary>
    Private Shared ReadOnly stateFile As String = Path.GetTempFileName()
    ' My.Forms keeps one set of forms a thread: read it on the test's own thread.
    Private Shared ReadOnly Property Forms() As App.MyProject.MyForms
        Get
            Return App.MyProject.Forms
        End Get
    End Property
    ''' <summary>
    ''' Built from MyDocuments, which sits under the temporary HOME the tests run in, so the first
    ''' test sees only the folder that Form1 made at start.
    ''' </summary>
    Private Shared ReadOnly logFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "/Gallavex/SkyAlertSafetyMonitor"

    ' Loads Form1 with default settings and the device Safe, runs the body, then drops the forms.
    Private Shared Sub WithForm1(ByVal body As Action(Of Form1))
        ' Set before Form1 loads and connects, so that every IsSafe read finds a readable file
        ' that starts out as True.
        Environment.SetEnvironmentVariable("SAFETYMONITOR_STATE", stateFile)
        File.WriteAllText(stateFile, "True")
        ' MySettings.Default is shared by every test, so values such as bwf and dFile from an
        ' earlier test must not carry over.
        App.MySettings.Default.Reset()
        Dim f As Form1 = Forms.Form1
        f.Show()
        Try
            body(f)
        Finally
            ' Setting a My.Forms entry to Nothing disposes that form, so the next test's
            ' Forms.Form1 builds a new one with fresh timers and labels.
            Forms.Form1 = Nothing
            Forms.Form2 = Nothing
            Forms.Form3 = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs the message loop on the test's thread so that Form1's timer ticks and dialog timers
    ''' fire while waiting. It returns the last check, so a timeout reads as False. Pump(Function()
    ''' False, 2.5) just lets 2.5 seconds of ticks go by.
    ''' </summary>
    Private Shared Function Pump(ByVal done As Func(Of Boolean), ByVal seconds As Double) As Boolean
        Dim limit As DateTime = DateTime.Now.AddSeconds(seconds)
        Do Until done() OrElse DateTime.Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return done()
    End Function

    ' Answers the next modal dialog (InputBox, SaveFileDialog, MessageBox) once it is open.
    Private Shared Sub Answer(ByVal act As Action(Of Form))
        ' A Forms timer ticks on this thread only while a message loop runs. The modal dialog's
        ' own loop provides one, so Answer must be called before the click that opens the dialog.
        ' Disposing it first makes it act on a single dialog only.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Modal Then
                                       t.Dispose()
                                       act(f)
                                       Return
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    Private Shared Sub Connect(ByVal f As Form1)
        ' Puts the ProgID straight into the settings, which skips the Chooser's InputBox.
        App.MySettings.Default.bwf = "StandIn.SafetyMonitor"
        f.btnConnect.PerformClick()
    End Sub

    <Fact>
    Public Sub StartMakesTheFolderAndKeepsLoggingOffUntilAFileIsPicked()
        WithForm1(Sub(f)
                      Assert.True(Directory.Exists(logFolder))
                      ' After Reset, dFile holds no picked file, so the log checkbox stays off.
                      Assert.False(f.ckbxLog.Enabled)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ChooseStoresTheDriverAndEnablesConnect()
        WithForm1(Sub(f)
                      Answer(Sub(box)
                                 box.Controls.OfType(Of TextBox)().Single().Text = "StandIn.SafetyMonitor"
                                 box.AcceptButton.PerformClick()
                             End Sub)
                      f.btnChoose.PerformClick()
                      Assert.Equal("StandIn.SafetyMonitor", App.MySettings.Default.bwf)
                      Assert.True(f.btnConnect.Enabled)
                      Assert.False(f.btnChoose.Enabled)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ConnectShowsTheDeviceAndAboutItsVersionsThenDisconnects()
        WithForm1(Sub(f)
                      ' Written before connecting, so the very first read already shows UnSafe.
                      File.WriteAllText(stateFile, "False")
                      Connect(f)
                      Assert.Equal("UnSafe", f.lblSafe.Text)
                      Assert.Equal(Color.Red, f.lblSafe.BackColor)
                      Assert.Equal("Stand-in safety monitor", f.tboxDriver.Text)
                      f.AboutToolStripMenuItem.PerformClick()
                      Assert.True(Forms.Form3.Visible)
                      ' The first text comes from Form1.vers, and "0.1" comes from the StandIn
                      ' driver's DriverVersion.
                      Assert.Equal("Version 1.2", Forms.Form3.lblVersion.Text)
                      Assert.Equal("Driver vers. 0.1", Forms.Form3.lblDriverVers.Text)

                      ' A second click on the same button disconnects.
                      f.btnConnect.PerformClick()
                      Assert.False(f.TimerPoll.Enabled)
                      Assert.Equal("N/A", f.lblSafe.Text)
                      Assert.True(f.btnChoose.Enabled)

                      ' A driver that can't be made is told, and Connect is offered again.
                      App.MySettings.Default.bwf = "No.Such.Driver"
                      Dim told As Boolean = False
                      Answer(Sub(box)
                                 told = True
                                 box.AcceptButton.PerformClick()
                             End Sub)
                      ' CreateObject cannot make No.Such.Driver, so Form1 shows a message box,
                      ' which the Answer above dismisses.
                      f.btnConnect.PerformClick()
                      Assert.True(told)
                      Assert.Equal("Connect", f.btnConnect.Text)
                  End Sub)
    End Sub

    ' The period is lowered in Tools two ticks into a five-second count; the window is closed and
    ' polling goes on at the new period.
    <Fact>
    Public Sub APeriodSetInToolsPacesThePolling()
        WithForm1(Sub(f)
                      Connect(f)
                      Assert.Equal("Safe", f.lblSafe.Text)
                      Assert.Equal(Color.LimeGreen, f.lblSafe.BackColor)
                      ' Waits up to 3 seconds for two ticks of the default five-second count.
                      Pump(Function() f.tCounter = 2, 3)
                      f.ToolsToolStripMenuItem_Tools.PerformClick()
                      Forms.Form2.nmUpDnPoll.Value = 1
                      Forms.Form2.Close()
                      File.WriteAllText(stateFile, "False")
                      ' Only 4.5 seconds pass in all, 2 ticks plus 2.5 seconds, so UnSafe shows up
                      ' in time only if the one-second period takes effect in the middle of the
                      ' count.
                      Assert.True(Pump(Function() f.lblSafe.Text = "UnSafe", 2.5))
                      Assert.False(Forms.Form2.Visible)
                      ' Close only hid Form2, so the value Form1 reads is still there.
                      Assert.Equal(1D, Forms.Form2.nmUpDnPoll.Value)
                  End Sub)
    End Sub

    ' A failed read is shown, and the next poll reads the device again.
    <Fact>
    Public Sub PollingGoesOnAfterAFailedRead()
        WithForm1(Sub(f)
                      Forms.Form2.nmUpDnPoll.Value = 1
                      Connect(f)
                      Dim shown As Boolean = False
                      Answer(Sub(box)
                                 shown = True
                                 File.WriteAllText(stateFile, "False")
                                 box.AcceptButton.PerformClick()
                             End Sub)
                      ' Boolean.Parse fails on this text, and Form1 shows the error in a box. The
                      ' answer writes False before closing the box, so a later poll within the 4
                      ' seconds shows UnSafe.
                      File.WriteAllText(stateFile, "maybe")
                      Assert.True(Pump(Function() f.lblSafe.Text = "UnSafe", 4))
                      Assert.True(shown)
                  End Sub)
    End Sub

    ' The log goes to the file picked with "...".
    <Fact>
    Public Sub EachPollAppendsALineToTheLog()
        WithForm1(Sub(f)
                      Dim picked As String = Path.Combine(Path.GetTempPath(), "picked-safety.txt")
                      File.Delete(picked)
                      Answer(Sub(box)
                                 ' The save dialog's file-name box starts at safety.txt. It is
                                 ' replaced with a full path outside the log folder.
                                 box.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = "safety.txt").Text = picked
                                 box.AcceptButton.PerformClick()
                             End Sub)
                      f.btnLog.PerformClick()
                      Assert.True(f.ckbxLog.Enabled AndAlso f.ckbxLog.Checked)
                      Assert.Equal(picked, App.MySettings.Default.dFile)

                      Forms.Form2.nmUpDnPoll.Value = 1
                      Connect(f)
                      Pump(Function() False, 2.5)
                      Dim lines As String() = File.ReadAllLines(picked)
                      ' At one poll a second, 2.5 seconds give two or three appended lines.
                      Assert.InRange(lines.Length, 2, 3)
                      ' Each line holds some text with no space at either end, then two spaces and
                      ' IsSafe=True.
                      Assert.All(lines, Sub(l) Assert.Matches("^\S.*\S  IsSafe=True$", l))
                  End Sub)
    End Sub

    <Fact>
    Public Sub ExitSavesTheSettings()
        WithForm1(Sub(f)
                      Connect(f)
                      f.ExitToolStripMenuItem.PerformClick()
                      Pump(Function() False, 0.2)
                      ' A new MySettings instance loads what was saved to disk, not the in-memory
                      ' Default values, so it shows what Exit saved.
                      Dim saved As New App.MySettings
                      Assert.Equal("StandIn.SafetyMonitor", saved.bwf)
                      Assert.Equal("Stand-in safety monitor", saved.ascom_name)
                  End Sub)
    End Sub
End Class
