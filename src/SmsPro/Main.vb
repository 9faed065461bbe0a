' Runs the main window of an alarm monitor that collects device states from RS485 boards and from
' an alarm file, and shows them as icons, an active-alarm list and a history list. In master mode
' Timer2 polls one board per second with a three-byte request. SerialPort1_DataReceived unpacks
' each four-byte reply into inputdata and inputbutton and refreshes that board's slot in
' timeout_xboard, which Timer1 counts down. Timer1 also reads and deletes the alarm file: raised
' traps enter ListView3, and cleared ones move to the ListView2 history with a stop time. SmsTimer
' sends each queued text in sms_alarm_content to each recipient, one recipient per tick. Icons,
' grouping and the banner read FrmDevices.ListView1 by row index, so that form must be loaded,
' which Main_Load forces, and its rows must match ListView1's icons in order.
Namespace SMSPro
Public Class Main
    Dim running As Boolean = False
    Public modemPort As String
    Public modemSpeed As String

    Public rs485Port As String
    Public rs485Speed As String
    ''' <summary>
    ''' serial1_port_init only looks at indices 1 through poiter_numcom - 1, so slot 0 is never
    ''' compared; with the starting value 1 the loop does not run and the port is not opened.
    ''' </summary>
    Public list_comport(100) As String
    Public poiter_numcom As Integer = 1
    ''' <summary>
    ''' Nothing in this class sets it back to False, so once one call of serial1_port_init finds a
    ''' match, later calls configure the port even if the new name is not in the list.
    ''' </summary>
    Public check_comporrt As Boolean = False
    Public mask_enable As Boolean = True

    Public path_source_alarm As String
    Public updated_outsource_alarm As Boolean = True
    Public general_alarm As Boolean
    Public general_outsource_alarm As Boolean
    Public mute As Boolean
    Public display_type As String


    Structure alarm_trap
        Dim device_name As String
        Dim device_ip As String
        Dim alarm_content As String
        Dim id_alarm As String
        Dim start_time As String
        Dim alarm_source As String
        Dim alarm_level As String
    End Structure
    Public trap_alarm As alarm_trap
    ''' <summary>
    ''' Rebuilt from scratch by scan_alarm_active: slots 0 to count_alarm_source_active - 1 hold the
    ''' node names of ListView3's rows, and the rest are empty strings; 501 slots in all.
    ''' </summary>
    Public Outsource_alarm_active(500) As String
    Public count_alarm_source_active As Integer
    Public new_file_alarm As Boolean = False

    Public full_data As Boolean

    Public Const num_of_input_board As Integer = 12
    ''' <summary>
    ''' Indices 0 to 12 exist: slot 0 receives the board id and slots 1 to 8 receive one bit each
    ''' from the last accepted reply; slots 9 to 12 are not written here.
    ''' </summary>
    Public inputbutton(num_of_input_board) As Integer
    Public inputdata(num_of_input_board) As Integer

    Public list_sites(50) As Integer
    Public Max_sites As Integer = 0
    Public site_poiter As Integer = 0

    Public Const alarm_act As String = "Alarm Active"
    Public Const alarm_clr As String = "Normal"
    Public Const not_connect As String = "Disconnected"
    Public Const rempte_loop As String = "1"
    Public Const not_rempte_loop As String = "0"
    ''' <summary>
    ''' Indexed by the board id byte of a reply, so every value 0 to 255 has a slot. A reply resets
    ''' its slot to timeout_value and each Timer1 tick lowers it by one, stopping at 0.
    ''' </summary>
    Public timeout_xboard(255) As Integer
    ''' <summary>
    ''' Counted in Timer1 ticks; at the 8000 ms interval Timer1 settles on, 5 ticks is 40 seconds
    ''' without a reply before a slot reaches 0.
    ''' </summary>
    Public Const timeout_value = 5


    Public Const MAX_NUMBER_SMS As Integer = 20000
    Public Const MAX_NUMBER_MOBILE As Integer = 16
    ''' <summary>
    ''' Ring of queued texts read by SmsTimer_Tick at sms_poiter_alarm_sended. SMS_counter holds how
    ''' many are still pending, and the tick only works while it is above 0.
    ''' </summary>
    Public sms_alarm_content(MAX_NUMBER_SMS) As String
    Public list_mobile_number(MAX_NUMBER_MOBILE) As String
    Public sms_poiter_alarm_add As Integer = 0
    Public sms_poiter_alarm_sended As Integer = 0
    Public mobile_number_poiter As Integer = 0
    Public USSD_flag As Boolean = False
    Public USSD_DataInCom As String
    Public circle_loop_send As Boolean = False
    ''' <summary>
    ''' True means the next SmsTimer tick takes a new text from the queue; False means the current
    ''' text is still being sent through the recipient list.
    ''' </summary>
    Public end_of_number As Boolean = True
    ''' <summary>
    ''' SmsTimer_Tick finishes a text only when mobile_number_poiter exceeds this value, so slots 0
    ''' to Number_of_mobile are visited. With 2, three ticks are spent on slots 0, 1 and 2. It must
    ''' stay at or below MAX_NUMBER_MOBILE (16), or the lookup runs past list_mobile_number.
    ''' </summary>
    Public Number_of_mobile As Integer = 0

    Public SMS_content As String
    Public SMS_counter As Integer = 0
    Public SMS_send_count As Integer = 0

    Public cout_array_incomming As Integer
    Public cout_array_read As Integer

    Public ngaythangnam As String

    ''' <summary>
    ''' These paths are appended to Application.StartupPath with plain concatenation, which is why
    ''' each one starts with a backslash.
    ''' </summary>
    Public path_Sites As String = "\Config\Sites.dat"
    Public path_Devices As String = "\Config\Devices.dat"
    Public path_alarm_log As String = "\Config\history_alarm.dat"
    Public path_mibfiles As String = "\Mib files\DHCX_emerson.mib"
    Public devicesData(10000) As Integer
    Public icon_type As String


    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim result As DialogResult
        result = MessageBox.Show("Bạn có đồng ý thóat ứng dụng?", "Thông báo", MessageBoxButtons.OKCancel)
        If result = Windows.Forms.DialogResult.Cancel Then
        ElseIf result = Windows.Forms.DialogResult.OK Then
            System.Windows.Forms.Application.Exit()
        End If
    End Sub


    Private Sub SettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmSetting.Show()
    End Sub
    Public Sub serial1_port_init()
        ' The stored speed is a string, and the BaudRate assignment below relies on VB's implicit
        ' conversion to a number.
        rs485Port = My.Settings.rs485port
        rs485Speed = My.Settings.rs485speed
        Try
            ' The port is closed before any property is set because PortName cannot be changed on
            ' an open SerialPort; this lets the method be called again after the settings change.
            Me.SerialPort1.Close()
        Catch ex As Exception
            MessageBox.Show(ex.GetBaseException.ToString)
        End Try
        ' The configured port is used only if it appears among the names gathered in list_comport.
        For num_com = 1 To poiter_numcom - 1
            If (rs485Port = Me.list_comport(num_com)) Then
                check_comporrt = True
            End If
        Next
        If check_comporrt = True Then
            With SerialPort1
                ' first sets the portname from the variable
                .PortName = rs485Port
                ' then sets the rest of the variables used to fons the serial port
                .BaudRate = rs485Speed
                .Parity = IO.Ports.Parity.None
                .DataBits = 8
                .StopBits = IO.Ports.StopBits.One
                .Handshake = IO.Ports.Handshake.None
                ' RTS high is the resting level; send_data and send_request pull it low only while
                ' they write and then raise it again.
                .DtrEnable = True
                .RtsEnable = True
                '' then sets the receive buffer and the send buffer
                .ReadBufferSize = 64
                .WriteBufferSize = 64
                ' and finally the newline string
                .NewLine = vbCrLf
            End With
            Try
                ' Open failures, such as a port taken by another program, are shown in a message
                ' box and leave the port closed. The send methods check IsOpen and then do
                ' nothing.
                Me.SerialPort1.Open()
            Catch ex As Exception
                MessageBox.Show(ex.GetBaseException.ToString)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the configured name is among the system's port names; if no name matches,
    ''' the function returns the default False.
    ''' </summary>
    Private Function PortCheck() As Boolean
        For Each strPort As String In IO.Ports.SerialPort.GetPortNames()
            If strPort = rs485Port Then
                PortCheck = True
                Exit For
            End If
        Next
    End Function

    Private Sub ExitToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dim result As DialogResult
        result = MessageBox.Show("Bạn có đồng ý thóat ứng dụng?", "Thông báo", MessageBoxButtons.OKCancel)
        If result = Windows.Forms.DialogResult.Cancel Then
        ElseIf result = Windows.Forms.DialogResult.OK Then
            exit_program()
        End If
    End Sub

    ''' <summary>
    ''' Saves the history first, because Application.Exit does not write it. FrmDevices is closed
    ''' (it saves the devices) while Main still stands, because Mono's Application.Exit closes
    ''' Main before it raises FrmDevices' FormClosing.
    ''' </summary>
    Public Sub exit_program()
        saveAlarm_log()
        FrmDevices.Close()
        System.Windows.Forms.Application.Exit()
    End Sub

    Private Sub SettingToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingToolStripMenuItem.Click
        FrmSetting.Show()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        about.Show()

    End Sub
    Public Sub load_icon_list()
        ' doc thong tin node o Devices vao Listview1 (chuyen qua dang Icon)
        Using _reader As New System.IO.StreamReader(Application.StartupPath + path_Devices)
            Dim count As Integer = 0
            ListView1.Clear()
            Dim temp_str As String = ""
            While Not _reader.EndOfStream
                temp_str = _reader.ReadLine()
                Dim rData() = temp_str.Split("/")
                If Not rData(2) Is Nothing Then
                    ListView1.Items.Add(rData(1))
                    ListView1.Items.Item(count).ImageIndex = 0
                    count = count + 1
                End If
            End While
        End Using
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrmDevices.Show()

    End Sub

    Private Sub HuongDanSuDungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HuongDanSuDungToolStripMenuItem.Click
    End Sub

    Private Sub AddNumberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNumberToolStripMenuItem.Click
        ' An empty display_type is neither "type" nor anything sapxep checks, so every icon is put
        ' in the "Other" group.
        display_type = ""
        sapxep()
    End Sub

    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    Private Sub XemThôngTinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XemThôngTinToolStripMenuItem.Click
        MessageBox.Show(ListView1.SelectedItems(0).Text)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick ages every board's reply counter by one, so a slot at 0 means that board has
        ' not answered for timeout_value ticks.
        Dim i As Integer
        For i = 0 To 255
            If timeout_xboard(i) > 0 Then timeout_xboard(i) -= 1
            If timeout_xboard(i) < 0 Then timeout_xboard(i) = 0
        Next
        ' Alarm file processing happens here as well as at load, so traps written while the
        ' program runs are picked up within one tick.
        If Not path_source_alarm Is Nothing Then
            readAlarmSource(path_source_alarm)
        End If
        ' readAlarmSource raises the flag after processing a file; the history rows it may have
        ' added are renumbered once here, and the flag is cleared first.
        If new_file_alarm Then
            new_file_alarm = False
            auto_serials_log()
        End If
        ' The first tick comes after the 5000 ms set in Main_Load; from then on ticks are 8000 ms
        ' apart.
        Timer1.Interval = 8000
    End Sub
    Private Sub reset_alarm_icon()
        ' Every device row is marked Disconnected with column 6 at "0". Boards 0 to 254 get a full
        ' timeout, so they are treated as recently heard until the countdown runs out; slot 255
        ' keeps its value.
        ListView1.LargeImageList = general_devices
        Dim k As Integer
        For k = 0 To FrmDevices.ListView1.Items.Count - 1
            FrmDevices.ListView1.Items.Item(k).SubItems.Item(5).Text = not_connect
            FrmDevices.ListView1.Items.Item(k).SubItems.Item(6).Text = "0"
        Next
        For i = 0 To 254
            timeout_xboard(i) = timeout_value
        Next
    End Sub
    Private Sub refesh_alarm_icon()
        ' The checks below run in order and each later match overwrites the image, so the last one
        ' wins. Disconnected with column 9 at "0" beats Disable, which beats column 6 at "1",
        ' which beats an active alarm or column 9 at "1", which beats normal. A row matching none
        ' keeps its previous image.
        ListView1.LargeImageList = general_devices
        Dim k As Integer
        For k = 0 To FrmDevices.ListView1.Items.Count - 1

            ' Led icons use images 0 to 4. For example, a row with "Alarm Active" in column 5 and
            ' "Disable" in column 4 ends on image 4.
            If (icon_type = "led") Then
                If FrmDevices.ListView1.Items(k).SubItems.Item(5).Text = alarm_clr And FrmDevices.ListView1.Items(k).SubItems.Item(9).Text = "0" Then ListView1.Items.Item(k).ImageIndex = 1
                If FrmDevices.ListView1.Items.Item(k).SubItems.Item(5).Text = alarm_act Or FrmDevices.ListView1.Items(k).SubItems.Item(9).Text = "1" Then ListView1.Items.Item(k).ImageIndex = 2
                If FrmDevices.ListView1.Items.Item(k).SubItems.Item(6).Text = "1" Then ListView1.Items.Item(k).ImageIndex = 3
                If FrmDevices.ListView1.Items.Item(k).SubItems.Item(4).Text = "Disable" Then ListView1.Items.Item(k).ImageIndex = 4
                If FrmDevices.ListView1.Items.Item(k).SubItems.Item(5).Text = not_connect And FrmDevices.ListView1.Items(k).SubItems.Item(9).Text = "0" Then ListView1.Items.Item(k).ImageIndex = 0
            End If

            ' Cube icons use the same five states shifted by five, images 5 to 9 of
            ' general_devices.
            If (icon_type = "cube") Then
                If FrmDevices.ListView1.Items(k).SubItems.Item(5).Text = alarm_clr And FrmDevices.ListView1.Items(k).SubItems.Item(9).Text = "0" Then ListView1.Items.Item(k).ImageIndex = 6
                If FrmDevices.ListView1.Items.Item(k).SubItems.Item(5).Text = alarm_act Or FrmDevices.ListView1.Items(k).SubItems.Item(9).Text = "1" Then ListView1.Items.Item(k).ImageIndex = 7
                If FrmDevices.ListView1.Items.Item(k).SubItems.Item(6).Text = "1" Then ListView1.Items.Item(k).ImageIndex = 8
                If FrmDevices.ListView1.Items.Item(k).SubItems.Item(4).Text = "Disable" Then ListView1.Items.Item(k).ImageIndex = 9
                If FrmDevices.ListView1.Items.Item(k).SubItems.Item(5).Text = not_connect And FrmDevices.ListView1.Items(k).SubItems.Item(9).Text = "0" Then ListView1.Items.Item(k).ImageIndex = 5
            End If


        Next
    End Sub

    Private Sub NodeManagerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NodeManagerToolStripMenuItem.Click
        Frm_Sites.Show()
    End Sub

    Private Sub OparatorManagerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OparatorManagerToolStripMenuItem.Click
        FrmOperator.Show()
    End Sub


    Private Sub PriorityAlarmTableToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PriorityAlarmTableToolStripMenuItem1.Click
        PriorityAlarmTable.Show()
    End Sub

    Private Sub AlarmDefiniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlarmDefiniToolStripMenuItem.Click
        FrmDevices.Show()
    End Sub


    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' SerialPort raises DataReceived on a worker thread, and the handler reads whatever bytes
        ' have arrived so far into a buffer sized to them.
        Dim x As Integer = SerialPort1.BytesToRead
        Dim InComingBuffer(x - 1) As Byte
        Dim i As Integer
        Try
            SerialPort1.Read(InComingBuffer, 0, x)
            ' Only a four-byte frame whose byte 1 is one of these two values is accepted; anything
            ' else, including a reply split over two events, is discarded along with the rest of
            ' the input buffer.
            If (InComingBuffer.Length = 4) AndAlso ((InComingBuffer(1) = 204) Or (InComingBuffer(1) = 187)) Then

                ' Bit i of byte 3 goes to slot 8 - i, so slot 1 holds the most significant bit.
                ' For example, byte 3 = 129 (bits 7 and 0) sets slots 1 and 8 to 1 and the rest to
                ' 0.
                For i = 0 To 7
                    inputdata(8 - i) = (InComingBuffer(3) >> i And 1)
                Next
                For i = 0 To 7
                    inputbutton(8 - i) = (InComingBuffer(2) >> i And 1)
                Next
                inputbutton(0) = InComingBuffer(0)
                inputdata(0) = InComingBuffer(0)
                ' Byte 0 is the board id; storing timeout_value marks that board as heard from for
                ' the next timeout_value Timer1 ticks.
                timeout_xboard(InComingBuffer(0)) = timeout_value
            Else
                SerialPort1.DiscardInBuffer()
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

    End Sub
    Public Sub send_data(ByVal com_data As String)

        If SerialPort1.IsOpen = True Then
            ' RTS is held low for the duration of the write and raised back to its resting level
            ' afterwards. Unlike send_request, there is no pause on either side.
            SerialPort1.RtsEnable = False  'Bat cho phep phat
            SerialPort1.Write(com_data)
            SerialPort1.RtsEnable = True
        End If

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' The timer is stopped while the tick runs, because the tick sleeps and plays sound; it is
        ' restarted at the end with a 1000 ms interval.
        Timer2.Enabled = False

        Dim myboardid As Integer
        Dim master As Boolean
        master = My.Settings.master
        refreshalarm.update_alarm()
        refesh_alarm_icon()
        ' While any alarm is active, the banner's visibility is flipped each one-second tick, so
        ' it blinks with a two-second period. The sound is replayed each tick unless muted.
        If general_alarm Or general_outsource_alarm Then
            Cbutton1.BackgroundImage = My.Resources.alarmimages
            Cbutton1.Text = "ALARM"
            If Me.mute = False Then
                Try
                    ' Playback failures such as a missing sound file are ignored so the polling
                    ' below still runs.
                    My.Computer.Audio.Play(Application.StartupPath + "\sound\Radio Interruption-SoundBible.com-1434341263.wav")
                Catch ex As Exception

                End Try
            Else
                My.Computer.Audio.Stop()
            End If

            If Cbutton1.Visible = True Then
                Cbutton1.Visible = False
            Else
                Cbutton1.Visible = True
            End If
        Else
            Cbutton1.BackgroundImage = My.Resources.Green_normal
            Cbutton1.Text = "NORMAL"
            Cbutton1.Visible = True
            My.Computer.Audio.Stop()
        End If
        If (master = True) Then
            ' One board is polled per tick, round-robin through list_sites(0) to
            ' list_sites(Max_sites - 1). With Max_sites = 3 the pointer goes 0, 1, 2, 0, and with
            ' Max_sites = 0 it stays at 0.
            myboardid = list_sites(Me.site_poiter)
            send_request(myboardid)
            ' Blocks the UI thread for 100 ms after each request before the pointer moves on.
            System.Threading.Thread.Sleep(100)
            If Me.site_poiter < Max_sites - 1 Then
                Me.site_poiter = Me.site_poiter + 1
            Else
                Me.site_poiter = 0
            End If


        End If
        Timer2.Interval = 1000
        Timer2.Enabled = True
    End Sub

    Private Sub ToolStripStatusLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel1.Click

    End Sub

    Private Sub Cbutton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cbutton1.Click

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If Cbutton1.Visible = True Then Cbutton1.Visible = False Else Cbutton1.Visible = True
    End Sub


    Private Sub Cbutton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cbutton2.Click
        ' Timer2 reads mute on its next tick, so the sound stops within one second of muting.
        If Me.mute = False Then
            Cbutton2.BackgroundImage = My.Resources.speaker_mute
            Me.mute = True
        Else
            Cbutton2.BackgroundImage = My.Resources.speaker
            Me.mute = False
        End If

    End Sub

    Private Sub Main_MaximumSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MaximumSizeChanged

    End Sub

    Private Sub Main_MaximizedBoundsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MaximizedBoundsChanged

    End Sub

    Private Sub Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The splitter and button width are forced back to 120 on every resize, so the left panel
        ' keeps a fixed width.
        SplitContainer1.SplitterDistance = 120
        Button1.Width = 120
    End Sub

    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cout_array_incomming = 0
        cout_array_read = 0
        full_data = False
        general_alarm = False
        count_alarm_source_active = 0
        TabControl1.Dock = DockStyle.Fill
        ' Each secondary form is shown and hidden at once so its Load handler runs. Main then
        ' reads FrmDevices.ListView1 in reset_alarm_icon and sapxep, so FrmDevices must be loaded
        ' first.
        FrmDevices.Show()
        FrmDevices.Hide()

        Frm_Sites.Show()
        Frm_Sites.Hide()
        FrmOperator.Show()
        FrmOperator.Hide()
        FrmSetting.Show()
        FrmSetting.Hide()


        TabPage3.Hide()
        ' The icons must exist before reset_alarm_icon and sapxep, which index ListView1 by row.
        ' The history is loaded before it is renumbered.
        load_icon_list()
        loadAlarm_log()
        auto_serials_log()
        reset_alarm_icon()
        Me.sapxep()
        Cbutton2.BackgroundImage = My.Resources.speaker
        path_source_alarm = My.Settings.AlarmPath
        Timer1.Interval = 5000
        Timer1.Enabled = True
        ClientSize = New Size(800, 400)

        CenterToScreen()

        ListView1.Location = New Point(20, 20)
        ListView1.Size = New Size(760, 360)
        SplitContainer1.SplitterDistance = 120
        Button1.Width = 120
        Button1.Visible = False
        If Not path_source_alarm Is Nothing Then
            ' Processes any pending alarm file now instead of waiting for the first Timer1 tick.
            readAlarmSource(path_source_alarm)
        End If
        serial1_port_init()
        ' Set after port setup; until then refesh_alarm_icon would match neither icon set.
        icon_type = "led"

    End Sub
    Private Sub send_request(ByVal boarid As Integer)
        ' The request is three bytes: a fixed start byte, the board id, and a fixed end byte. The
        ' id must fit in a byte (0 to 255), or the Byte assignment throws.
        Dim request(2) As Byte
        If SerialPort1.IsOpen = True Then
            request(0) = &HAA
            request(1) = boarid
            request(2) = &H77
            SerialPort1.RtsEnable = False  'Bat cho phep phat
            ' The 5 ms pauses surround the write while RTS is low, giving the line time to switch
            ' before and after the bytes go out.
            Threading.Thread.Sleep(5)
            SerialPort1.Write(request, 0, request.Length)
            Threading.Thread.Sleep(5)
            SerialPort1.RtsEnable = True
        End If
    End Sub
    Public Sub saveAlarm_log()
        ' The history file is overwritten, not appended. Each row is written as its text followed
        ' by every subitem from index 1, each ending in "%", for example "1%NodeA%Low
        ' battery%start%stop%No%".
        Dim _writter As New System.IO.StreamWriter(Application.StartupPath + path_alarm_log)
        Dim i As Integer
        Dim j As Integer
        For i = 0 To ListView2.Items.Count - 1
            _writter.Write(ListView2.Items(i).Text + "%")
            For j = 1 To ListView2.Items(i).SubItems.Count - 1
                _writter.Write(ListView2.Items(i).SubItems(j).Text + "%")
            Next
            _writter.Write(vbNewLine)
        Next
        _writter.Close()
    End Sub
    Private Sub loadAlarm_log()
        ' StreamReader throws if the history file does not exist, and Main_Load calls this method
        ' without a guard.
        Dim _reader As New System.IO.StreamReader(Application.StartupPath + path_alarm_log)

        Dim temp_str As String = ""
        Dim rData() As String


        Dim count As Integer = 0
        While Not _reader.EndOfStream
            temp_str = _reader.ReadLine()
            ' Because every saved field ends in "%", Split yields one trailing empty part. For
            ' "3%N%A%s%e%No%" there are 7 parts, and parts 1 to 5 become subitems.
            rData = temp_str.Split("%")
            Dim myItem As New ListViewItem(rData(0))
            ' The stored number in part 0 is replaced with the running count, so rows are
            ' renumbered from 1 on load.
            myItem.Text = (count + 1).ToString
            count = count + 1
            Dim j As Integer
            For j = 1 To rData.Count - 2
                myItem.SubItems.Add(rData(j))
            Next
            Me.ListView2.Items.AddRange(New ListViewItem() {myItem})
        End While
        _reader.Close()
        listv_color()
    End Sub
    Private Sub auto_log_serials()
        Dim i As Integer
        For i = 0 To Me.ListView2.Items.Count - 1

            ' Renumbers the history rows from 1 in list order, the same as auto_serials_log.
            Me.ListView2.Items(i).SubItems(0).Text = (i + 1).ToString

        Next

    End Sub
    ''' <summary>
    ''' Column layout: 0 series, 1 node, 2 alarm name, 3 start, 4 stop, 5 acknowledged ("No" when
    ''' added). Commas are stripped because the TXT export uses commas as separators, and "%" from
    ''' the alarm name, the SMS text that may hold one, because the history file uses it.
    ''' </summary>
    Public Function add_alarm_log(ByVal ten_device As String, ByVal Ten_canhbao As String, ByVal start_time As String, ByVal stop_time As String)
        Dim series As Integer
        Dim myitem As New ListViewItem

        ' The series number is provisional; auto_serials_log renumbers the whole list after
        ' deletions.
        series = Me.ListView2.Items.Count + 1

        myitem = Me.ListView2.Items.Add(series.ToString, 0)

        myitem.SubItems.Add(ten_device.Replace(",", ""))
        myitem.SubItems.Add(Ten_canhbao.Replace(",", "").Replace("%", ""))
        myitem.SubItems.Add(start_time.Replace(",", ""))
        myitem.SubItems.Add(stop_time.Replace(",", ""))
        myitem.SubItems.Add("No")
        ' listv_color colours a row yellow only while its stop column reads "..."; this file
        ' always supplies a real stop time.
        listv_color()
    End Function
    Public Function log_alarm_clear(ByVal node_clear As String, ByVal time_clear As String)
        ' Every history row of that node gets the new stop time, including rows that were already
        ' closed.
        For i = 0 To Me.ListView2.Items.Count - 1
            If Me.ListView2.Items(i).SubItems(1).Text = node_clear Then
                Me.ListView2.Items(i).SubItems(4).Text = time_clear
            End If
        Next
        listv_color()

    End Function

    Private Sub ClearLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearLogToolStripMenuItem.Click
        Dim result As DialogResult
        result = MessageBox.Show("Bạn có đồng ý xóa bỏ không?", "Thông báo", MessageBoxButtons.OKCancel)
        If result = Windows.Forms.DialogResult.Cancel Then
        ElseIf result = Windows.Forms.DialogResult.OK Then
            Try
                ' With nothing selected, SelectedItems(0) throws and is ignored. Either way, even
                ' after Cancel, the list is renumbered and the file rewritten.
                ListView2.Items.Remove(ListView2.SelectedItems(0))
            Catch ex As Exception
            End Try

        End If
        auto_serials_log()
        saveAlarm_log()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub listv_color()
        ' Each row needs at least six subitems, since columns 4 and 5 are read. Unacknowledged
        ' rows ("No") are shown in bold.
        For i = 0 To ListView2.Items.Count - 1
            If ListView2.Items(i).SubItems(4).Text = "..." Then
                ListView2.Items(i).BackColor = Color.Yellow
            Else
                ListView2.Items(i).BackColor = Color.LightGreen
            End If
            If ListView2.Items(i).SubItems(5).Text = "No" Then
                ListView2.Items(i).Font = New Font("Arial", 12, FontStyle.Bold)
            Else
                ListView2.Items(i).Font = New Font("Arial", 12, FontStyle.Regular)
            End If
        Next
    End Sub
    Private Sub auto_serials_log()
        Dim i As Integer
        For i = 0 To ListView2.Items.Count - 1
            ListView2.Items(i).SubItems(0).Text = (i + 1).ToString
        Next
    End Sub
    Private Sub SmsTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmsTimer.Tick
        ' One message goes out per tick, about every 2 seconds. With Number_of_mobile = 1, the
        ' first tick takes the text and sends to slot 0, the second sends to slot 1, and the
        ' pointer then reaches 2 and finishes the text.
        Dim phone_number As String

        SmsTimer.Enabled = False
        If Me.SMS_counter > 0 Then
            If end_of_number = True Then
                SMS_content = sms_alarm_content(sms_poiter_alarm_sended)
                sms_poiter_alarm_sended += 1
                ' Wraps where refreshalarm wraps sms_poiter_alarm_add, so slot 19999 is never read.
                If (sms_poiter_alarm_sended < 19999) = False Then
                    sms_poiter_alarm_sended = 0
                End If
                end_of_number = False
                mobile_number_poiter = 0
            End If
            ' In VB comparing a string with Nothing treats Nothing as "", so an empty queue slot
            ' skips sending.
            If SMS_content <> Nothing Then
                phone_number = Me.list_mobile_number(Me.mobile_number_poiter)
                Me.mobile_number_poiter += 1
                ' An empty recipient slot is skipped but still uses up a tick.
                If phone_number <> Nothing Then
                    SMSclass.send_sms(SMS_content, phone_number)
                End If
                If mobile_number_poiter > Me.Number_of_mobile Then
                    end_of_number = True
                    SMS_content = Nothing
                    ' The pending count drops only after the last recipient slot, so a text counts
                    ' as sent once it has gone through the whole list.
                    If (SMS_counter > 0) Then SMS_counter -= 1
                End If
            Else
            End If
        End If

        SmsTimer.Interval = 2000
        SmsTimer.Enabled = True
    End Sub

    Private Sub ClearLogAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearLogAllToolStripMenuItem.Click
        Dim result As DialogResult
        result = MessageBox.Show("Bạn có đồng ý xóa bỏ không?", "Thông báo", MessageBoxButtons.OKCancel)
        If result = Windows.Forms.DialogResult.Cancel Then
        ElseIf result = Windows.Forms.DialogResult.OK Then
            Try
                ' Only the list is cleared; the history file keeps the old rows until
                ' saveAlarm_log next runs, on exit, acknowledge or single delete.
                ListView2.Items.Clear()
            Catch ex As Exception
            End Try

        End If
    End Sub

    Private Sub SMSPort_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SMSPort.DataReceived
        If USSD_flag = True Then
            ' Only USSD replies are consumed here: the handler waits 5 seconds so the full reply
            ' can arrive, then reads it all at once. While the flag is False, incoming data is
            ' left unread by this handler.
            System.Threading.Thread.Sleep(5000)
            USSD_DataInCom = SMSPort.ReadExisting
            MessageBox.Show(USSD_DataInCom, "Thông tin tài khoản Mobile", MessageBoxButtons.OK)
            USSD_flag = False
        End If
    End Sub

    Private Sub XuấtFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XuấtFileToolStripMenuItem.Click
        SaveFileDialog1.Filter = "TXT Files (*.txt*)|*.txt"
        SaveFileDialog1.ShowDialog()
        Dim savePath As String = SaveFileDialog1.FileName
        Dim myStr As String = ""
        Dim temp_str As String = ""
        Dim header As String = ""

        ' Only columns 0 to 4 are exported, so the acknowledged column is left out, and every line
        ' ends with a trailing comma.
        For i As Integer = 0 To 4
            header &= ListView2.Columns(i).Text & ","
        Next
        myStr = header & vbNewLine
        MessageBox.Show(header)
        Try
            For i As Integer = 0 To ListView2.Items.Count - 1
                For j As Integer = 0 To 4
                    temp_str &= ListView2.Items(i).SubItems(j).Text & ","
                Next
                myStr &= temp_str & vbNewLine
                temp_str = ""
            Next
            ' Trim removes the newline after the last row.
            myStr = myStr.Trim
        Catch ex As Exception

        End Try


        Try
            ' The old file is removed before writing. Any failure, including an empty path after a
            ' cancelled dialog, is reported by the message box.
            If My.Computer.FileSystem.FileExists(savePath) Then
                My.Computer.FileSystem.DeleteFile(savePath)
            End If

            My.Computer.FileSystem.WriteAllText(savePath, myStr, False)

        Catch ex As Exception
            MsgBox(" lỗi" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "lỗi")

        End Try
    End Sub


    Private Sub InformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformationToolStripMenuItem.Click
        display_type = "type"
        sapxep()
    End Sub
    Private Sub sapxep()
        ' With "type", each icon is placed by column 7 of its FrmDevices row. A value outside the
        ' five known names leaves the icon's group unchanged. Any other display_type puts every
        ' icon in "Other".
        Dim sapxep_theo As String
        Dim i As Integer
        For i = 0 To FrmDevices.ListView1.Items.Count - 1
            If display_type = "type" Then
                sapxep_theo = FrmDevices.ListView1.Items(i).SubItems(7).Text
                If sapxep_theo = "DHCX" Then
                    ListView1.Items.Item(i).Group = ListView1.Groups("DHCX")
                End If
                If sapxep_theo = "DC" Then
                    ListView1.Items.Item(i).Group = ListView1.Groups("DC")
                End If

                If sapxep_theo = "AC" Then
                    ListView1.Items.Item(i).Group = ListView1.Groups("AC")
                End If
                If sapxep_theo = "UAC" Then
                    ListView1.Items.Item(i).Group = ListView1.Groups("UAC")
                End If
                If sapxep_theo = "Other" Then
                    ListView1.Items.Item(i).Group = ListView1.Groups("Other")
                End If
            Else
                ListView1.Items.Item(i).Group = ListView1.Groups("Other")

            End If
        Next

    End Sub

    Private Sub AckAlarmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AckAlarmToolStripMenuItem.Click
        Try
            ' Marking a row "Yes" removes its bold in listv_color. With nothing selected, the
            ' exception is ignored and the list is still recoloured and saved.
            ListView2.SelectedItems(0).SubItems(5).Text = "Yes"
        Catch ex As Exception
        End Try
        listv_color()
        saveAlarm_log()
    End Sub
    ''' <summary>
    ''' Reads the out-source alarm file written by the trap receiver: one trap a line, the seven
    ''' alarm_trap fields in order separated by "%". A trap at level alarm_clr clears that alarm,
    ''' any other raises it. The file is deleted once read, so each trap is handled once.
    ''' </summary>
    Public Sub readAlarmSource(ByVal path As String)
        ' An empty or missing path returns without touching new_file_alarm.
        If path = "" OrElse Not System.IO.File.Exists(path) Then Exit Sub
        Dim lines() As String = System.IO.File.ReadAllLines(path)
        ' The file is deleted before its lines are processed, so an error partway through does not
        ' cause the same traps to be handled again.
        System.IO.File.Delete(path)
        For Each line As String In lines
            Dim rData() As String = line.Split("%")
            ' Lines with fewer than seven fields are dropped; extra fields are ignored.
            If rData.Length >= 7 Then
                trap_alarm.device_name = rData(0)
                trap_alarm.device_ip = rData(1)
                trap_alarm.alarm_content = rData(2)
                trap_alarm.id_alarm = rData(3)
                trap_alarm.start_time = rData(4)
                trap_alarm.alarm_source = rData(5)
                trap_alarm.alarm_level = rData(6)
                If trap_alarm.alarm_level = alarm_clr Then
                    delete_alarm(trap_alarm.device_ip, trap_alarm.id_alarm)
                Else
                    add_alarm_active(0, trap_alarm.device_name, trap_alarm.device_ip, trap_alarm.alarm_content, trap_alarm.id_alarm, trap_alarm.start_time, trap_alarm.alarm_source, trap_alarm.alarm_level)
                End If
            End If
        Next
        ' Set even if no line was usable, so the next Timer1 tick renumbers the history.
        new_file_alarm = True
    End Sub
    Public Function add_alarm_active(ByVal series As Integer, ByVal DeviceName As String, ByVal device_ip As String, ByVal alarm_content As String, ByVal id_alarm As String, ByVal start_time As String, ByVal alarm_source As String, ByVal alarm_level As String)
        ' ListView3 columns are 0 serial, 1 device name, 2 ip, 3 content, 4 alarm id, 5 start, 6
        ' source and 7 level.
        Dim myitem As New ListViewItem
        Dim my_state As Boolean
        ' A trap counts as a duplicate when ip and content match an existing row, while
        ' delete_alarm matches on ip and alarm id. my_state ends True only on a match; an empty
        ' list leaves it False, so the trap is added.
        For k = 0 To ListView3.Items.Count - 1
            If ListView3.Items(k).SubItems(2).Text = device_ip And ListView3.Items(k).SubItems(3).Text = alarm_content Then
                my_state = True
                Exit For
            Else
                my_state = False

            End If
        Next
        If my_state = False Then
            'put trap to TrapInTurnedAlarm list
            myitem = Me.ListView3.Items.Add(series.ToString, 0)
            myitem.SubItems.Add(DeviceName.Replace(",", ""))
            myitem.SubItems.Add(device_ip.Replace(",", ""))
            myitem.SubItems.Add(alarm_content.Replace(",", ""))
            myitem.SubItems.Add(id_alarm.Replace(",", ""))
            myitem.SubItems.Add(start_time.Replace(",", ""))
            myitem.SubItems.Add(alarm_source.Replace(",", ""))
            myitem.SubItems.Add(alarm_level.Replace(",", ""))
        End If
        auto_serials()
        scan_alarm_active()
    End Function
    Public Function delete_alarm(ByVal device_ip As String, ByVal id_alarm As String)
        ' Only the first row with this ip and alarm id is moved to the history, using the current
        ' time as its stop time. Exit For also keeps the loop from indexing past the shortened
        ' list.
        For k = 0 To ListView3.Items.Count - 1
            If ListView3.Items.Item(k).SubItems.Item(2).Text = device_ip And ListView3.Items.Item(k).SubItems.Item(4).Text = id_alarm Then
                add_alarm_log(ListView3.Items.Item(k).SubItems.Item(1).Text, ListView3.Items.Item(k).SubItems.Item(3).Text, ListView3.Items.Item(k).SubItems.Item(5).Text, Date.Now.ToString)
                ListView3.Items.Remove(ListView3.Items.Item(k))
                Exit For
            End If

        Next
        ' Runs even if nothing matched, so FrmDevices is refreshed on every clear trap.
        scan_alarm_active()
    End Function
    Public Function normal_state(ByVal device_ip)
        Dim k As Integer = 0
        ' Removes every active alarm of the ip. k advances only when no row is removed, because a
        ' removal shifts the next row into slot k. For rows A, A, B with ip A, k stays 0 twice,
        ' then checks B and ends.
        While k < ListView3.Items.Count
            If ListView3.Items.Item(k).SubItems.Item(2).Text = device_ip Then
                add_alarm_log(ListView3.Items.Item(k).SubItems.Item(1).Text, ListView3.Items.Item(k).SubItems.Item(3).Text, ListView3.Items.Item(k).SubItems.Item(5).Text, Date.Now.ToString)
                ListView3.Items.Remove(ListView3.Items.Item(k))
            Else
                k += 1
            End If
        End While
        scan_alarm_active()
    End Function
    Private Sub auto_serials()
        Dim i As Integer = 0
        ' Renumbers rows from 1 and colours every active alarm yellow.
        For i = 0 To ListView3.Items.Count - 1
            ListView3.Items(i).SubItems(0).Text = (i + 1).ToString
            ListView3.Items(i).BackColor = Color.Yellow
        Next
    End Sub

    Private Sub DeleteAlarmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAlarmToolStripMenuItem.Click
        Dim result As DialogResult
        result = MessageBox.Show("Bạn có đồng ý xóa bỏ không?", "Thông báo", MessageBoxButtons.OKCancel)
        If result = Windows.Forms.DialogResult.Cancel Then
        ElseIf result = Windows.Forms.DialogResult.OK Then
            Try
                ' Unlike delete_alarm, this writes no history row and does not call
                ' scan_alarm_active, so Outsource_alarm_active keeps the removed node until the
                ' next add or clear.
                ListView3.Items.Remove(ListView3.SelectedItems(0))
            Catch ex As Exception
            End Try
        End If
        auto_serials()
    End Sub
    Private Sub scan_alarm_active()
        Dim i As Integer
        ' At most 501 active rows fit in Outsource_alarm_active; a longer ListView3 would index
        ' past it.
        count_alarm_source_active = 0
        For i = 0 To Me.Outsource_alarm_active.Length - 1
            Me.Outsource_alarm_active(i) = ""
        Next
        For i = 0 To ListView3.Items.Count - 1
            Me.Outsource_alarm_active(i) = ListView3.Items(i).SubItems(1).Text
            Me.count_alarm_source_active += 1
        Next
        ' FrmDevices receives the new list only through this call.
        FrmDevices.update_outsource_alarm()
    End Sub

    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        If e.Button = MouseButtons.Right Then
            ContextMenuStrip4.Show(ListView1, e.Location)
        End If

    End Sub

    Private Sub DisableAlarmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableAlarmToolStripMenuItem.Click
        set_icon_alarm_state("Disable")
    End Sub

    Private Sub EnableAlarmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableAlarmToolStripMenuItem.Click
        set_icon_alarm_state("Enable")
    End Sub

    ''' <summary>
    ''' Icons keep FrmDevices row order, so the selected icon's index is its FrmDevices row.
    ''' </summary>
    Private Sub set_icon_alarm_state(ByVal state As String)
        If ListView1.SelectedIndices.Count = 0 Then Exit Sub
        ' Column 4 is the one refesh_alarm_icon checks for "Disable"; the icon changes on the next
        ' Timer2 tick.
        FrmDevices.ListView1.Items(ListView1.SelectedIndices(0)).SubItems(4).Text = state
        ' Persists the change so it survives a restart.
        FrmDevices.saveDevice()
    End Sub

    Private Sub SắXếpTheoZoneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SắXếpTheoZoneToolStripMenuItem.Click
        ' sapxep knows only "type", so choosing "zone" puts every icon in "Other".
        display_type = "zone"
        sapxep()

    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged


    End Sub

    Private Sub SmalIconToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmalIconToolStripMenuItem.Click
        ListView1.View = View.SmallIcon
    End Sub

    Private Sub LargeIconToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargeIconToolStripMenuItem.Click
        ListView1.View = View.LargeIcon
    End Sub

    Private Sub ListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListToolStripMenuItem.Click
        ListView1.View = View.List
    End Sub

    Private Sub TileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileToolStripMenuItem.Click
        ListView1.View = View.Tile
    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub LedIconTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LedIconTypeToolStripMenuItem.Click
        ' Takes effect on the next Timer2 tick, when refesh_alarm_icon picks images 0 to 4.
        icon_type = "led"
    End Sub

    Private Sub CubeIconTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CubeIconTypeToolStripMenuItem.Click
        ' Takes effect on the next Timer2 tick, when refesh_alarm_icon picks images 5 to 9.
        icon_type = "cube"
    End Sub
End Class
End Namespace
