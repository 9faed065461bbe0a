''' <summary>
''' Drives the settings, sites, devices, priority and operator forms through their buttons on the UI
''' thread. Each test checks both the state left in Main and the Config file that was written. Every
''' test starts from Reset. Several set a form's default instance to Nothing and show it again,
''' which makes a new form that loads its file afresh and proves the saved text reads back the same.
''' </summary>
Public Class FormsTests
    <Fact>
    Sub Setting_SavesAndAppliesTheAlarmSourcePath()
        Reset()
        Run(Sub()
                Forms.Main.Show()
                Dim f = Forms.FrmSetting
                f.Show()
                ' FrmSetting_Load numbers ports from slot 1, so the pointer ends one past the port
                ' count and stays 1 on a machine with no ports.
                Assert.Equal(IO.Ports.SerialPort.GetPortNames().Length + 1, Forms.Main.poiter_numcom)
                f.TextBox1.Text = "/tmp/alarm-source.txt"
                f.Button1.PerformClick()
                Assert.Equal("/tmp/alarm-source.txt", Settings.AlarmPath)
                ' Button1 copies AlarmPath into Main.path_source_alarm as well as saving it, so
                ' the new path applies without a restart.
                Assert.Equal("/tmp/alarm-source.txt", Forms.Main.path_source_alarm)
            End Sub)
    End Sub

    <Fact>
    Sub Sites_AddDisableEnable_SavedAndReloaded()
        Reset()
        Run(Sub()
                Forms.Main.Show()
                Dim f = Forms.Frm_Sites
                f.Show()
                ' Only "9" is added without a message box; "9.5" and "300" each raise one box, and
                ' the single row checked below shows neither was added.
                For Each id In {"9.5", "300", "9"}
                    f.TextBox1.Text = "Site B"
                    f.TextBox2.Text = id
                    f.ComboBox3.Text = "Enable"
                    f.TextBox3.Text = "kho"
                    Assert.Equal(If(id = "9", 0, 1), MessageBoxesOf(Sub() f.Button1.PerformClick()))
                Next
                Assert.Equal(1, f.ListView1.Items.Count)
                f.ListView1.Items(0).Selected = True
                ' Deleting the only site drops Max_sites to 0.
                f.XóaToolStripMenuItem.PerformClick()
                Assert.Equal(0, Forms.Main.Max_sites)
                ' This menu item rebuilds Main's site list from the rows, giving Max_sites 1 with
                ' id 9 in slot 0.
                f.ChỉnhSửaToolStripMenuItem.PerformClick()
                Assert.Equal(1, Forms.Main.Max_sites)
                Assert.Equal(9, Forms.Main.list_sites(0))
                ' Assigning Nothing disposes the default instance, so the next access builds a new
                ' form that reads Sites.dat again.
                Forms.Frm_Sites = Nothing
                Forms.Frm_Sites.Show()
                Assert.Equal("Site B", Forms.Frm_Sites.get_site_name(9))
            End Sub)
        ' One line per site: serial, name, id, state and last field, each ended by a slash.
        Assert.Equal("1/Site B/9/Enable/kho/", File.ReadAllText(ConfigPath("Sites.dat")).Trim())
    End Sub

    <Fact>
    Sub Devices_Add_SavedAndShownAsIcon()
        Reset(SITE)
        Run(Sub()
                Forms.Main.Show()
                Dim f = Forms.FrmDevices
                f.Show()
                f.TextBox1.Text = "Door"
                f.ComboBox1.Text = "Site A"
                f.ComboBox2.Text = "1"
                f.ComboBox3.Text = "Enable"
                f.ComboBox4.Text = "AC"
                f.TextBox3.Text = "Door open"
                f.Button1.PerformClick()
                Assert.Equal("Door", Forms.Main.ListView1.Items(0).Text)
                ' A device added while the program runs takes alarms from the next board answer.
                Forms.Main.inputdata(0) = 7
                Forms.Main.inputbutton(1) = 1
                refreshalarm.update_alarm()
                Assert.Equal("Alarm Active", f.ListView1.Items(0).SubItems(5).Text)
            End Sub)
        ' The saved row has the same ten slash-ended fields as the DEVICE line in Ui.
        Assert.Equal("1/Door/Site A/1/Enable/Disconnected/0/AC/Door open/0/", File.ReadAllText(ConfigPath("Devices.dat")).Trim())
    End Sub

    <Fact>
    Sub Devices_Add_RefusesATakenPortOrNameAndNoPort_KeepsSlashesOutOfTheFile()
        ' Site A already holds Door on port 1, and Site B is free.
        Reset(SITE + "2/Site B/8/Enable/kho/" + vbCrLf, DEVICE)
        Run(Sub()
                Forms.Main.Show()
                Dim f = Forms.FrmDevices
                f.Show()
                Dim add = Function(name As String, site As String, port As String)
                              f.TextBox1.Text = name
                              f.ComboBox1.Text = site
                              ' IndexOf returns -1 for a port not in the list, which clears the
                              ' selection and is how the "no port" case is made.
                              f.ComboBox2.SelectedIndex = f.ComboBox2.Items.IndexOf(port)
                              f.TextBox3.Text = "open"
                              Return MessageBoxesOf(Sub() f.Button1.PerformClick())
                          End Function
                ' A taken port, a taken name and a missing port are each refused with one box, so
                ' the count stays at 1.
                Assert.Equal(1, add("Window", "Site A", "1"))
                Assert.Equal(1, add("Door", "Site B", "2"))
                Assert.Equal(1, add("Window", "Site A", ""))
                Assert.Equal(1, f.ListView1.Items.Count)
                ' The slashes are stripped before saving, so "A/C" is accepted; after the reload
                ' its site column still reads Site B, which shows the fields did not shift.
                Assert.Equal(0, add("A/C", "Site B", "1"))
                Forms.FrmDevices = Nothing
                Forms.FrmDevices.Show()
                Assert.Equal("Site B", Forms.FrmDevices.ListView1.Items(1).SubItems(2).Text)
            End Sub)
    End Sub

    <Fact>
    Sub Priority_Add_SavedAndReloaded()
        Reset()
        Run(Sub()
                Dim f = Forms.PriorityAlarmTable
                f.Show()
                f.TextBox1.Text = "5"
                f.TextBox2.Text = "2/3/"
                f.Button1.PerformClick()
                Forms.PriorityAlarmTable = Nothing
                Forms.PriorityAlarmTable.Show()
                ' The priority text keeps its slashes through save and reload.
                Assert.Equal("2/3/", Forms.PriorityAlarmTable.ListView1.Items(0).SubItems(2).Text)
            End Sub)
    End Sub

    <Fact>
    Sub Operator_Add_FillsTheSmsNumbersAndReloads()
        Reset(operators:="1/Op A/0901/" + vbCrLf)
        Run(Sub()
                Forms.Main.Show()
                ' Main's numbers are already filled from Operators.dat before FrmOperator is
                ' opened in this test.
                Assert.Equal("0901", Forms.Main.list_mobile_number(0))
                Assert.Equal(0, Forms.Main.Number_of_mobile)
                Dim f = Forms.FrmOperator
                f.Show()
                f.TextBox1.Text = "Op B"
                f.TextBox2.Text = "0902"
                f.Button1.PerformClick()
                Assert.Equal("0902", Forms.Main.list_mobile_number(1))
                ' Number_of_mobile is the last index, so two operators give 1.
                Assert.Equal(1, Forms.Main.Number_of_mobile)
            End Sub)
        ' Trim removes the CRLF that save_operators writes after the last row.
        Assert.Equal("1/Op A/0901/" + vbCrLf + "2/Op B/0902/", File.ReadAllText(ConfigPath("Operators.dat")).Trim())
    End Sub
End Class
