Imports System.IO
Imports System.Windows.Forms
Imports Xunit

' One class, so the tests run one at a time: they share the window system and the working folder.
Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' Field initializers run before the constructor body, so this captures the working folder
    ''' before the constructor moves it, and Dispose can put it back.
    ''' </summary>
    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test gets its own window
    ''' and its own empty temp folder.
    ''' </summary>
    Private ReadOnly form As New mainForm

    Public Sub New()
        Directory.CreateDirectory(dir)
        ' Making the temp folder current is what sends the relative "ping.txt" in Open, Saved and
        ' the form itself into that folder.
        Environment.CurrentDirectory = dir
    End Sub

    ''' <summary>
    ''' The working folder is restored before the recursive delete, since Windows may refuse to
    ''' remove a folder that is still a process's current directory.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        form.Dispose()
        Environment.CurrentDirectory = oldDir
        Directory.Delete(dir, True)
    End Sub

    Private Sub Open(ParamArray lines As String())
        ' With no arguments no file is written, so the form starts from its built-in defaults;
        ' otherwise each argument becomes one line of ping.txt.
        If lines.Length > 0 Then File.WriteAllLines("ping.txt", lines)
        form.Show()
        ' Pumping messages once lets the form's load and show handlers finish before a test
        ' asserts on the controls.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Both radio buttons are set explicitly, so the mode does not depend on their grouping, and
    ''' Start is clicked with the interval text as given.
    ''' </summary>
    Private Sub StartOn(ip As Boolean, computer As String, Optional interval As String = "300")
        form.radIP.Checked = ip
        form.radNetBios.Checked = Not ip
        form.txtComputer.Text = computer
        form.txtInterval.Text = interval
        form.btnStart.PerformClick()
    End Sub

    Private Function Saved() As String()
        ' Line index 3 is the fourth saved line, which the sound tests read as the sound code;
        ' lines are mode, computer, interval, sound.
        form.SaveInfoToolStripMenuItem.PerformClick()
        Return File.ReadAllLines("ping.txt")
    End Function

    ' Lets the timer tick for the given time.
    Private Sub Pump(seconds As Double)
        ' A Windows Forms timer ticks only through this thread's message loop, so the loop calls
        ' DoEvents and sleeps 20 ms between passes instead of busy-waiting.
        Dim until As Date = Now.AddSeconds(seconds)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' These are the values expected whenever ping.txt is missing or cannot be parsed.
    ''' </summary>
    Private Sub AssertDefaults()
        Assert.True(form.radNetBios.Checked)
        Assert.Equal("Computername", form.txtComputer.Text)
        Assert.Equal("300", form.txtInterval.Text)
        Assert.Equal("Click Start", form.lblStatus.Text)
        Assert.Equal("Not Running", form.toolLblStatus.Text)
        Assert.Empty(form.log.Items)
    End Sub

    <Fact>
    Public Sub StartsWithDefaultsWithoutPingTxt()
        Open()
        AssertDefaults()
        ' Without a file the sound code defaults to "1".
        Assert.Equal("1", Saved()(3))
    End Sub

    <Fact>
    Public Sub StartsWithSavedSettings()
        Open("1", "127.0.0.1", "5", "3")
        Assert.True(form.radIP.Checked)
        Assert.Equal("127.0.0.1", form.txtComputer.Text)
        Assert.Equal("5", form.txtInterval.Text)
        Assert.Equal("3", Saved()(3))
    End Sub

    <Fact>
    Public Sub ShortFileKeepsDefaultsForMissingLines()
        ' Only mode and computer are given; the interval keeps its default of 300.
        Open("1", "host")
        Assert.True(form.radIP.Checked)
        Assert.Equal("host", form.txtComputer.Text)
        Assert.Equal("300", form.txtInterval.Text)
    End Sub

    <Fact>
    Public Sub BadNumberRestoresDefaultsAndLeavesPingTxtFree()
        ' An unparsable mode line makes the form discard the whole file, including "host"; saving
        ' afterwards must succeed, so the file cannot still be held open.
        Open("x", "host")
        AssertDefaults()
        form.txtComputer.Text = "other"
        ' Mode "0" is what the name option saves as.
        Assert.Equal({"0", "other", "300", "1"}, Saved())
    End Sub

    <Fact>
    Public Sub StartInIpModeFindsLoopbackOnline()
        Open()
        StartOn(True, "127.0.0.1")
        Assert.Equal("127.0.0.1 is currently ONLINE", form.lblStatus.Text)
        Assert.Equal("Running", form.toolLblStatus.Text)
        ' The first online check of a run adds one log entry.
        Assert.Equal(1, form.log.Items.Count)
        Assert.NotEqual("", form.lblLast.Text)
    End Sub

    <Fact>
    Public Sub StartInIpModeWithNoAddressIsOffline()
        Open()
        StartOn(True, "not an address")
        Assert.Equal("not an address is currently OFFLINE", form.lblStatus.Text)
        ' An offline result adds nothing to the log.
        Assert.Empty(form.log.Items)
    End Sub

    ''' <summary>
    ''' An empty, non-numeric or zero interval must each leave the timer off and the labels
    ''' unchanged.
    ''' </summary>
    <Theory>
    <InlineData("")>
    <InlineData("abc")>
    <InlineData("0")>
    Public Sub BadIntervalStartsNothing(interval As String)
        Open()
        StartOn(True, "127.0.0.1", interval)
        Assert.False(form.Timer1.Enabled)
        Assert.Equal("Not Running", form.toolLblStatus.Text)
        Assert.Equal("Click Start", form.lblStatus.Text)
    End Sub

    <Fact>
    Public Sub StartInNameModeResolvesLocalhost()
        Open()
        StartOn(False, "localhost")
        Assert.Equal("localhost is currently ONLINE", form.lblStatus.Text)
        ' The ".invalid" top-level name is reserved and never resolves, so name mode reports it
        ' offline.
        StartOn(False, "nosuch.invalid")
        Assert.Equal("nosuch.invalid is currently OFFLINE", form.lblStatus.Text)
    End Sub

    <Fact>
    Public Sub EachTickChecksAndLogsOnlyAReturnToOnline()
        Open()
        StartOn(True, "not an address", "1")
        Assert.Empty(form.log.Items)
        ' The text is changed while running, so the next tick must read the box anew, taking the
        ' host from offline to online.
        form.txtComputer.Text = "127.0.0.1"
        Pump(1.5)
        Assert.Equal("127.0.0.1 is currently ONLINE", form.lblStatus.Text)
        Assert.Equal(1, form.log.Items.Count)
        ' A further tick while still online must not add a second entry; only the change back to
        ' online is logged.
        Pump(1.5)
        Assert.Equal(1, form.log.Items.Count)
    End Sub

    <Fact>
    Public Sub StopEndsTheRunAndStartBeginsANewOne()
        Open()
        StartOn(True, "127.0.0.1", "1")
        form.btnStop.PerformClick()
        Assert.False(form.Timer1.Enabled)
        Assert.Equal("Not Running", form.toolLblStatus.Text)
        form.btnStart.PerformClick()
        Assert.True(form.Timer1.Enabled)
        Assert.Equal("Running", form.toolLblStatus.Text)
        ' Stop keeps the log, and starting again on the same online host adds no second entry.
        Assert.Equal(1, form.log.Items.Count)
    End Sub

    <Fact>
    Public Sub SaveInfoWritesModeComputerIntervalAndSound()
        Open()
        form.radIP.Checked = True
        form.txtComputer.Text = "127.0.0.1"
        form.txtInterval.Text = "60"
        Assert.Equal({"1", "127.0.0.1", "60", "1"}, Saved())
    End Sub

    <Fact>
    Public Sub ResetReloadsPingTxtStopsAndClearsTheLog()
        Open("1", "127.0.0.1", "5", "2")
        ' Starting with settings that differ from the file shows that Reset really reloads them.
        StartOn(False, "localhost", "1")
        form.ResetToolStripMenuItem.PerformClick()
        Assert.True(form.radIP.Checked)
        Assert.Equal("127.0.0.1", form.txtComputer.Text)
        Assert.Equal("5", form.txtInterval.Text)
        Assert.False(form.Timer1.Enabled)
        Assert.Equal("Not Running", form.toolLblStatus.Text)
        Assert.Empty(form.log.Items)
        ' Without the file, Reset must fall back to the defaults.
        File.Delete("ping.txt")
        StartOn(True, "127.0.0.1")
        form.ResetToolStripMenuItem.PerformClick()
        AssertDefaults()
    End Sub

    <Fact>
    Public Sub SoundMenuSetsTheSavedCode()
        Open()
        ' Beep comes last and Exclamation first, so each click changes the code away from the one
        ' before, including the default "1".
        For Each pair In {Tuple.Create(form.ExclamationToolStripMenuItem, "2"),
                          Tuple.Create(form.AsteriskToolStripMenuItem, "3"),
                          Tuple.Create(form.NoneToolStripMenuItem, "0"),
                          Tuple.Create(form.BeepToolStripMenuItem, "1")}
            pair.Item1.PerformClick()
            Assert.Equal(pair.Item2, Saved()(3))
        Next
    End Sub

    ' Clicks the item and closes the message box it opens; returns the box's title.
    Private Function BoxTitle(item As ToolStripMenuItem) As String
        Dim title As String = Nothing
        ' Because this timer runs on the UI thread, its ticks are delivered by the modal box's own
        ' message loop while PerformClick is still blocked.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    ' The first open form other than the main window is taken as
                                    ' the box; the loop stops after closing it.
                                    For Each f As Form In Application.OpenForms
                                        If f IsNot form Then
                                            title = f.Text
                                            f.Close()
                                            Exit For
                                        End If
                                    Next
                                End Sub
        closer.Start()
        item.PerformClick()
        ' Disposing the timer once the click returns keeps it from closing later windows; if no
        ' box was found, the title stays Nothing.
        closer.Dispose()
        Return title
    End Function

    <Fact>
    Public Sub AboutAndMinimizeToTrayShowTheirBoxes()
        Open()
        Assert.Equal("About", BoxTitle(form.AboutToolStripMenuItem))
        Assert.Equal("Error", BoxTitle(form.MinimizeToTrayToolStripMenuItem))
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        Open()
        form.ExitToolStripMenuItem.PerformClick()
        ' Exit must both close and dispose the window.
        Assert.True(form.IsDisposed)
    End Sub
End Class
