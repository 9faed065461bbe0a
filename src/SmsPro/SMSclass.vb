Namespace SMSPro
Public Class SMSclass
    ''' <summary>
    ''' Sends one SMS through the GSM modem on Main.SMSPort in text mode and adds a row to the SMS
    ''' log tab (Main.ListView4) with the modem's reply, or the error, as status.
    ''' </summary>
    Shared Sub send_sms(ByVal content As String, ByVal number As String)
        Dim status As String
        Try
            If Main.SMSPort.IsOpen = False Then
                Main.modemPort = My.Settings.modemport
                Main.modemSpeed = My.Settings.modemspeed
                With Main.SMSPort
                    .PortName = Main.modemPort
                    .BaudRate = Main.modemSpeed
                    .Parity = IO.Ports.Parity.None
                    .DataBits = 8
                    .StopBits = IO.Ports.StopBits.One
                    .Handshake = IO.Ports.Handshake.None
                    .NewLine = vbCrLf
                End With
                Main.SMSPort.Open()
            End If
            Main.SMSPort.DiscardInBuffer()
            Main.SMSPort.Write("AT+CMGF=1" + vbCr)
            read_reply("OK")
            Main.SMSPort.Write("AT+CMGS=""" + number + """" + vbCr)
            read_reply(">")
            Main.SMSPort.Write(content + Chr(26))
            ' A ListView cell shows nothing under Mono when its text holds line breaks.
            status = String.Join(" ", read_reply("OK").Split(New Char() {vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries))
        Catch ex As Exception
            status = ex.Message
        End Try
        Dim myitem As ListViewItem = Main.ListView4.Items.Add((Main.ListView4.Items.Count + 1).ToString)
        myitem.SubItems.Add(Date.Now.ToString)
        myitem.SubItems.Add(number)
        myitem.SubItems.Add(status)
    End Sub

    ''' <summary>
    ''' Collects the modem's reply until it holds the expected text or "ERROR", or 10 s pass.
    ''' </summary>
    Private Shared Function read_reply(ByVal expected As String) As String
        Dim reply As String = ""
        Dim limit As Date = Date.Now.AddSeconds(10)
        Do Until reply.Contains(expected) Or reply.Contains("ERROR") Or Date.Now > limit
            Threading.Thread.Sleep(50)
            reply &= Main.SMSPort.ReadExisting()
        Loop
        Return reply
    End Function
End Class
End Namespace
