Namespace SMSPro
Public Class refreshalarm
    ''' <summary>
    ''' inputdata(0) carries the site and entries 1 to 12 the input states, so one call handles one
    ''' site's board update.
    ''' </summary>
    Shared Sub update_alarm()
        Dim logtime, sitename, devicename, devicename1, alarmname, alarmname1 As String
        Dim temp_inputdata_in_int16, sitenumber As Integer
        Dim sitename_inlistview As String
        Dim temp_status, temp_status2, mode As String
        Dim old_conection As Boolean
        ' Taken once so every message and log line from this pass carries the same time.
        logtime = CType(Date.Now, String)
        sitename = Frm_Sites.get_site_name(Main.inputdata(0))
        ' Show then Hide creates the handle and runs the Load handler once, so the form's data
        ' exists before it is read.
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
                ' Column 3 text is converted implicitly, and non-numeric text throws.
                temp_inputdata_in_int16 = FrmDevices.ListView1.Items(i).SubItems(3).Text
                temp_status = FrmDevices.ListView1.Items(i).SubItems(5).Text

                ' Only inputs 1 to 12 are read. Other input numbers in column 3 are ignored.
                If (temp_inputdata_in_int16 > 0 And temp_inputdata_in_int16 <= 12) Then
                    ' An input of 0 means alarm and 1 means normal. A row already at "Alarm
                    ' Active" is skipped, so each transition queues one SMS.
                    If ((temp_status = "Normal" Or temp_status = "Disconnected") And (Main.inputdata(temp_inputdata_in_int16) = 0)) Then
                        FrmDevices.ListView1.Items(i).SubItems(5).Text = "Alarm Active"

                        devicename = FrmDevices.get_device_name(sitename, temp_inputdata_in_int16)
                        alarmname = FrmDevices.get_alarm_name(sitename, temp_inputdata_in_int16)
                        ' A blank device name still changes the status but queues and logs
                        ' nothing.
                        If devicename <> "" Then
                            ' The pointer wraps to 0 on reaching 19999, so slots 0 to 19998 are
                            ' used. SMS_counter is not wrapped.
                            Main.sms_alarm_content(Main.sms_poiter_alarm_add) = "Alarm Active: " + devicename + "_" + alarmname + " " + logtime
                            Main.SMS_counter += 1
                            Main.sms_poiter_alarm_add += 1
                            If (Main.sms_poiter_alarm_add < 19999) = False Then
                                Main.sms_poiter_alarm_add = 0
                            End If
                            Main.add_alarm_log(devicename, alarmname, logtime, "...")
                        End If

                    Else
                        If ((temp_status = "Alarm Active" Or temp_status = "Disconnected") And (Main.inputdata(temp_inputdata_in_int16) = 1)) Then
                            FrmDevices.ListView1.Items(i).SubItems(5).Text = "Normal"

                            devicename1 = FrmDevices.get_device_name(sitename, temp_inputdata_in_int16)
                            alarmname1 = FrmDevices.get_alarm_name(sitename, temp_inputdata_in_int16)
                            If devicename1 <> "" Then
                                Main.log_alarm_clear(devicename1, logtime)
                                ' Recovery from "Disconnected" logs the clear but sends no SMS.
                                If temp_status = "Alarm Active" Then
                                    Main.sms_alarm_content(Main.sms_poiter_alarm_add) = "Cleared: " + devicename1 + "_" + alarmname1 + " " + logtime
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
                    If Main.inputbutton(temp_inputdata_in_int16) = 0 Then
                        FrmDevices.ListView1.Items(i).SubItems(6).Text = "1"
                    Else
                        FrmDevices.ListView1.Items(i).SubItems(6).Text = "0"
                    End If
                End If
            End If
        Next i

        ' Runs after the updates and covers every site's devices, so a timed-out site shows
        ' "Disconnected" even if it was just updated.
        For i = 0 To FrmDevices.ListView1.Items.Count - 1
            sitename_inlistview = FrmDevices.ListView1.Items(i).SubItems(2).Text
            ' A site that is no longer in the list reads as board 0, which no site may have, so its
            ' devices time out as for a board that does not answer.
            sitenumber = Val(Frm_Sites.get_site_ID(sitename_inlistview))
            If Main.timeout_xboard(sitenumber) = 0 Then
                FrmDevices.ListView1.Items(i).SubItems(5).Text = "Disconnected"
            End If
        Next

        ' Recomputed from scratch each pass. It is true only for an enabled row in "Alarm Active"
        ' whose column 6 is "0".
        Main.general_alarm = False
        For i = 0 To FrmDevices.ListView1.Items.Count - 1
            temp_status2 = FrmDevices.ListView1.Items(i).SubItems(4).Text
            If FrmDevices.ListView1.Items(i).SubItems(5).Text = "Alarm Active" And FrmDevices.ListView1.Items(i).SubItems(6).Text = "0" And temp_status2 = "Enable" Then
                Main.general_alarm = True
            End If
        Next i

        ' Clears indices 0 to 11 only, so input 12 keeps its value until overwritten.
        Array.Clear(Main.inputbutton, 0, 12)
        Array.Clear(Main.inputdata, 0, 12)
    End Sub
End Class
End Namespace
