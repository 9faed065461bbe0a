// Calls each of the client's six methods against a gateway on 127.0.0.1 (the stand-in in
// stubs/Gateway). Usage: dotnet run --project examples/SmsProExample -- PORT LOGIN PASSWORD
using System;

var sms = new SmsPro.SmsPro { setServer = "127.0.0.1", setPort = int.Parse(args[0]) };
string login = args[1], password = args[2];
Console.WriteLine("SendMessage:           " + sms.SendMessage(login, password, "0901234567", "Alarm Active: Door open", "ALARMPro", "", "utf-8", "", "", "", ""));
Console.WriteLine("getBalance:            " + sms.getBalance(login, password));
var job = sms.SendMessage(login, password, "0901234567", "Daily report", "ALARMPro", "2027-01-01 08:00", "utf-8", "", "", "", "");
Console.WriteLine("SendMessage (later):   " + job);
// The job id is the text after the first '='; for an answer "OK: job_id=3" it is "3". If the
// answer has no '=', IndexOf gives -1 and the whole answer is used.
var jobId = job.Substring(job.IndexOf('=') + 1);
Console.WriteLine("getScheduleJobs:       " + sms.getScheduleJobs(login, password));
Console.WriteLine("changeScheduleDate:    " + sms.changeScheduleDate(login, password, jobId, "2027-01-02 08:00"));
Console.WriteLine("getScheduleJobMessages: " + sms.getScheduleJobMessages(login, password, jobId));
Console.WriteLine("cancelScheduleJob:     " + sms.cancelScheduleJob(login, password, jobId));
Console.WriteLine("getScheduleJobs:       " + sms.getScheduleJobs(login, password));
