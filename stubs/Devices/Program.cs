// Stand-ins for the two devices on the program's serial ports; socat runs one on the device end
// of each pty pair (stubs/start-devices.sh), reading the line on stdin and answering on stdout.
//   board STATEFILE: the RS485 alarm boards. For each poll 0xAA, id, 0x77 it reads STATEFILE (one
//     line per board: "id input button", decimal bytes) and answers id, 204, button, input for a
//     board it serves; an id it does not serve gets no answer. Input k is bit 8-k; 0 is an alarm.
//   modem OUTBOX: a GSM modem in text mode. AT commands get OK; AT+CMGS="number" gets the "> "
//     prompt, the text up to Ctrl-Z is appended to OUTBOX as "number<TAB>text", then +CMGS: n, OK.
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;

static class Devices
{
    static readonly Stream input = Console.OpenStandardInput();
    static readonly Stream output = Console.OpenStandardOutput();

    static void Main(string[] args)
    {
        if (args.Length == 2 && args[0] == "board") Board(args[1]);
        else if (args.Length == 2 && args[0] == "modem") Modem(args[1]);
        else Console.Error.WriteLine("usage: Devices board STATEFILE | Devices modem OUTBOX");
    }

    static void Send(byte[] data)
    {
        output.Write(data, 0, data.Length);
        output.Flush();
    }

    static void Board(string stateFile)
    {
        var frame = new List<int>();
        int b;
        while ((b = input.ReadByte()) >= 0)
        {
            frame.Add(b);
            if (frame[0] != 0xAA) { frame.Clear(); continue; }
            if (frame.Count < 3) continue;
            if (frame[2] == 0x77)
            {
                foreach (var line in File.Exists(stateFile) ? File.ReadAllLines(stateFile) : new string[0])
                {
                    var f = line.Split((char[])null, StringSplitOptions.RemoveEmptyEntries);
                    if (f.Length == 3 && int.Parse(f[0]) == frame[1])
                    {
                        Send(new[] { (byte)frame[1], (byte)204, byte.Parse(f[2]), byte.Parse(f[1]) });
                        break;
                    }
                }
            }
            frame.Clear();
        }
    }

    static void Modem(string outbox)
    {
        var text = new StringBuilder();
        string number = null;
        int sent = 0, b;
        while ((b = input.ReadByte()) >= 0)
        {
            if (number != null)
            {
                if (b != 26) { text.Append((char)b); continue; }
                File.AppendAllText(outbox, number + "\t" + text + "\n");
                Send(Encoding.ASCII.GetBytes("\r\n+CMGS: " + (++sent) + "\r\n\r\nOK\r\n"));
                number = null;
                text.Clear();
            }
            else if (b == '\r')
            {
                var command = text.ToString().Trim();
                text.Clear();
                if (command.StartsWith("AT+CMGS=\""))
                {
                    number = command.Substring(9).TrimEnd('"');
                    Send(Encoding.ASCII.GetBytes("\r\n> "));
                }
                else if (command.StartsWith("AT"))
                    Send(Encoding.ASCII.GetBytes("\r\nOK\r\n"));
            }
            else if (b != '\n') text.Append((char)b);
        }
    }
}
