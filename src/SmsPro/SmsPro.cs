/*
 * Builds GET query URLs for an SMS gateway's HTTP interface, sends each with WebRequest, and
 * returns the response body as a string. The host and port are shared instance state, set by the
 * constructor and optionally overridden through the write-only setters, so any change must be made
 * before a request method is called. Each public method first checks its required arguments
 * against the empty string and returns a plain error text, without any network call, if one fails.
 * Otherwise it appends encoded parameters to one of three endpoint paths and reads the whole reply
 * synchronously. An action number then selects the operation on the shared endpoints.
 */
using System;
using System.IO;
using System.Net;

namespace SmsPro
{
    /// <summary>
    /// SMS Pro API C# Implementation
    /// </summary>
    public class SmsPro
    {
        private String server;
        private int port;

        #region Setters and Getters
        /// <summary>
        /// Write-only properties, so callers can replace the defaults but not read them back.
        /// </summary>
        public String setServer { set { server = value; } }
        public int setPort { set { port = value; } }
        #endregion

        #region Constructor or Initializer
        /// <summary>
        /// Defaults every instance to port 80 on a fixed host, so overriding is optional.
        /// </summary>
        public SmsPro()
        {
            server = "sms.gateway.example";
            port = 80;
        }
        #endregion

        #region Encode Message
        /// <summary>
        /// Percent-encodes only a fixed set of ASCII characters and copies all others unchanged,
        /// including letters, digits, control characters other than 10 and 13, and anything above
        /// 127. For example, "Hi there!" becomes "Hi%20there%21".
        /// </summary>
        private String encode_message(String msg_val)
        {
            int max = msg_val.Length;
            int ascii;
            char char_code;
            String msg_real = "";

            for (int i = 0; i < max; i++)
            {
                char_code = msg_val[i];
                ascii = char_code;

                switch (ascii)
                {
                    // "X" gives a single hex digit for values under 16, so the literal "%0"
                    // supplies the leading zero: 10 becomes "%0A" and 13 becomes "%0D".
                    case 10:
                        msg_real = msg_real + "%0" + ascii.ToString("X");
                        break;
                    case 13:
                        msg_real = msg_real + "%0" + ascii.ToString("X");
                        break;
                    // Space and the ASCII punctuation ranges all have two-digit hex codes, so "%"
                    // plus ToString("X") is enough: 32 becomes "%20" and 127 becomes "%7F".
                    case 32:
                    case 33:
                    case 34:
                    case 35:
                    case 36:
                    case 37:
                    case 38:
                    case 39:
                    case 40:
                    case 41:
                    case 42:
                    case 43:
                    case 44:
                    case 45:
                    case 46:
                    case 47:
                    case 58:
                    case 59:
                    case 60:
                    case 61:
                    case 62:
                    case 63:
                    case 64:
                    case 91:
                    case 92:
                    case 93:
                    case 94:
                    case 95:
                    case 96:
                    case 123:
                    case 124:
                    case 125:
                    case 126:
                    case 127:
                        msg_real = msg_real + "%" + ascii.ToString("X");
                        break;
                    // Letters, digits and any other character are appended as they are.
                    default:
                        msg_real = msg_real + char_code;
                        break;
                }
            }

            return msg_real;
        }

        /// <summary>
        /// Escapes with Uri.EscapeDataString and maps null to an empty value, so a null parameter
        /// still yields "name=" rather than the text "null".
        /// </summary>
        private static String encode_param(String value)
        {
            return value == null ? "" : Uri.EscapeDataString(value);
        }
        #endregion

        #region Sending SMS
        /// <summary>
        /// Returns either a local validation message or the gateway's raw reply, both as plain
        /// strings, so a caller cannot tell them apart by type. Message, sender and delivery date
        /// go through encode_message. The other values go through encode_param.
        /// </summary>
        public string SendMessage(String login_name, String login_password, String mobile_number, String message, String msg_sender, String delivery_date, String charset, String dlr, String proxy_url, String proxyusername, String proxypass)
        {
            if (login_name == "" || login_password == "")
            {
                return ("Invalid Username or Password");
            }
            // The 11-character limit applies to the unencoded sender, so the encoded "from" value
            // may be longer, for example "A B" becomes "A%20B".
            if (msg_sender == "" || msg_sender.Length > 11)
            {
                return ("Invalid Sender Name");
            }
            if (message == "")
            {
                return ("Empty Message Not Allowed");
            }
            if (mobile_number == "")
            {
                return ("Empty Mobile Number not allowed");
            }

            // Encoding happens only after validation, so the empty and length checks see the
            // caller's original text.
            msg_sender = encode_message(msg_sender);
            message = encode_message(message);
            String url = "";
            url = "http://" + server + ":" + port + "/http/send_sms_http.php?login_name=" + encode_param(login_name);
            url = url + "&login_password=" + encode_param(login_password);
            url = url + "&msg=" + message + "&mobile_number=" + encode_param(mobile_number) + "&from=" + msg_sender;


            // The delivery date is added only when it is non-empty and, unlike the other optional
            // values, uses encode_message.
            if (delivery_date != "")
            {
                delivery_date = encode_message(delivery_date);
                url = url + "&delivery_date=" + delivery_date;
            }
            if (dlr != "")
            {
                url = url + "&dlr=" + encode_param(dlr);
            }

            // Charset is always appended. With a null or empty charset this sends "&charset=" with
            // no value.
            url = url + "&" + "charset=" + encode_param(charset);

            // An empty proxy_url sends the request directly. Any other value routes it through an
            // authenticated proxy.
            if (proxy_url == "")
            {
                WebRequest req = WebRequest.Create(url);
                // Disposing the response and reader releases the connection even when reading
                // throws. Network and HTTP errors from GetResponse are not caught here and reach
                // the caller as exceptions.
                using (WebResponse resp = req.GetResponse())
                using (StreamReader finalStream = new StreamReader(resp.GetResponseStream()))
                    return finalStream.ReadToEnd();
            }
            else
            {
                // The second argument makes local addresses bypass the proxy. The credentials
                // apply to the proxy, not to the gateway.
                WebProxy proxyObject = new WebProxy(proxy_url, true);
                proxyObject.Credentials = new NetworkCredential(proxyusername, proxypass);
                WebRequest req = WebRequest.Create(url);
                req.Proxy = proxyObject;
                using (WebResponse resp = req.GetResponse())
                using (StreamReader finalStream = new StreamReader(resp.GetResponseStream()))
                    return finalStream.ReadToEnd();
            }
        }
        #endregion

        #region Get Schedule Jobs
        /// <summary>
        /// Uses the same endpoint as getBalance and differs only by action=0, so changing that path
        /// affects both methods.
        /// </summary>
        public string getScheduleJobs(String login_name, String login_password)
        {
            if (login_name == "" || login_password == "")
            {
                return ("Invalid Username or password");
            }

            String url = "";
            url = "http://" + server + ":" + port + "/http/sch_tasks_http.php?login_name=" + encode_param(login_name) + "&login_password=" + encode_param(login_password);
            url = url + "&action=0";

            WebRequest req = WebRequest.Create(url);
            using (WebResponse resp = req.GetResponse())
            using (StreamReader final_req = new StreamReader(resp.GetResponseStream()))
                return final_req.ReadToEnd();

        }
        #endregion

        #region Change Schedule Date
        /// <summary>
        /// Sends action=2 to the per-job endpoint with the new date under sch_date.
        /// cancelScheduleJob uses action 1 there and getScheduleJobMessages uses action 0.
        /// </summary>
        public string changeScheduleDate(String login_name, String login_password, String job_id, String delivery_date)
        {
            if (login_name == "" || login_password == "")
            {
                return ("Invalid Username or Password");
            }
            if (job_id == "")
            {
                return ("Invalid Job ID");
            }
            if (delivery_date == "")
            {
                return ("Invalid Delivery Date");
            }

            String url = "";
            url = "http://" + server + ":" + port + "/http/sch_tasks_job_http.php?login_name=" + encode_param(login_name) + "&login_password=" + encode_param(login_password);
            // Here the date is escaped with encode_param, whereas SendMessage passes its delivery
            // date through encode_message.
            url = url + "&job_id=" + encode_param(job_id) + "&sch_date=" + encode_param(delivery_date) + "&action=2";

            WebRequest req = WebRequest.Create(url);
            using (WebResponse resp = req.GetResponse())
            using (StreamReader final_result = new StreamReader(resp.GetResponseStream()))
                return (final_result.ReadToEnd());

        }
        #endregion

        #region Cancel Schedule Job
        /// <summary>
        /// Needs only a job id. The gateway's reply to the cancel request is returned unchanged.
        /// </summary>
        public string cancelScheduleJob(String login_name, String login_password, String job_id)
        {

            if (login_name == "" || login_password == "")
            {
                return ("Invalid Username or Password");
            }
            if (job_id == "")
            {
                return ("Invalid Job ID");
            }

            String url = "";
            url = "http://" + server + ":" + port + "/http/sch_tasks_job_http.php?login_name=" + encode_param(login_name) + "&login_password=" + encode_param(login_password);
            url = url + "&job_id=" + encode_param(job_id) + "&action=1";

            WebRequest req = WebRequest.Create(url);
            using (WebResponse resp = req.GetResponse())
            using (StreamReader result = new StreamReader(resp.GetResponseStream()))
                return (result.ReadToEnd());
        }
        #endregion

        #region Get Schedule Job Messages
        /// <summary>
        /// Lists the messages of one scheduled job through action=0 on the per-job endpoint.
        /// </summary>
        public string getScheduleJobMessages(String login_name, String login_password, String job_id)
        {
            if (login_name == "" || login_password == "")
            {
                return ("Invalid Username or Password");
            }
            if (job_id == "")
            {
                return ("Invalid Job ID");
            }

            String url = "";
            url = "http://" + server + ":" + port + "/http/sch_tasks_job_http.php?login_name=" + encode_param(login_name) + "&login_password=" + encode_param(login_password);
            url = url + "&job_id=" + encode_param(job_id) + "&action=0";

            WebRequest req = WebRequest.Create(url);
            using (WebResponse resp = req.GetResponse())
            using (StreamReader result = new StreamReader(resp.GetResponseStream()))
                return (result.ReadToEnd());
        }
        #endregion

        #region Get Balance
        /// <summary>
        /// Queries the account balance via action=1 on the same endpoint that getScheduleJobs uses.
        /// </summary>
        public string getBalance(String login_name, String login_password)
        {
            if (login_name == "" || login_password == "")
            {
                return ("Invalid Username or Password");
            }

            String url = "";
            url = "http://" + server + ":" + port + "/http/sch_tasks_http.php?login_name=" + encode_param(login_name) + "&login_password=" + encode_param(login_password);
            url = url + "&action=1";

            WebRequest req = WebRequest.Create(url);
            using (WebResponse resp = req.GetResponse())
            using (StreamReader result = new StreamReader(resp.GetResponseStream()))
                return (result.ReadToEnd());
        }
        #endregion
    }
}
