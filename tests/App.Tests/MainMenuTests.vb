''' <summary>
''' Exercises Main's menus over the device icon list and the alarm log, and the indicator and mute
''' buttons with an out-source alarm file. Menu changes are expected in FrmDevices and saved to
''' Devices.dat or history_alarm.dat at once. Effects that come from Main's timers, such as the icon
''' image and the blinking indicator, are checked with WaitFor polls instead of immediately.
''' </summary>
Public Class MainMenuTests
    <Fact>
    Sub IconMenus_ViewIconSetGroupingAndDisable()
        Reset(SITE, DEVICE)
        Run(Sub()
                Dim m = Forms.Main
                m.Show()
                m.LargeIconToolStripMenuItem.PerformClick()
                Assert.Equal(View.LargeIcon, m.ListView1.View)
                m.InformationToolStripMenuItem.PerformClick()
                ' The same device falls into group "AC" under one menu item and into "Other" under
                ' the next.
                Assert.Equal("AC", m.ListView1.Items(0).Group.Name)
                m.AddNumberToolStripMenuItem.PerformClick()
                Assert.Equal("Other", m.ListView1.Items(0).Group.Name)
                m.CubeIconTypeToolStripMenuItem.PerformClick()
                m.ListView1.Items(0).Selected = True
                m.DisableAlarmToolStripMenuItem.PerformClick()
                ' Disabling from Main's menu changes the row in FrmDevices, which is the list that
                ' gets saved.
                Assert.Equal("Disable", Forms.FrmDevices.ListView1.Items(0).SubItems(4).Text)
            End Sub)
        ' The file already holds Disable once the click returns.
        Assert.Contains("/1/Disable/", File.ReadAllText(ConfigPath("Devices.dat")))
        ' The next Timer2 tick shows the cube set; a disconnected device outranks a disabled one.
        Assert.True(WaitFor(Function() Forms.Main.ListView1.Items(0).ImageIndex = 5, 5))
        Run(Sub() Forms.Main.EnableAlarmToolStripMenuItem.PerformClick())
        Assert.Contains("/1/Enable/", File.ReadAllText(ConfigPath("Devices.dat")))
    End Sub

    <Fact>
    Sub AlarmLog_Acknowledge_SavesYes()
        ' One log line with %-separated fields, the last being the acknowledge flag "No".
        Reset(history:="1%Door%Door open%1/1/2026%...%No%" + vbCrLf)
        Run(Sub()
                Dim m = Forms.Main
                m.Show()
                m.TabControl1.SelectedTab = m.TabPage2
                m.ListView2.Items(0).Selected = True
                m.AckAlarmToolStripMenuItem.PerformClick()
                Assert.Equal("Yes", m.ListView2.Items(0).SubItems(5).Text)
            End Sub)
        ' Acknowledging rewrites the whole log file with the flag set to Yes.
        Assert.Equal("1%Door%Door open%1/1/2026%...%Yes%", File.ReadAllText(ConfigPath("history_alarm.dat")).Trim())
    End Sub

    <Fact>
    Sub OutSourceAlarm_ShowsInTheActiveListAndFlashesTheIndicator()
        Reset(SITE, DEVICE)
        Dim source = Path.Combine(Path.GetTempPath(), "alarm-source.txt")
        Settings.AlarmPath = source
        Run(Sub()
                Forms.Main.Show()
                ' Muting before the alarm arrives shows that the indicator still blinks while
                ' muted.
                Forms.Main.Cbutton2.PerformClick()
                Assert.True(Forms.Main.mute)
            End Sub)
        File.WriteAllText(source, "Door%10.0.0.5%High temperature%42%1/1/2026%trap%Critical" + vbLf)
        Assert.True(WaitFor(Function() Forms.Main.ListView3.Items.Count = 1, 15))
        ' The source file is deleted once it has been read.
        Assert.False(File.Exists(source))
        Run(Sub()
                Assert.Equal("High temperature", Forms.Main.ListView3.Items(0).SubItems(3).Text)
                ' Column 9 of the matching device becomes "1" while an out-source alarm is active
                ' on it.
                Assert.Equal("1", Forms.FrmDevices.ListView1.Items(0).SubItems(9).Text)
            End Sub)
        ' The blink is checked in two steps: first hidden with the text "ALARM", then visible
        ' again.
        Assert.True(WaitFor(Function() Forms.Main.Cbutton1.Text = "ALARM" AndAlso Not Forms.Main.Cbutton1.Visible, 5))
        Assert.True(WaitFor(Function() Forms.Main.Cbutton1.Visible, 5))
    End Sub
End Class
