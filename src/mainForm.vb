Public Class mainForm
    ''' <summary>
    ''' Selects the alert sound: 1 beep, 2 exclamation, 3 asterisk. Any other value, such as 0 from
    ''' the None item, plays nothing. It is saved as the fourth line of ping.txt.
    ''' </summary>
    Dim sound As Integer = 1
    ''' <summary>
    ''' Set after the first successful ping so the alert sounds only once per run. It is cleared by
    ''' reset and by Stop.
    ''' </summary>
    Dim soundplayed As Boolean = False
    ''' <summary>
    ''' True while the next online result should be logged. A successful ping adds one timestamp and
    ''' clears it, and an offline result sets it again, so the log gets one entry per change to
    ''' online.
    ''' </summary>
    Dim newtimeonline As Boolean = True

    Private Sub mainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults are applied first, so any line missing from ping.txt keeps its default value.
        reset()
        radNetBios.Checked = True

        'open old data file if it exists
        Try
            Dim linectr As Integer
            Dim tmpStr As String
            ' ping.txt is read from the working directory in order: mode (0 for name, anything
            ' else for IP), computer, interval in seconds, sound. Lines after the fourth are
            ' ignored.
            Using objReader As System.IO.StreamReader = System.IO.File.OpenText("ping.txt")
                Do While objReader.Peek() <> -1
                    tmpStr = objReader.ReadLine()
                    If linectr = 0 Then
                        ' A non-numeric first line throws, and the Catch then does a full reset,
                        ' discarding any lines already applied.
                        If Int32.Parse(tmpStr) = 0 Then
                            radNetBios.Checked = True
                        Else
                            radIP.Checked = True
                        End If
                    ElseIf linectr = 1 Then
                        txtComputer.Clear()
                        txtComputer.Text = tmpStr
                    ElseIf linectr = 2 Then
                        txtInterval.Clear()
                        txtInterval.Text = tmpStr
                    ElseIf linectr = 3 Then
                        sound = CInt(tmpStr)
                    End If
                    linectr = linectr + 1
                Loop
            End Using
        Catch ex As Exception
            ' Also reached when ping.txt does not exist.
            reset()
        End Try


    End Sub

    ''' <summary>
    ''' Returns True only when ServerIP parses as an IP address literal and an echo reply comes back
    ''' with Success. A string that is not an address returns False without sending anything.
    ''' </summary>
    Private Function ping(ByVal ServerIP As String) As Boolean
        ' TryParse overwrites this loopback value whenever it succeeds.
        Dim ipAddr As New System.Net.IPAddress(New Byte() {127, 0, 0, 1})
        If (System.Net.IPAddress.TryParse(ServerIP, ipAddr)) Then
            Dim objPing As New System.Net.NetworkInformation.Ping
            Dim Data() As Byte = New Byte() {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18}
            ' In milliseconds, so a host that never answers takes up to six seconds per address.
            Dim timeout As Integer = 6000
            Dim objPingReply As System.Net.NetworkInformation.PingReply = objPing.Send(ipAddr, timeout, Data)
            Return (objPingReply.Status = Net.NetworkInformation.IPStatus.Success)
        Else
            Return False
        End If
    End Function


    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' An empty interval does nothing. A non-numeric or overflowing one throws inside the Try,
        ' and polling does not start.
        If txtInterval.Text.Length > 0 Then
            Try
                ' Converts seconds to milliseconds: for example, 300 becomes 300000 ms, five
                ' minutes. A product below 1 makes the Interval setter throw, which the Catch
                ' swallows.
                Timer1.Interval = Int32.Parse(txtInterval.Text) * 1000
                Timer1.Enabled = True
                Timer1.Start()
                toolLblStatus.Text = "Running"
                newtimeonline = True
                log.Items.Clear()
                ' Pings once right away so the first result does not wait a full interval.
                pingit()
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Shared by Start and every timer tick. It updates the status label, plays the alert, logs
    ''' changes to online and stamps the check time.
    ''' </summary>
    Private Sub pingit()
        With Me
            If .txtComputer.Text.Length > 0 Then
                Dim result As Boolean
                ' In IP mode the text must be an address literal, so a host name there is always
                ' reported OFFLINE.
                If .radIP.Checked Then
                    result = ping(.txtComputer.Text)
                Else
                    Try
                        ' In name mode every resolved address is pinged in turn, and the computer is
                        ' online when any of them answers. A failed lookup leaves result False.
                        Dim hostInfo = System.Net.Dns.GetHostEntry(txtComputer.Text)
                        For Each ip In hostInfo.AddressList
                            If ping(ip.ToString) Then result = True
                        Next
                    Catch ex As Exception

                    End Try
                End If
                ' Example: results offline, online, online, offline, online log two timestamps,
                ' and the sound plays only at the first online result since Start.
                If result Then
                    If soundplayed = False Then
                        playsound(sound)
                        soundplayed = True
                    End If
                    .lblStatus.Text = .txtComputer.Text & " is currently ONLINE"
                    If newtimeonline = True Then
                        log.Items.Add(Format(Now, "General Date"))
                        newtimeonline = False
                    End If
                Else
                    .lblStatus.Text = .txtComputer.Text & " is currently OFFLINE"
                    If newtimeonline = False Then
                        newtimeonline = True
                    End If
                End If
            End If
            ' Runs even when the computer box is empty, so the check time still updates.
            lblLast.Text = ""
            lblLast.Text = Format(Now, "Long Time")
        End With
    End Sub
    Private Sub playsound(ByVal val As Integer)
        If val = 1 Then
            Media.SystemSounds.Beep.Play()
        ElseIf val = 2 Then
            Media.SystemSounds.Exclamation.Play()
        ElseIf val = 3 Then
            Media.SystemSounds.Asterisk.Play()
        End If

    End Sub

    Private Sub ResetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripMenuItem.Click
        ' Applies the defaults and then reloads ping.txt, so saved settings come back after the
        ' reset.
        mainForm_Load(sender, e)
    End Sub
    ''' <summary>
    ''' Stops polling and restores every default. It is used on load, when ping.txt fails to load,
    ''' and from the Reset menu.
    ''' </summary>
    Private Sub reset()
        With Me
            .txtComputer.Text = "Computername"
            .radNetBios.Checked = True
            .lblStatus.Text = "Click Start"
            Timer1.Stop()
            .txtInterval.Text = "300"
            toolLblStatus.Text = "Not Running"
            soundplayed = False
            sound = 1
            log.Items.Clear()
            newtimeonline = True
            lblLast.Text = ""
        End With
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox("V2.5 - Programmed By Jordan Blake", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "About")
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        pingit()

    End Sub

    ''' <summary>
    ''' Clearing both flags makes the next Start alert and log its first online result again. The
    ''' log list is kept until Start clears it.
    ''' </summary>
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        Timer1.Stop()
        toolLblStatus.Text = "Not Running"
        soundplayed = False
        newtimeonline = True
    End Sub

    Private Sub MinimizeToTrayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinimizeToTrayToolStripMenuItem.Click
        MsgBox("Not done yet", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Error")

    End Sub

    Private Sub BeepToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeepToolStripMenuItem.Click
        Media.SystemSounds.Beep.Play()
        sound = 1
    End Sub

    Private Sub ExclamationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExclamationToolStripMenuItem.Click
        Media.SystemSounds.Exclamation.Play()
        sound = 2
    End Sub

    Private Sub AsteriskToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsteriskToolStripMenuItem.Click
        Media.SystemSounds.Asterisk.Play()
        sound = 3
    End Sub

    Private Sub NoneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoneToolStripMenuItem.Click
        ' Zero matches no case in playsound, so alerts are silent.
        sound = 0
    End Sub

    Private Sub SaveInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveInfoToolStripMenuItem.Click
        'to save the current info
        Try
            ' Overwrites ping.txt in the same four-line order that mainForm_Load reads. Any write
            ' failure is ignored by the empty Catch.
            Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText("ping.txt")
                Dim tmpStr As String
                If radNetBios.Checked = True Then
                    tmpStr = "0"
                Else
                    tmpStr = "1"
                End If
                objWriter.WriteLine(tmpStr)
                objWriter.WriteLine(Me.txtComputer.Text.ToString)
                objWriter.WriteLine(Me.txtInterval.Text.ToString)
                objWriter.WriteLine(sound.ToString)
            End Using
        Catch ex As Exception

        End Try
    End Sub
End Class
