''' <summary>The rules the board, out-source and SMS jobs rest on, driven as the timers drive them.</summary>
Public Class RulesTests
    Private Shared Function Status() As String
        Return Forms.FrmDevices.ListView1.Items(0).SubItems(5).Text
    End Function

    ''' <summary>
    ''' Sets the same fields a reply from board 7 (the id in SITE) would set and calls update_alarm
    ''' directly, without any serial port.
    ''' </summary>
    Private Shared Sub BoardAnswers(ByVal input1 As Integer)
        Forms.Main.inputdata(0) = 7
        Forms.Main.inputdata(1) = input1
        Forms.Main.inputbutton(1) = 1
        refreshalarm.update_alarm()
    End Sub

    <Fact>
    Sub UpdateAlarm_RaiseThenClear_QueuesBothTextsAndClosesTheLogRow()
        Reset(SITE, DEVICE)
        Run(Sub()
                Dim m = Forms.Main
                m.Show()
                BoardAnswers(0)
                Assert.Equal("Alarm Active", Status())
                Assert.True(m.general_alarm)
                ' A second answer at 0 while the alarm is already active queues no new text, so
                ' the counter stays 1.
                BoardAnswers(0)
                Assert.Equal(1, m.SMS_counter)
                ' On clearing, the "Cleared" text takes slot 1 and the log row's end column stops
                ' reading "...".
                BoardAnswers(1)
                Assert.Equal("Normal", Status())
                Assert.Equal(2, m.SMS_counter)
                Assert.StartsWith("Cleared: Door_Door open", m.sms_alarm_content(1))
                Assert.NotEqual("...", m.ListView2.Items(0).SubItems(4).Text)
                Assert.False(m.general_alarm)
            End Sub)
    End Sub

    <Fact>
    Sub UpdateAlarm_RecoveryFromDisconnected_SendsNoSms_AndTimeoutDisconnects()
        Reset(SITE, DEVICE)
        Run(Sub()
                Dim m = Forms.Main
                m.Show()
                Assert.Equal("Disconnected", Status())
                ' Recovering from Disconnected to Normal queues no SMS, unlike clearing an active
                ' alarm.
                BoardAnswers(1)
                Assert.Equal("Normal", Status())
                Assert.Equal(0, m.SMS_counter)
                ' With board 7's timeout at 0, the next update reports the device Disconnected
                ' even though the board answered.
                m.timeout_xboard(7) = 0
                BoardAnswers(1)
                Assert.Equal("Disconnected", Status())
            End Sub)
    End Sub

    <Fact>
    Sub UpdateAlarm_DeviceOfADeletedSite_TimesOutAsDisconnected()
        ' With no sites the device's site has no board id; the test zeroes slot 0 for it, and an
        ' active alarm still times out to Disconnected.
        Reset(devices:=DEVICE)
        Run(Sub()
                Dim m = Forms.Main
                m.Show()
                Forms.FrmDevices.ListView1.Items(0).SubItems(5).Text = "Alarm Active"
                m.timeout_xboard(0) = 0
                BoardAnswers(1)
                Assert.Equal("Disconnected", Status())
            End Sub)
    End Sub

    <Fact>
    Sub ReadAlarmSource_NormalTrapClearsIntoTheLog_MissingFileDoesNothing()
        Reset(SITE, DEVICE)
        Dim source = Path.Combine(Path.GetTempPath(), "alarm-clear.txt")
        File.WriteAllText(source, "Door%10.0.0.5%High temperature%42%1/1/2026%trap%Critical" + vbLf +
                                  "Door%10.0.0.5%High temperature%42%1/1/2026%trap%Normal" + vbLf)
        Run(Sub()
                Dim m = Forms.Main
                m.Show()
                ' Critical then Normal for the same alarm leaves the active list empty, logs one
                ' row, resets column 9 to "0" and sets new_file_alarm.
                m.readAlarmSource(source)
                Assert.Equal(0, m.ListView3.Items.Count)
                Assert.Equal("High temperature", m.ListView2.Items(0).SubItems(2).Text)
                Assert.Equal("0", Forms.FrmDevices.ListView1.Items(0).SubItems(9).Text)
                Assert.True(m.new_file_alarm)
                m.new_file_alarm = False
                ' The source file is now gone and the empty path names no file, so neither call
                ' sets the flag or adds a log row.
                m.readAlarmSource(source)
                m.readAlarmSource("")
                Assert.False(m.new_file_alarm)
                Assert.Equal(1, m.ListView2.Items.Count)
            End Sub)
        Assert.False(File.Exists(source))
    End Sub

    <Fact>
    Sub SendSms_ModemPortThatCannotOpen_LogsTheError()
        Reset()
        ' A port that cannot open makes Open throw; send_sms logs the exception text as the
        ' status.
        Settings.modemport = "/dev/ttyNONE"
        Run(Sub()
                Forms.Main.Show()
                SMSclass.send_sms("Alarm Active: Door_Door open", "0901")
                Dim row = Forms.Main.ListView4.Items(0)
                Assert.Equal("0901", row.SubItems(2).Text)
                Assert.NotEqual("", row.SubItems(3).Text)
                Assert.DoesNotContain("OK", row.SubItems(3).Text)
            End Sub)
    End Sub
End Class
