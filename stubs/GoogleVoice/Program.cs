// Stand-in for the Google Voice service, which is not rebuilt: a small HTTP server on a loopback
// port that answers what AltetoGVL asks, in the formats it parses. Its account, phones, texts,
// calls and voicemails come from seed.json beside it; texts sent and calls placed are kept.
// Usage: GoogleVoice.exe [port]   (default 18580)
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Web;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace GoogleVoice
{
    public class Entry
    {
        public string Id = Guid.NewGuid().ToString("N");
        public string Kind;
        public string Number;
        public DateTime Time;
        public byte[] Audio;
        public List<TextRow> Rows = new List<TextRow>();
    }

    public class TextRow
    {
        public string From;
        public string Text;
        public DateTime Time;
    }

    public static class Program
    {
        private const int ResultsPerPage = 10;
        private static readonly CultureInfo Us = new CultureInfo("en-US");
        private static readonly Dictionary<string, string> Sessions = new Dictionary<string, string>();
        private static readonly List<Entry> Entries = new List<Entry>();
        private static JObject _seed;

        public static void Main(string[] args)
        {
            string port = args.Length > 0 ? args[0] : "18580";
            string folder = AppDomain.CurrentDomain.BaseDirectory;
            _seed = JObject.Parse(File.ReadAllText(Path.Combine(folder, "seed.json")));
            DateTime now = DateTime.Now;
            foreach (JToken text in _seed["texts"])
            {
                var conversation = new Entry { Kind = "sms", Number = (string)text["number"] };
                foreach (JToken row in text["messages"])
                    conversation.Rows.Add(new TextRow { From = (string)row["from"], Text = (string)row["text"], Time = now.AddHours(-(double)row["hoursAgo"]) });
                conversation.Time = conversation.Rows.Max(r => r.Time);
                Entries.Add(conversation);
            }
            foreach (JToken call in _seed["calls"])
                Entries.Add(new Entry { Kind = (string)call["kind"], Number = (string)call["number"], Time = now.AddHours(-(double)call["hoursAgo"]) });
            foreach (JToken voicemail in _seed["voicemails"])
                Entries.Add(new Entry { Kind = "voicemail", Number = (string)voicemail["number"], Time = now.AddHours(-(double)voicemail["hoursAgo"]),
                    Audio = File.ReadAllBytes(Path.Combine(folder, (string)voicemail["audio"])) });

            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            Console.WriteLine("Google Voice stand-in on http://127.0.0.1:" + port + "/");
            while (true)
            {
                HttpListenerContext context = listener.GetContext();
                int status = 200;
                byte[] body;
                try
                {
                    body = Answer(context.Request, ref status);
                }
                catch (Exception e)
                {
                    status = 500;
                    body = Encoding.UTF8.GetBytes(e.Message);
                }
                Console.WriteLine(status + " " + context.Request.HttpMethod + " " + context.Request.Url.PathAndQuery);
                context.Response.StatusCode = status;
                context.Response.OutputStream.Write(body, 0, body.Length);
                context.Response.Close();
            }
        }

        private static byte[] Answer(HttpListenerRequest request, ref int status)
        {
            string path = request.Url.AbsolutePath.TrimEnd('/');
            var query = request.QueryString;
            if (path == "/accounts/ClientLogin")
            {
                // The account and password come in the posted form.
                var form = HttpUtility.ParseQueryString(new StreamReader(request.InputStream).ReadToEnd());
                if (form["Email"] == (string)_seed["email"] && form["Passwd"] == (string)_seed["password"])
                {
                    string token = Guid.NewGuid().ToString("N");
                    Sessions[token] = Guid.NewGuid().ToString("N").Substring(0, 16);
                    return Text("SID=" + Guid.NewGuid().ToString("N") + "\nLSID=" + Guid.NewGuid().ToString("N") + "\nAuth=" + token);
                }
                status = 403;
                return Text("Error=BadAuthentication");
            }

            string auth = (request.Headers["Authorization"] ?? "").Replace("GoogleLogin auth=", "");
            string session;
            if (!Sessions.TryGetValue(auth, out session))
            {
                status = 401;
                return Text("Unauthorized");
            }
            if (path == "/voice/b/0")
                return Text("<html><script>\nvar _gcData = {\n  '_rnr_se': '" + session + "',\n  'number': {\n    'raw': '" + _seed["number"] + "',\n  },\n};\n</script></html>");
            if (path == "/voice/account/signout")
            {
                Sessions.Remove(auth);
                return Text("");
            }
            if (path == "/voice/b/0/contacts")
            {
                int id = 0;
                string phones = string.Join(",", _seed["phones"].Select(p => "\"" + ++id + "\":{\"id\":" + id + ",\"name\":" + JsonConvert.ToString((string)p["name"]) +
                    ",\"phoneNumber\":" + JsonConvert.ToString((string)p["phoneNumber"]) + ",\"type\":2}"));
                return Text("<response><json><![CDATA[{\"phones\":{" + phones + "}}]]></json></response>");
            }
            if (path.StartsWith("/voice/b/0/media/send_voicemail/"))
                return Entries.First(e => e.Id == path.Substring(path.LastIndexOf('/') + 1)).Audio;

            if (query["_rnr_se"] != session)
            {
                status = 401;
                return Text("Unauthorized");
            }
            DateTime now = DateTime.Now;
            if (path == "/voice/b/0/sms/send")
            {
                foreach (string number in query["phoneNumber"].Split(','))
                {
                    string digits = Digits(number);
                    Entry conversation = Entries.FirstOrDefault(e => e.Kind == "sms" && e.Number == digits);
                    if (conversation == null)
                        Entries.Add(conversation = new Entry { Kind = "sms", Number = digits });
                    conversation.Rows.Add(new TextRow { From = "Me", Text = query["text"], Time = now });
                    conversation.Time = now;
                }
                return Text("{\"ok\":true,\"data\":{\"code\":0}}");
            }
            if (path == "/voice/b/0/call/connect")
            {
                Entries.Add(new Entry { Kind = "placed", Number = Digits(query["outgoingNumber"]), Time = now });
                return Text("{\"ok\":true,\"data\":{\"code\":0}}");
            }
            if (path.StartsWith("/voice/b/0/inbox/recent/"))
                return Text(Inbox(path.Substring(path.LastIndexOf('/') + 1), query["page"]));
            status = 404;
            return Text("Not found");
        }

        /// <summary>One page of a folder, newest first: the messages as JSON and, for texts, the conversations.</summary>
        private static string Inbox(string kind, string page)
        {
            int pageNumber = page == null ? 1 : int.Parse(page.TrimStart('p'));
            List<Entry> all = Entries.Where(e => e.Kind == kind).OrderByDescending(e => e.Time).ToList();
            List<Entry> shown = all.Skip((pageNumber - 1) * ResultsPerPage).Take(ResultsPerPage).ToList();
            var messages = new JObject();
            var html = new StringBuilder();
            foreach (Entry entry in shown)
            {
                messages[entry.Id] = new JObject
                {
                    ["id"] = entry.Id,
                    ["phoneNumber"] = "+1" + entry.Number,
                    ["displayNumber"] = Display(entry.Number),
                    ["startTime"] = ((long)(entry.Time.ToUniversalTime() - new DateTime(1970, 1, 1)).TotalMilliseconds).ToString(),
                    ["displayStartDateTime"] = entry.Time.ToString("M/d/yy h:mm tt", Us),
                    ["displayStartTime"] = entry.Time.ToString("h:mm tt", Us),
                    ["relativeStartTime"] = "",
                    ["note"] = "",
                    ["isRead"] = true,
                    ["isSpam"] = false,
                    ["isTrash"] = false,
                    ["star"] = false,
                    ["labels"] = new JArray(kind, "all"),
                    ["type"] = 0,
                    ["children"] = ""
                };
                if (kind != "sms") continue;
                html.Append("<div id=\"" + entry.Id + "\" class=\"gc-message gc-message-sms\">\n");
                foreach (TextRow row in entry.Rows)
                    html.Append("<div class=\"gc-message-sms-row\"><span class=\"gc-message-sms-from\">" + (row.From == "Me" ? "Me" : Display(entry.Number)) +
                        ":</span><span class=\"gc-message-sms-text\">" + HttpUtility.HtmlEncode(row.Text) + "</span><span class=\"gc-message-sms-time\">" +
                        row.Time.ToString("h:mm tt", Us) + "</span></div>\n");
                html.Append("</div>\n");
            }
            var json = new JObject { ["messages"] = messages, ["totalSize"] = all.Count, ["resultsPerPage"] = ResultsPerPage };
            return "<?xml version=\"1.0\" encoding=\"UTF-8\"?>\n<response>\n<json><![CDATA[" + json.ToString(Formatting.None) +
                "]]></json>\n<html><![CDATA[" + html + "]]></html>\n</response>";
        }

        private static string Digits(string number)
        {
            string digits = new string(number.Where(char.IsDigit).ToArray());
            return digits.Length == 11 && digits.StartsWith("1") ? digits.Substring(1) : digits;
        }

        private static string Display(string digits)
        {
            return digits.Length == 10 ? "(" + digits.Substring(0, 3) + ") " + digits.Substring(3, 3) + "-" + digits.Substring(6) : digits;
        }

        private static byte[] Text(string text)
        {
            return Encoding.UTF8.GetBytes(text);
        }
    }
}
