''' <summary>
''' Board polling and SMS alerts over the device stand-ins (stubs/start-devices.sh): the boards on
''' /dev/ttyUSB0, the modem on /dev/ttyUSB1. The tests run with LD_PRELOAD=ptyioctl.so.
''' </summary>
Public Class DeviceTests
    <Fact>
    Sub Polling_BoardInputAtZero_RaisesTheAlarm()
        Reset(SITE, DEVICE)
        File.WriteAllText(DevicePath("board-state.txt"), "7 127 255" + vbLf)
        Settings.rs485port = "/dev/ttyUSB0"
        Settings.rs485speed = "9600"
        Run(Sub()
                ' Start does nothing unless running under Mono and not yet started; without it
                ' DataReceived never fires and the board answers are never handled.
                SMSPro.SerialPump.Start()
                Forms.Main.Show()
                Assert.True(Forms.Main.SerialPort1.IsOpen)
            End Sub)
        Assert.True(WaitFor(Function() Forms.FrmDevices.ListView1.Items(0).SubItems(5).Text = "Alarm Active", 15))
        Run(Sub()
                Assert.Equal("Door", Forms.Main.ListView2.Items(0).SubItems(1).Text)
                Assert.StartsWith("Alarm Active: Door_Door open", Forms.Main.sms_alarm_content(0))
            End Sub)
        File.WriteAllText(DevicePath("board-state.txt"), "7 255 255" + vbLf)
        Assert.True(WaitFor(Function() Forms.FrmDevices.ListView1.Items(0).SubItems(5).Text = "Normal", 15))
    End Sub

    <Fact>
    Sub Sms_QueuedText_ReachesEachOperatorThroughTheModem()
        ' With a single operator, each queued text goes to one number only.
        Reset(operators:="1/Op/0901/" + vbCrLf)
        File.WriteAllText(DevicePath("outbox.txt"), "")
        Settings.modemport = "/dev/ttyUSB1"
        Settings.modemspeed = "9600"
        Run(Sub()
                Forms.Main.Show()
                ' The last slot before the queue wraps, where refreshalarm wraps its pointer, then slot 0.
                Forms.Main.sms_poiter_alarm_sended = 19998
                Forms.Main.sms_alarm_content(19998) = "Alarm Active: Door_Door open"
                Forms.Main.sms_alarm_content(0) = "Cleared: Door_Door open"
                ' Two texts are queued, so two SMS log rows are expected below.
                Forms.Main.SMS_counter = 2
            End Sub)
        Assert.True(WaitFor(Function() Forms.Main.ListView4.Items.Count = 2, 30))
        ' The outbox line order shows that slot 19998 was sent before slot 0, each as number, tab,
        ' text.
        Assert.Equal("0901" + vbTab + "Alarm Active: Door_Door open" + vbLf + "0901" + vbTab + "Cleared: Door_Door open", File.ReadAllText(DevicePath("outbox.txt")).Trim())
        Run(Sub()
                Assert.Equal("0901", Forms.Main.ListView4.Items(0).SubItems(2).Text)
                ' send_sms joins the modem reply into one line, so the status reads "+CMGS: n OK"
                ' with no line breaks.
                Assert.Matches("^\+CMGS: [0-9]+ OK$", Forms.Main.ListView4.Items(0).SubItems(3).Text)
            End Sub)
    End Sub
End Class
