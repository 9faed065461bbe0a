' Keeps the device table: a ListView whose rows are loaded from the slash-separated devices file
' under the startup folder and written back to it. Site names for the picker come from the sites
' file. On load the rows are read, renumbered, their out-source flag cleared and then colored.
' Every edit (add, delete, enable, disable) changes the rows and then rewrites the whole file
' through saveDevice, which also runs when the form closes. All methods share fixed column
' positions: 1 name, 2 site, 3 port, 4 enable, 5 status, 8 SMS text, 9 out-source flag. The lookup
' functions find rows by site and port or by IP, and update_outsource_alarm turns Main's active
' out-source list into per-row flags and one general flag on Main.
Imports System.Drawing.Printing
Imports System.IO

Namespace SMSPro
Public Class FrmDevices

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds a device from the form fields; the name must be neither empty nor "0". The new serial
    ''' is the row count plus one, which stays unique because auto_serials keeps column 0 numbered 1
    ''' to N. Icons are reloaded and the file is saved even when the add is refused.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim id As Integer
        Dim ten As String
        Dim sitesName As String
        Dim portId As Integer
        Dim denable As String
        ' New devices start with Main.not_connect as their status.
        Dim dStatus As String = Main.not_connect
        Dim dTypes As String
        Dim SMSnotes As String = ""
        Dim dtrun As Boolean = False
        If TextBox1.Text = "" Or TextBox1.Text = "0" Then
            MessageBox.Show(" Nhập tên thiết bị")
        Else

            id = ListView1.Items.Count + 1

            ' Compares site (column 2) and port (column 3) as typed text. A match exits the loop
            ' at once with dtrun True; otherwise dtrun ends False.
            For i = 0 To ListView1.Items.Count - 1
                If ListView1.Items(i).SubItems(2).Text = Me.ComboBox1.Text And ListView1.Items(i).SubItems(3).Text = Me.ComboBox2.Text Then
                    dtrun = True
                    MessageBox.Show(" lỗi trùng tên Port ID")
                    Exit For
                Else
                    dtrun = False
                End If
            Next

            ' Does nothing, with no message, when no site is chosen or the SMS text is empty; only
            ' a non-numeric port gets a message. IsNumeric accepts values such as "2.6", which
            ' CInt then rounds to 3.
            If dtrun = False And Me.ComboBox1.Text.Length >= 1 And TextBox3.TextLength >= 1 Then
                If IsNumeric(Me.ComboBox2.Text) Then
                    ten = Me.TextBox1.Text
                    sitesName = Me.ComboBox1.Text
                    portId = CInt(ComboBox2.Text)
                    denable = Me.ComboBox3.Text
                    dTypes = Me.ComboBox4.Text
                    SMSnotes = Me.TextBox3.Text
                    adddevice(id, ten, sitesName, portId, denable, dStatus, dTypes, SMSnotes)
                Else
                    MessageBox.Show(" phai nhap so nguyen")
                End If
            End If
            Main.load_icon_list()
            saveDevice()
        End If
    End Sub

    ''' <summary>
    ''' Rows must be loaded first, because renumbering, the flag reset and coloring all index into
    ''' the loaded rows' columns.
    ''' </summary>
    Private Sub FrmDevice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        load_devices_list()
        auto_serials()
        load_ds_site()
        reset_outsoure_alarm()
        listv_change_color()
        ListView1.FullRowSelect = True
    End Sub

    Private Sub load_ds_site()
        ' The Using block closes the file even if reading fails, and a Nothing from ReadLine ends
        ' the loop.
        Using sRead As New StreamReader(Application.StartupPath + Main.path_Sites)
            Dim sline As String = ""
            Do
                sline = sRead.ReadLine()
                If sline Is Nothing Then
                Else
                    Dim asData() As String = Split(sline, "/")
                    ' A site line with fewer than three slash-separated fields is skipped; the second
                    ' field is the name put in the list.
                    If asData.Length < 3 Then
                    Else
                        ComboBox1.Items.Add(asData(1))

                    End If
                End If
            Loop Until sline Is Nothing
        End Using
    End Sub


    Private Sub load_devices_list()
        ' Each line becomes one row. saveDevice ends every field with "/", so splitting "1/A/S/3/"
        ' gives five parts with an empty last one. Taking parts 1 to Count-2 restores exactly the
        ' subitems that were written.
        Dim sr As New StreamReader(Application.StartupPath + Main.path_Devices)
        If ComboBox3.Items.Count > 0 Then

            ComboBox3.SelectedIndex = 0 ' Hiển thị option đầu tiên là chọn đã kích hoạt.
        End If
        ' ComboBox4 must already hold items, because setting index 0 on an empty list throws.
        ComboBox4.SelectedIndex = 0
        Dim sline As String = ""
        Do While Not sr.EndOfStream
            sline = sr.ReadLine()
            Dim asData() As String = sline.Split("/"c)
            Dim lsmenu As New ListViewItem(asData(0))
            For i = 1 To asData.Count - 2
                lsmenu.SubItems.Add(asData(i))
            Next
            ListView1.Items.AddRange(New ListViewItem() {lsmenu})
        Loop
        sr.Close()
    End Sub


    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim textB As TextBox = CType(sender, TextBox)
        ' Accepts digits, control keys such as backspace, and a "." only while the text has none.
        ' And binds tighter than Or, so the dot test is one group.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = ".") And (textB.Text.IndexOf(".") < 0)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs)
        ToolTip1.Show(Me.ComboBox2.Text, Me.ComboBox2)

    End Sub

    ''' <summary>
    ''' Removes the first selected row after confirmation; with nothing selected the indexer throws
    ''' and the empty Catch swallows it. Whatever the answer, rows are renumbered, saved and the
    ''' icons reloaded.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim mybox As DialogResult
        mybox = MessageBox.Show("Bạn có đồng ý xóa bỏ không?", "Thông báo", MessageBoxButtons.OKCancel)
        If mybox = Windows.Forms.DialogResult.Cancel Then
        ElseIf mybox = Windows.Forms.DialogResult.OK Then
            Try

                ListView1.Items.Remove(ListView1.SelectedItems(0))
                auto_serials()
            Catch ex As Exception
            End Try
        End If
        auto_serials()
        saveDevice()
        Main.load_icon_list()
    End Sub

    Public Sub saveDevice()
        ' Overwrites the whole file from the list, so the file mirrors the rows shown. Each field
        ' is written followed by "/" and each row ends with CRLF, the format load_devices_list
        ' reads back.
        Dim sw As New StreamWriter(Application.StartupPath + Main.path_Devices)
        For k = 0 To ListView1.Items.Count - 1
            sw.Write(ListView1.Items(k).Text + "/")
            For v = 1 To ListView1.Items(k).SubItems.Count - 1
                sw.Write(ListView1.Items(k).SubItems(v).Text + "/")
            Next
            sw.Write(vbCrLf)
        Next
        sw.Close()
    End Sub

    ''' <summary>
    ''' Disabled rows turn yellow. An active alarm in column 5 turns the row red whatever its enable
    ''' state, because that test runs second.
    ''' </summary>
    Private Sub listv_change_color()
        For i = 0 To ListView1.Items.Count - 1

            If ListView1.Items(i).SubItems(4).Text = "Disable" Then
                ListView1.Items(i).BackColor = Color.Yellow
            Else
                ListView1.Items(i).BackColor = Color.Gainsboro
            End If

            If ListView1.Items(i).SubItems(5).Text = Main.alarm_act Then
                ListView1.Items(i).BackColor = Color.Red
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every row must have at least ten columns, or indexing column 9 throws.
    ''' </summary>
    Private Sub reset_outsoure_alarm()
        For i = 0 To ListView1.Items.Count - 1
            ListView1.Items(i).SubItems(9).Text = "0"
        Next
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Label4 shows what is left of 160 characters after the SMS text, the site name and one
        ' more character. With a 2-letter site and 20 characters of text it shows 137.
        Dim count_max = TextBox3.TextLength + ComboBox1.Text.Length
        Label4.Text = (160 - count_max - 1).ToString
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress

    End Sub

    ''' <summary>
    ''' Acts only on the first selected row and saves at once, so the state survives a restart.
    ''' </summary>
    Private Sub DisableAlarmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableAlarmToolStripMenuItem.Click
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        ListView1.SelectedItems(0).SubItems(4).Text = "Disable"
        listv_change_color()
        saveDevice()
    End Sub

    Private Sub EnableAlarmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableAlarmToolStripMenuItem.Click
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        ListView1.SelectedItems(0).SubItems(4).Text = "Enable"
        listv_change_color()
        saveDevice()
    End Sub

    Private Sub FrmAlarmdef_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        saveDevice()
    End Sub

    ''' <summary>
    ''' Paints each header steel blue with white bold text. Left-aligned headers keep the near
    ''' alignment of a new StringFormat. A new font and format are made for every header and
    ''' disposed at the end.
    ''' </summary>
    Private Sub ListView1_DrawColumnHeader(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles ListView1.DrawColumnHeader
        Dim sf As StringFormat = New StringFormat
        If e.Header.TextAlign = HorizontalAlignment.Center Then
            sf.Alignment = StringAlignment.Center

        ElseIf e.Header.TextAlign = HorizontalAlignment.Right Then
            sf.Alignment = StringAlignment.Far

        End If

        e.DrawBackground()
        e.Graphics.FillRectangle(Brushes.SteelBlue, e.Bounds)
        Dim Font As Font = New Font("Arial", 8.0, FontStyle.Bold)
        e.Graphics.DrawString(e.Header.Text, Font, Brushes.White, e.Bounds, sf)
        Font.Dispose()
        sf.Dispose()
    End Sub

    ''' <summary>
    ''' Refuses a site and port pair or a name already in the list: it beeps and returns the
    ''' function's own unset return variable without adding a row.
    ''' </summary>
    Private Function adddevice(ByVal series As Integer, ByVal DeviceName As String, ByVal Sites As String, ByVal portID As Integer, ByVal EnableDevice As String, ByVal statusDev As String, ByVal device_type As String, ByVal SMSnote As String)
        Dim lsvRow As New ListViewItem

        For Each item As ListViewItem In Me.ListView1.Items
            If item.SubItems(2).Text = Sites And item.SubItems(3).Text = portID.ToString Then
                Beep()
                MessageBox.Show("Trùng ID:")
                Return adddevice
            End If
            If item.SubItems(1).Text = DeviceName Then
                Beep()
                MessageBox.Show("Trùng Tên Node:")
                Return adddevice
            End If
        Next
        ' Column order: serial, name, site, port, enable, status, remote loop, type, SMS text,
        ' out-source flag. "/" is stripped from the typed texts because it separates the fields in
        ' Devices.dat.
        lsvRow = ListView1.Items.Add(series.ToString, 0)
        lsvRow.SubItems.Add(DeviceName.Replace(",", "").Replace("/", ""))
        lsvRow.SubItems.Add(Sites.Replace(",", ""))
        lsvRow.SubItems.Add(portID.ToString)
        lsvRow.SubItems.Add(EnableDevice.Replace(",", ""))
        lsvRow.SubItems.Add(statusDev.Replace(",", ""))
        lsvRow.SubItems.Add("0")
        lsvRow.SubItems.Add(device_type.Replace(",", ""))
        lsvRow.SubItems.Add(SMSnote.Replace(",", "").Replace("/", ""))
        lsvRow.SubItems.Add("0")
        ' The file is written here and again by Button1 after it returns.
        saveDevice()

    End Function

    ''' <summary>
    ''' Rewrites column 0 as 1 to N in display order, closing the gaps left by deletes.
    ''' </summary>
    Private Sub auto_serials()
        For i = 0 To ListView1.Items.Count - 1
            ListView1.Items(i).SubItems(0).Text = (i + 1).ToString
        Next
    End Sub

    ''' <summary>
    ''' Returns the name of the first row on the given site whose port text equals dev_port in plain
    ''' digits, so a stored "03" does not match 3. Returns "" when no row matches.
    ''' </summary>
    Function get_device_name(sitename As String, ByVal dev_port As Integer)
        For i = 0 To Me.ListView1.Items.Count - 1
            If ListView1.Items(i).SubItems(2).Text = sitename Then
                If ListView1.Items(i).SubItems(3).Text = dev_port.ToString Then
                    Return ListView1.Items(i).SubItems(1).Text
                End If
            End If
        Next i
        Return ""
    End Function

    ''' <summary>
    ''' Same site and port lookup as get_device_name, but returns the SMS text from column 8.
    ''' </summary>
    Function get_alarm_name(sitename As String, ByVal dev_port As Integer)
        For i = 0 To Me.ListView1.Items.Count - 1
            If ListView1.Items(i).SubItems(2).Text = sitename Then
                If ListView1.Items(i).SubItems(3).Text = dev_port.ToString Then
                    Return ListView1.Items(i).SubItems(8).Text
                End If
            End If
        Next i
        Return ""
    End Function
    ' get tên số thiết bị theo địa chỉ IP device
    Public Function get_device_ip(ByVal ip_device As String)
        ' Matches column 10 against the IP and returns the name of the first such row, or "". A row
        ' without column 10 (adddevice writes none) matches nothing.
        For i = 0 To Me.ListView1.Items.Count - 1
            If ListView1.Items(i).SubItems.Count > 10 AndAlso ListView1.Items(i).SubItems(10).Text = ip_device Then
                Return ListView1.Items(i).SubItems(1).Text
            End If
        Next i
        Return ""
    End Function

    ''' <summary>
    ''' Rebuilds column 9 from scratch: all rows are cleared to "0", then set to "1" where the name
    ''' equals one of Main.Outsource_alarm_active entries 0 through count_alarm_source_active
    ''' inclusive. For example, a count of 2 checks three entries.
    ''' </summary>
    Public Sub update_outsource_alarm()
        For i = 0 To ListView1.Items.Count - 1
            ListView1.Items(i).SubItems(9).Text = "0"
        Next
        For i = 0 To ListView1.Items.Count - 1
            For j = 0 To Main.count_alarm_source_active
                If ListView1.Items(i).SubItems(1).Text = Main.Outsource_alarm_active(j) Then
                    ListView1.Items(i).SubItems(9).Text = "1"
                    Exit For
                End If
            Next
        Next
        update_outsource_gen_alarm()
    End Sub

    ''' <summary>
    ''' general_outsource_alarm ends True when any row is flagged, and False when none are or the
    ''' list is empty.
    ''' </summary>
    Private Sub update_outsource_gen_alarm()
        Main.general_outsource_alarm = False
        For i = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).SubItems(9).Text = "1" Then
                Main.general_outsource_alarm = True
            End If
        Next
    End Sub
End Class
End Namespace
