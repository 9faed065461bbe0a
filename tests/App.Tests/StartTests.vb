''' <summary>
''' Checks that showing Main loads sites, devices and the alarm log from the Config files. Checks
''' that exit_program saves the log and the devices and then ends the message loop. Checks that each
''' menu item opens its form. The exit test sets loopContext.MainForm first, because the loop only
''' ends with its main form, which is how Main runs in the program.
''' </summary>
Public Class StartTests
    <Fact>
    Sub Start_LoadsSitesDevicesAndAlarmLog()
        ' The log row here has end "..." and flag "No"; the test expects it shown yellow.
        Reset(SITE, DEVICE, "1%Door%Door open%1/1/2026%...%No%" + vbCrLf)
        Run(Sub()
                Dim m = Forms.Main
                m.Show()
                Assert.Equal("ALARMPro V2.0", m.Text)
                Assert.Equal("Door", m.ListView1.Items(0).Text)
                Assert.Equal("Door open", m.ListView2.Items(0).SubItems(2).Text)
                Assert.Equal(Color.Yellow, m.ListView2.Items(0).BackColor)
            End Sub)
    End Sub

    ''' <summary>
    ''' The steps after the confirmation, with Main the loop's main form and FrmDevices open as
    ''' Main_Load leaves it.
    ''' </summary>
    <Fact>
    Sub Exit_SavesTheAlarmLogAndDevicesAndEndsTheProgram()
        Reset(SITE, DEVICE)
        Run(Sub()
                Forms.Main.Show()
                loopContext.MainForm = Forms.Main
                ' The text holds a %, which is also the field separator; the file check at the end
                ' expects it written unchanged.
                Forms.Main.add_alarm_log("Door", "Humidity 80%", "1/1/2026", "...")
                Forms.FrmDevices.ListView1.Items(0).SubItems(4).Text = "Disable"
                Forms.Main.exit_program()
            End Sub)
        ' exit_program must end the message loop, so the loop thread is expected to finish within
        ' 5 s.
        Assert.True(MessageLoopEnds(5))
        Assert.Equal("1%Door%Humidity 80%1/1/2026%...%No%", File.ReadAllText(ConfigPath("history_alarm.dat")).Trim())
        Assert.Contains("/1/Disable/", File.ReadAllText(ConfigPath("Devices.dat")))
    End Sub

    <Fact>
    Sub Menus_OpenEachForm_AboutShowsNameAndCloses()
        Reset()
        Run(Sub()
                Dim m = Forms.Main
                m.Show()
                m.SettingToolStripMenuItem.PerformClick()
                Assert.True(Forms.FrmSetting.Visible)
                m.NodeManagerToolStripMenuItem.PerformClick()
                Assert.True(Forms.Frm_Sites.Visible)
                m.AlarmDefiniToolStripMenuItem.PerformClick()
                Assert.True(Forms.FrmDevices.Visible)
                m.PriorityAlarmTableToolStripMenuItem1.PerformClick()
                Assert.True(Forms.PriorityAlarmTable.Visible)
                m.OparatorManagerToolStripMenuItem.PerformClick()
                Assert.True(Forms.FrmOperator.Visible)
                m.AboutToolStripMenuItem.PerformClick()
                Dim a = Forms.about
                Assert.True(a.Visible)
                Assert.Equal("ALARMPro V2.0", a.Label1.Text)
                ' Button1 closes the about form, which disposes it because it was shown without a
                ' modal loop.
                a.Button1.PerformClick()
                Assert.True(a.IsDisposed)
            End Sub)
    End Sub
End Class
