Namespace SMSPro
Public Class FrmSetting

    ''' <summary>
    ''' Lists the machine's serial ports in Main.list_comport(1 ..), which serial1_port_init
    ''' searches up to poiter_numcom - 1, then shows the saved settings.
    ''' </summary>
    Private Sub FrmSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Main.poiter_numcom = 1
        For Each strPort As String In IO.Ports.SerialPort.GetPortNames()
            Main.list_comport(Main.poiter_numcom) = strPort
            Main.poiter_numcom += 1
            ComboBox1.Items.Add(strPort)
            ComboBox3.Items.Add(strPort)
        Next
        ComboBox1.Text = My.Settings.rs485port
        ComboBox2.Text = My.Settings.rs485speed
        CheckBox1.Checked = My.Settings.master
        TextBox1.Text = My.Settings.AlarmPath
        ComboBox3.Text = My.Settings.modemport
        ComboBox4.Text = My.Settings.modemspeed
    End Sub

    ''' <summary>
    ''' Saves the settings and reopens SerialPort1 so the new port takes effect at once.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Settings.rs485port = ComboBox1.Text
        My.Settings.rs485speed = ComboBox2.Text
        My.Settings.master = CheckBox1.Checked
        My.Settings.AlarmPath = TextBox1.Text
        My.Settings.modemport = ComboBox3.Text
        My.Settings.modemspeed = ComboBox4.Text
        My.Settings.Save()
        Main.path_source_alarm = My.Settings.AlarmPath
        Main.serial1_port_init()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
End Namespace
