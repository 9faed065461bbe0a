' Applies one scan of board inputs to the device list on FrmDevices and raises or clears alarms
' from it. For the site named by inputdata(0), an input change sets the device's status column
' and, for a named device, queues an SMS text in Main's ring buffer and logs it. Devices on boards
' that timed out are then marked not connected, and the general alarm flag is recomputed from the
' final statuses. The input arrays are zeroed at the end, so each call needs fresh input.
Namespace SMSPro
Public Class refreshalarm
    Shared Sub update_alarm()
        Dim logtime, sitename, devicename, alarmname As String
        Dim dev_port, sitenumber As Integer
        Dim sitename_inlistview As String
        Dim temp_status As String
        logtime = CType(Date.Now, String)
        sitename = Frm_Sites.get_site_name(Main.inputdata(0))
        ' Showing and hiding once creates the form's handle, which runs its Load handler before
        ' its lists are read.
        If Frm_Sites.IsHandleCreated = False Then
            Frm_Sites.Show()
            Frm_Sites.Hide()
        End If

        If FrmDevices.IsHandleCreated = False Then
            FrmDevices.Show()
            FrmDevices.Hide()
        End If

        For i = 0 To FrmDevices.ListView1.Items.Count - 1
            If FrmDevices.ListView1.Items(i).SubItems(2).Text = sitename Then
                dev_port = FrmDevices.ListView1.Items(i).SubItems(3).Text
                temp_status = FrmDevices.ListView1.Items(i).SubItems(5).Text

                ' Ports outside 1 to num_of_input_board are skipped; index 0 of inputdata is the
                ' site lookup value, not a port.
                If (dev_port > 0 And dev_port <= Main.num_of_input_board) Then
                    ' Input 0 is the active level: it raises the alarm only from clear or not
                    ' connected, so a held alarm is reported once.
                    If ((temp_status = Main.alarm_clr Or temp_status = Main.not_connect) And (Main.inputdata(dev_port) = 0)) Then
                        FrmDevices.ListView1.Items(i).SubItems(5).Text = Main.alarm_act

                        devicename = FrmDevices.get_device_name(sitename, dev_port)
                        alarmname = FrmDevices.get_alarm_name(sitename, dev_port)
                        If devicename <> "" Then
                            Main.sms_alarm_content(Main.sms_poiter_alarm_add) = "Alarm Active: " + devicename + "_" + alarmname + " " + logtime
                            Main.SMS_counter += 1
                            Main.sms_poiter_alarm_add += 1
                            ' The SMS text buffer is a ring of slots 0 to 19998; the write pointer
                            ' wraps to 0 after 19998.
                            If (Main.sms_poiter_alarm_add < 19999) = False Then
                                Main.sms_poiter_alarm_add = 0
                            End If
                            Main.add_alarm_log(devicename, alarmname, logtime, "...")
                        End If

                    Else
                        ' Input 1 clears; from not connected this logs the clear but sends no SMS,
                        ' which needs a prior active state. Example: from clear, input 0 gives an
                        ' Active SMS, then input 1 gives a Cleared SMS.
                        If ((temp_status = Main.alarm_act Or temp_status = Main.not_connect) And (Main.inputdata(dev_port) = 1)) Then
                            FrmDevices.ListView1.Items(i).SubItems(5).Text = Main.alarm_clr

                            devicename = FrmDevices.get_device_name(sitename, dev_port)
                            alarmname = FrmDevices.get_alarm_name(sitename, dev_port)
                            If devicename <> "" Then
                                Main.log_alarm_clear(devicename, logtime)
                                If temp_status = Main.alarm_act Then
                                    Main.sms_alarm_content(Main.sms_poiter_alarm_add) = "Cleared: " + devicename + "_" + alarmname + " " + logtime
                                    Main.SMS_counter += 1
                                    Main.sms_poiter_alarm_add += 1
                                    If (Main.sms_poiter_alarm_add < 19999) = False Then
                                        Main.sms_poiter_alarm_add = 0
                                    End If
                                End If
                            End If
                        End If

                    End If
                    ' Column 6 holds the inverse of the button input.
                    If Main.inputbutton(dev_port) = 0 Then
                        FrmDevices.ListView1.Items(i).SubItems(6).Text = "1"
                    Else
                        FrmDevices.ListView1.Items(i).SubItems(6).Text = "0"
                    End If
                End If
            End If
        Next i

        For i = 0 To FrmDevices.ListView1.Items.Count - 1
            sitename_inlistview = FrmDevices.ListView1.Items(i).SubItems(2).Text
            ' A site that is no longer in the list reads as board 0, which no site may have, so its
            ' devices time out as for a board that does not answer.
            sitenumber = Val(Frm_Sites.get_site_ID(sitename_inlistview))
            ' Runs after the input pass, so a timed-out board ends as not connected even if just
            ' raised; its next 0 raises and sends again.
            If Main.timeout_xboard(sitenumber) = 0 Then
                FrmDevices.ListView1.Items(i).SubItems(5).Text = Main.not_connect
            End If
        Next

        Main.general_alarm = False
        For i = 0 To FrmDevices.ListView1.Items.Count - 1
            ' Only enabled devices that are active with column 6 at "0" set the general alarm.
            If FrmDevices.ListView1.Items(i).SubItems(5).Text = Main.alarm_act And FrmDevices.ListView1.Items(i).SubItems(6).Text = "0" And FrmDevices.ListView1.Items(i).SubItems(4).Text = "Enable" Then
                Main.general_alarm = True
            End If
        Next i

        ' Clears indices 0 up to num_of_input_board minus 1, including the site value at index 0.
        Array.Clear(Main.inputbutton, 0, Main.num_of_input_board)
        Array.Clear(Main.inputdata, 0, Main.num_of_input_board)
    End Sub
End Class
End Namespace
