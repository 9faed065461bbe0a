// Stand-in for the HTTP SMS gateway that src/SmsPro/SmsPro.cs talks to (a real one can't be had).
// It listens on http://127.0.0.1:PORT/ and keeps one account (login, password, balance) and its
// scheduled jobs in memory. Start: dotnet run --project stubs/Gateway -- PORT LOGIN PASSWORD BALANCE
// Paths and the answers it defines (plain text):
//   /http/send_sms_http.php  login_name, login_password, msg, mobile_number, from, [delivery_date],
//       [dlr], charset. Without delivery_date it sends: "OK: message_id=N balance=B" (one unit a
//       message, "ERROR: insufficient balance" at 0); with one it schedules: "OK: job_id=N".
//   /http/sch_tasks_http.php  action=0: one line a job "job_id=N;delivery_date=D;messages=K", or
//       "NO JOBS"; action=1: "BALANCE: B".
//   /http/sch_tasks_job_http.php  job_id and action=0: one line a message "mobile_number;from;msg";
//       action=1: "OK: job N cancelled"; action=2 with sch_date: "OK: job N moved to D".
//   A wrong login gives "ERROR: invalid login", an unknown job "ERROR: unknown job", a missing
//   parameter "ERROR: missing NAME", an unknown path or action "ERROR: unknown request".
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading;

public class SmsGateway
{
    public class Message { public string Number, From, Text; }
    public class Job { public int Id; public string DeliveryDate; public List<Message> Messages = new List<Message>(); }

    public readonly List<Message> Sent = new List<Message>();
    public readonly Dictionary<int, Job> Jobs = new Dictionary<int, Job>();
    public int Balance;
    readonly string login, password;
    readonly HttpListener listener = new HttpListener();
    int nextId = 1;

    public SmsGateway(int port, string login, string password, int balance)
    {
        this.login = login;
        this.password = password;
        Balance = balance;
        listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
    }

    public void Start()
    {
        listener.Start();
        new Thread(() =>
        {
            while (listener.IsListening)
            {
                HttpListenerContext context;
                try { context = listener.GetContext(); } catch (HttpListenerException) { return; } catch (ObjectDisposedException) { return; }
                string answer;
                lock (this) answer = Answer(context.Request.Url.AbsolutePath, context.Request.QueryString);
                var body = Encoding.UTF8.GetBytes(answer);
                context.Response.ContentType = "text/plain; charset=utf-8";
                context.Response.OutputStream.Write(body, 0, body.Length);
                context.Response.Close();
            }
        }) { IsBackground = true }.Start();
    }

    public void Stop() => listener.Close();

    string Answer(string path, NameValueCollection q)
    {
        if (q["login_name"] != login || q["login_password"] != password) return "ERROR: invalid login";
        string Missing(params string[] names) => names.Where(n => string.IsNullOrEmpty(q[n])).Select(n => "ERROR: missing " + n).FirstOrDefault();
        switch (path)
        {
            case "/http/send_sms_http.php":
                {
                    var missing = Missing("msg", "mobile_number", "from");
                    if (missing != null) return missing;
                    var message = new Message { Number = q["mobile_number"], From = q["from"], Text = q["msg"] };
                    if (!string.IsNullOrEmpty(q["delivery_date"]))
                    {
                        var job = new Job { Id = nextId++, DeliveryDate = q["delivery_date"] };
                        job.Messages.Add(message);
                        Jobs[job.Id] = job;
                        return "OK: job_id=" + job.Id;
                    }
                    if (Balance <= 0) return "ERROR: insufficient balance";
                    Balance--;
                    Sent.Add(message);
                    return "OK: message_id=" + nextId++ + " balance=" + Balance;
                }
            case "/http/sch_tasks_http.php":
                if (q["action"] == "0")
                    return Jobs.Count == 0 ? "NO JOBS" : string.Join("\n", Jobs.Values.Select(j => "job_id=" + j.Id + ";delivery_date=" + j.DeliveryDate + ";messages=" + j.Messages.Count));
                if (q["action"] == "1") return "BALANCE: " + Balance;
                break;
            case "/http/sch_tasks_job_http.php":
                {
                    if (!int.TryParse(q["job_id"], out var id) || !Jobs.TryGetValue(id, out var job)) return "ERROR: unknown job";
                    if (q["action"] == "0") return string.Join("\n", job.Messages.Select(m => m.Number + ";" + m.From + ";" + m.Text));
                    if (q["action"] == "1") { Jobs.Remove(id); return "OK: job " + id + " cancelled"; }
                    if (q["action"] == "2")
                    {
                        var missing = Missing("sch_date");
                        if (missing != null) return missing;
                        job.DeliveryDate = q["sch_date"];
                        return "OK: job " + id + " moved to " + job.DeliveryDate;
                    }
                    break;
                }
        }
        return "ERROR: unknown request";
    }

    static void Main(string[] args)
    {
        if (args.Length != 4) { Console.Error.WriteLine("usage: Gateway PORT LOGIN PASSWORD BALANCE"); return; }
        var gateway = new SmsGateway(int.Parse(args[0]), args[1], args[2], int.Parse(args[3]));
        gateway.Start();
        Console.WriteLine("SMS gateway stand-in on http://127.0.0.1:" + args[0] + "/");
        Thread.Sleep(Timeout.Infinite);
    }
}
