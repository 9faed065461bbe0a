/*
 * Runs xUnit facts against an in-memory SmsGateway on a free loopback port, with account
 * demo/secret and balance 10. xUnit builds a new class instance per fact, so the constructor and
 * Dispose give each test its own gateway with no jobs and a full balance. The Send and Schedule
 * helpers fill the client's long argument list with defaults. Facts compare the strings the client
 * returns with the gateway's answer formats and read gateway.Balance and gateway.Sent directly.
 */
using System;
using System.Net;
using System.Net.Sockets;
using Xunit;

// Each test points the client at its own gateway stand-in (stubs/Gateway) on 127.0.0.1.
public class SmsProTests : IDisposable
{
    readonly SmsGateway gateway;
    readonly SmsPro.SmsPro sms;

    public SmsProTests()
    {
        // Binding to port 0 lets the OS choose a free port; the probe is stopped again so the
        // gateway's HttpListener can bind that port.
        var probe = new TcpListener(IPAddress.Loopback, 0);
        probe.Start();
        int port = ((IPEndPoint)probe.LocalEndpoint).Port;
        probe.Stop();
        gateway = new SmsGateway(port, "demo", "secret", 10);
        gateway.Start();
        sms = new SmsPro.SmsPro { setServer = "127.0.0.1", setPort = port };
    }

    public void Dispose() => gateway.Stop();

    string Send(string message, string date = "", string sender = "ALARMPro", string number = "0901", string login = "demo") =>
        sms.SendMessage(login, "secret", number, message, sender, date, "utf-8", "", "", "", "");

    /// <summary>
    /// Strips the prefix of a scheduled-send answer, so "OK: job_id=1" yields "1" for the job
    /// calls.
    /// </summary>
    string Schedule() => Send("Daily report", "2027-01-01 08:00").Substring("OK: job_id=".Length);

    [Fact]
    public void SendMessage_SendsAndLowersTheBalance()
    {
        Assert.StartsWith("OK: message_id=", Send("Door open"));
        // One immediate send takes one unit from the starting balance of 10.
        Assert.Equal(9, gateway.Balance);
        Assert.Equal("ERROR: invalid login", Send("Door open", login: "other"));
    }

    [Fact]
    public void GetBalance_AnswersTheAccountBalance() =>
        Assert.Equal("BALANCE: 10", sms.getBalance("demo", "secret"));

    [Fact]
    public void GetScheduleJobs_ListsAScheduledMessage()
    {
        var job = Schedule();
        Assert.Equal("job_id=" + job + ";delivery_date=2027-01-01 08:00;messages=1", sms.getScheduleJobs("demo", "secret"));
        // A scheduled send is only stored as a job, so the balance stays at 10.
        Assert.Equal(10, gateway.Balance);
    }

    [Fact]
    public void ChangeScheduleDate_MovesTheJob()
    {
        var job = Schedule();
        Assert.Equal("OK: job " + job + " moved to 2027-02-01 09:30", sms.changeScheduleDate("demo", "secret", job, "2027-02-01 09:30"));
        Assert.Contains("delivery_date=2027-02-01 09:30", sms.getScheduleJobs("demo", "secret"));
    }

    [Fact]
    public void GetScheduleJobMessages_GivesTheJobsMessages() =>
        Assert.Equal("0901;ALARMPro;Daily report", sms.getScheduleJobMessages("demo", "secret", Schedule()));

    [Fact]
    public void CancelScheduleJob_RemovesTheJob()
    {
        var job = Schedule();
        Assert.Equal("OK: job " + job + " cancelled", sms.cancelScheduleJob("demo", "secret", job));
        Assert.Equal("NO JOBS", sms.getScheduleJobs("demo", "secret"));
        // After the cancel, the gateway no longer holds the id and answers with its unknown-job
        // error.
        Assert.Equal("ERROR: unknown job", sms.cancelScheduleJob("demo", "secret", job));
    }

    [Fact]
    public void Message_WithSpacesPunctuationAndLineBreak_ArrivesAsWritten()
    {
        const string text = "Alarm: Door #1 open (50% & rising)!\nCheck: a+b=c? [yes] {now} ~/'\"";
        Send(text, sender: "Kho A-B");
        // Checks that the punctuation, quotes and line break arrive at the gateway unchanged in
        // both text and sender.
        Assert.Equal(text, gateway.Sent[0].Text);
        Assert.Equal("Kho A-B", gateway.Sent[0].From);
    }

    [Fact]
    public void EmptyOrInvalidArguments_AreAnsweredWithoutAsking()
    {
        // None of these expected texts is an answer the gateway defines, so they come from the
        // client. The getScheduleJobs text spells "password" in lowercase.
        Assert.Equal("Invalid Username or Password", Send("x", login: ""));
        Assert.Equal("Invalid Username or password", sms.getScheduleJobs("", "secret"));
        Assert.Equal("Invalid Username or Password", sms.getBalance("demo", ""));
        Assert.Equal("Invalid Sender Name", Send("x", sender: ""));
        Assert.Equal("Invalid Sender Name", Send("x", sender: "ALARMPro-V20"));
        Assert.Equal("Empty Message Not Allowed", Send(""));
        Assert.Equal("Empty Mobile Number not allowed", Send("x", number: ""));
        Assert.Equal("Invalid Job ID", sms.cancelScheduleJob("demo", "secret", ""));
        Assert.Equal("Invalid Job ID", sms.getScheduleJobMessages("demo", "secret", ""));
        Assert.Equal("Invalid Job ID", sms.changeScheduleDate("demo", "secret", "", "2027-01-01"));
        // No job exists here, so the gateway would answer "ERROR: unknown job"; the expected text
        // shows the empty date is rejected by the client.
        Assert.Equal("Invalid Delivery Date", sms.changeScheduleDate("demo", "secret", "1", ""));
        // No immediate message reached the gateway during any of these calls.
        Assert.Empty(gateway.Sent);
    }
}
