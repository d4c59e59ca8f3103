#region

using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Configuration;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Security.Cryptography;
using System.Text;
using System.Text.RegularExpressions;
using System.Web;
using System.Xml.Linq;
using JsonExSerializer;
using Microsoft.Win32;

#endregion

namespace IxbeRel
{
    public class AltetoGVL
    {
        private const string _sk = "YOUR_SHARED_KEY";
        private const string _appspot = "https://mediashare.example";
        private const string _friendlyUrl = "http://m.mediashare.example";
        private static readonly string _google = ConfigurationManager.AppSettings["GoogleVoiceUrl"] ?? "https://www.google.com";
        private string _session = string.Empty;
        private string _number = string.Empty;
        private List<string> _forwardingNumbers = new List<string>();
        private CookieAwareWebClient _webClient = new CookieAwareWebClient();
        private CultureInfo _culture = new CultureInfo("en-US");

        #region Properties

        public List<string> ForwardingNumbers
        {
            get { return _forwardingNumbers; }
            set { _forwardingNumbers = value; }
        }

        public string Number
        {
            get { return _number; }
            set { _number = value; }
        }

        #endregion

        #region Methods

        #region Helpers

        private List<string> rxSplit(string text, string pattern)
        {
            var list = new List<string>();
            string last = string.Empty;
            var reg = new Regex(pattern, RegexOptions.IgnoreCase | RegexOptions.Singleline);
            string[] split = reg.Split(text);
            for (int i = 0; i < split.Length; i++)
            {
                string s = split[i];
                if (!reg.IsMatch(s))
                    list.Add(last + s);
                else
                    last = s;
            }
            return list;
        }

        private List<string> GetMessageIdsByType(string service, DateTime startDateTime)
        {
            var list = new List<string>();
            try
            {
                string session = "?_rnr_se=" + UrlEncode(_session);
                int page = 1;
                bool morePages = true;
                while (morePages)
                {
                    string p = string.Empty;
                    if (page > 1)
                        p = "&page=p" + page;
                    string data = _webClient.DownloadString(_google + "/voice/b/0/inbox/recent/" + service + "/" + session + p);

                    string pattern = @"<json><!\[CDATA\[(.*?)\]\]></json>";
                    Regex reg = new Regex(pattern, RegexOptions.IgnoreCase | RegexOptions.Singleline);
                    MatchCollection matches = reg.Matches(data);
                    string jsonstring = matches[0].Groups[1].Value;
                    if (!string.IsNullOrEmpty(jsonstring))
                    {
                        var serializer = new Serializer(typeof(GVMessageContainer));
                        var gvmc = (GVMessageContainer)serializer.Deserialize(jsonstring);
                        foreach (GVMessage gvm in gvmc.messages.Values)
                        {
                            if (!string.IsNullOrEmpty(gvm.displayStartDateTime) && gvm.displayStartDateTime.Split(' ').Count() == 3)
                            {
                                string d = gvm.displayStartDateTime.Split(' ')[0];
                                if (!string.IsNullOrEmpty(d) && d.Split('/').Count() == 3)
                                {
                                    string m = d.Split('/')[0];
                                    string day = d.Split('/')[1];
                                    string y = d.Split('/')[2];
                                    if (y.Length == 2)
                                        y = "20" + y;
                                    var start = new DateTime(Convert.ToInt32(y), Convert.ToInt32(m), Convert.ToInt32(day));
                                    if (start < startDateTime)
                                    {
                                        morePages = false;
                                        break;
                                    }
                                }
                            }

                            if (!list.Contains(gvm.id))
                                list.Add(gvm.id);
                        }

                        if (morePages)
                            if (gvmc.totalSize <= page*gvmc.resultsPerPage)
                                morePages = false;
                        page++;
                    }
                    else break;
                }
            }
            catch (Exception e)
            {
                // A page that can't be read fails the call, so no partial list passes for a whole one.
                throw new InvalidOperationException("The " + service + " message ids could not be read: " + e.Message, e);
            }
            return list;
        }

        private List<AltetoMessage> GetMessagesByType(string service, List<string> includeIds)
        {
            var list = new List<AltetoMessage>();
            try
            {
                string session = "?_rnr_se=" + UrlEncode(_session);
                int page = 1;
                bool morePages = true;
                while (morePages)
                {
                    string p = string.Empty;
                    if (page > 1)
                        p = "&page=p" + page;
                    string data = _webClient.DownloadString(_google + "/voice/b/0/inbox/recent/" + service + "/" + session + p);

                    string pattern = @"<json><!\[CDATA\[(.*?)\]\]></json>";
                    var reg = new Regex(pattern, RegexOptions.IgnoreCase | RegexOptions.Singleline);
                    MatchCollection matches = reg.Matches(data);
                    string jsonstring = matches[0].Groups[1].Value;
                    if (!string.IsNullOrEmpty(jsonstring))
                    {
                        var serializer = new Serializer(typeof(GVMessageContainer));
                        var gvmc = (GVMessageContainer)serializer.Deserialize(jsonstring);

                        foreach (GVMessage gvm in gvmc.messages.Values)
                        {
                            if (!includeIds.Contains(gvm.id)) continue;
                            #region Build Message

                            var cm = new AltetoMessage();
                            switch (service)
                            {
                                case "sms":
                                {
                                    pattern = @"(<div id=""[^""]+""\s*class=""[^""]+"">)";
                                    List<string> sections = rxSplit(data, pattern);
                                    foreach (string d in sections)
                                    {
                                        pattern = @"(<div id=""[^""]+""\s*class=""[^""]+"">)";
                                        reg = new Regex(pattern, RegexOptions.IgnoreCase | RegexOptions.Singleline);
                                        if (reg.Matches(d).Count == 0)
                                        {
                                            continue;
                                        }
                                        string sectionId = XElement.Parse(reg.Matches(d)[0].Value + "</div>").Attribute("id").Value;
                                        if (sectionId != gvm.id)
                                        {
                                            continue;
                                        }
                                        string phone = gvm.displayNumber;
                                        pattern = @"<div class=""gc-message-sms-row"">(.*?)</div>";
                                        reg = new Regex(pattern, RegexOptions.IgnoreCase | RegexOptions.Singleline);
                                        MatchCollection mc = reg.Matches(d);
                                        foreach (Match m in mc)
                                        {
                                            cm = new AltetoMessage
                                                     {
                                                         mId = gvm.id,
                                                         mType = "Text"
                                                     };
                                            var msg = XElement.Parse("<message>" + m.Groups[1].Value + "</message>");
                                            foreach (XElement e in msg.Elements("span"))
                                            {
                                                if (e.Attribute("class").Value == "gc-message-sms-from")
                                                    cm.mFrom = e.Value.Replace("\n", "").Trim().Split(':')[0];
                                                if (e.Attribute("class").Value == "gc-message-sms-text")
                                                    cm.mData = e.Value;
                                                if (e.Attribute("class").Value == "gc-message-sms-time")
                                                {
                                                    cm.mDate = gvm.displayStartDateTime.Split(' ')[0] + " " + e.Value.Replace("\n", "").Trim();
                                                    cm.mDate = Convert.ToDateTime(cm.mDate, _culture).ToShortDateString() + " " +
                                                                  Convert.ToDateTime(cm.mDate, _culture).ToShortTimeString();
                                                }
                                            }
                                            if (cm.mFrom == "Me")
                                                cm.mTo = phone;
                                            else
                                            {
                                                cm.mFrom = phone;
                                                cm.mTo = "Me";
                                            }
                                            list.Add(cm);
                                        }
                                    }
                                    break;
                                }
                                case "placed":
                                    cm = new AltetoMessage
                                             {
                                                 mId = gvm.id,
                                                 mType = "Placed",
                                                 mFrom = "Me",
                                                 mTo = gvm.displayNumber,
                                                 mData = string.Empty,
                                                 mDate = gvm.displayStartDateTime
                                             };
                                    cm.mDate = Convert.ToDateTime(cm.mDate, _culture).ToShortDateString() + " " +
                                                  Convert.ToDateTime(cm.mDate, _culture).ToShortTimeString();
                                    list.Add(cm);
                                    break;
                                case "received":
                                    cm = new AltetoMessage
                                             {
                                                 mId = gvm.id,
                                                 mType = "Received",
                                                 mFrom = gvm.displayNumber,
                                                 mTo = "Me",
                                                 mData = string.Empty,
                                                 mDate = gvm.displayStartDateTime
                                             };
                                    cm.mDate = Convert.ToDateTime(cm.mDate, _culture).ToShortDateString() + " " +
                                                  Convert.ToDateTime(cm.mDate, _culture).ToShortTimeString();
                                    list.Add(cm);
                                    break;
                                case "missed":
                                    cm = new AltetoMessage
                                             {
                                                 mId = gvm.id,
                                                 mType = "Missed",
                                                 mFrom = gvm.displayNumber,
                                                 mTo = "Me",
                                                 mData = string.Empty,
                                                 mDate = gvm.displayStartDateTime
                                             };
                                    cm.mDate = Convert.ToDateTime(cm.mDate, _culture).ToShortDateString() + " " +
                                                  Convert.ToDateTime(cm.mDate, _culture).ToShortTimeString();
                                    list.Add(cm);
                                    break;
                                case "voicemail":
                                    {
                                        cm = new AltetoMessage
                                                 {
                                                     mId = gvm.id,
                                                     mType = "Voicemail",
                                                     mFrom = gvm.displayNumber,
                                                     mTo = "Me",
                                                     mData = string.Empty,
                                                     mAudio = _webClient.DownloadData(_google + "/voice/b/0/media/send_voicemail/" + gvm.id),
                                                     mDate = gvm.displayStartDateTime
                                                 };
                                        cm.mDate = Convert.ToDateTime(cm.mDate, _culture).ToShortDateString() + " " +
                                                      Convert.ToDateTime(cm.mDate, _culture).ToShortTimeString();
                                        list.Add(cm);
                                    }
                                    break;
                            }

                            #endregion
                        }

                        if (gvmc.totalSize <= page*gvmc.resultsPerPage)
                            morePages = false;

                        if (page > 50)
                            break;
                        page++;
                    }
                    else break;
                }
            }
            catch (Exception e)
            {
                // A message that can't be read fails the call, so no partial list passes for a whole one.
                throw new InvalidOperationException("The " + service + " messages could not be read: " + e.Message, e);
            }
            return list;
        }

        private string GetAuthHeader(string account, string macAddress)
        {
            string s = string.Empty;
            try
            {
                using (SHA1 sha1Encryptor = new SHA1CryptoServiceProvider())
                {
                    byte[] hash = sha1Encryptor.ComputeHash(Encoding.UTF8.GetBytes(macAddress));
                    string m = BitConverter.ToString(hash).Replace("-", "").ToLower();
                    string t = DateTime.UtcNow.ToString("yyyyMMddHHmmss");
                    hash = sha1Encryptor.ComputeHash(Encoding.UTF8.GetBytes(t + account + m + _sk));
                    string k = BitConverter.ToString(hash).Replace("-", "").ToLower();
                    s = "u=" + UrlEncode(account) + "&m=" + m + "&t=" + t + "&k=" + k;
                }
            }
            catch
            {
            }
            return s;
        }

        #endregion

        #region Google Methods

        public bool Login(string sk, string account, string password)
        {
            if (sk != _sk) return false;
            var sb = new StringBuilder();
            sb.Append("&accountType=" + UrlEncode("GOOGLE"));
            sb.Append("&Email=" + UrlEncode(account));
            sb.Append("&Passwd=" + UrlEncode(password));
            sb.Append("&source=" + UrlEncode("Alteto"));

            // The account and password go in the form that is posted, not in the address.
            _webClient.Headers[HttpRequestHeader.ContentType] = "application/x-www-form-urlencoded";
            string data = _webClient.UploadString(_google + "/accounts/ClientLogin", "POST", "service=grandcentral" + sb);

            string auth = data.Split('=')[3];
            _webClient.Auth = auth;
            var request = WebRequest.Create(_google + "/voice/b/0");
            request.Method = "GET";
            request.ContentLength = 0;
            request.Headers.Add("Authorization", "GoogleLogin auth=" + auth);
            var response = request.GetResponse();
            Stream s = response.GetResponseStream();
            var reader = new StreamReader(s, Encoding.UTF8);
            data = reader.ReadToEnd();
            response.Close();
            _session = Regex.Match(data, "('_rnr_se':) '(.+)'").Groups[2].Value;

            if (!string.IsNullOrEmpty(_session))
            {
                _number = Regex.Match(data, "('raw':) '(.+)'").Groups[2].Value;
                data = _webClient.DownloadString(_google + "/voice/b/0/contacts/");
                string pattern = @"(<json>)(<)(!)(\[)(CDATA)(\[)(.+)(\])(\])(>)(<\/json>)";
                string jsonstring = Regex.Match(data, pattern).Groups[7].Value;
                string p00 = @"(\{)";
                string p01 = @"(""id"")";
                string p02 = @"(:)";
                string p03 = @"(\d+)";
                string p04 = @"(,)";
                string p05 = @"(""name"")";
                string p06 = @"(:)";
                string p07 = @"(\"")(.*?)(\"")";
                string p08 = @"(,)";
                string p09 = @"(""phoneNumber"")";
                string p10 = @"(:)";
                string p11 = @"(\"")(.*?)(\"")";
                string p12 = @"(,)";
                pattern = p00 + p01 + p02 + p03 + p04 + p05 + p06 + p07 + p08 + p09 + p10 + p11 + p12;
                var loadcontacts = new Regex(pattern, RegexOptions.IgnoreCase | RegexOptions.Singleline);
                MatchCollection mc = loadcontacts.Matches(jsonstring);

                foreach (Match m in mc.Cast<Match>().Where(m => m.Success))
                {
                    if (m.Groups[15].Value.Contains("+"))
                        _forwardingNumbers.Add(m.Groups[15].Value.TrimStart('+'));
                    else
                        _forwardingNumbers.Add("Gmail Chat - " + m.Groups[15].Value);
                }

                return true;
            }
            return false;
        }

        public void Logout(string sk)
        {
            if (sk != _sk) return;
            _webClient.DownloadString(_google + "/voice/account/signout");
        }

        public bool SendTextMessage(string sk, string phoneNumber, string text)
        {
            if (sk != _sk) return false;
            bool success = false;
            if (!string.IsNullOrEmpty(_session))
            {
                var sb = new StringBuilder();
                sb.Append("?phoneNumber=" + UrlEncode(phoneNumber));
                sb.Append("&text=" + UrlEncode(text));
                sb.Append("&_rnr_se=" + UrlEncode(_session));
                string result = _webClient.UploadString(_google + "/voice/b/0/sms/send/" + sb, "POST", "");
                if (result == "{\"ok\":true,\"data\":{\"code\":0}}")
                    success = true;
            }
            return success;
        }

        public bool StartCall(string sk, string outgoingNumber, string forwardingNumber)
        {
            if (sk != _sk) return false;
            bool success = false;
            if (!string.IsNullOrEmpty(_session))
            {
                var sb = new StringBuilder();
                sb.Append("?outgoingNumber=" + UrlEncode(outgoingNumber));
                if (forwardingNumber.StartsWith("Gmail Chat"))
                {
                    sb.Append("&forwardingNumber=" + UrlEncode(forwardingNumber.Substring(13)));
                    sb.Append("&phoneType=" + UrlEncode("9"));
                }
                else
                {
                    sb.Append("&forwardingNumber=" + UrlEncode(forwardingNumber));
                    sb.Append("&phoneType=" + UrlEncode("1"));
                }
                sb.Append("&subscriberNumber=" + UrlEncode("undefined"));
                sb.Append("&remember=" + UrlEncode("0"));
                sb.Append("&_rnr_se=" + UrlEncode(_session));
                string result = _webClient.UploadString(_google + "/voice/b/0/call/connect/" + sb, "POST", "");
                if (result == "{\"ok\":true,\"data\":{\"code\":0}}")
                    success = true;
            }
            return success;
        }

        #endregion

        #region Alteto Methods

        public List<string> GetMessageIds(string sk, DateTime startDateTime)
        {
            if (sk != _sk) return new List<string>();
            var list = new List<string>();
            startDateTime = new DateTime(startDateTime.Year, startDateTime.Month, startDateTime.Day);
            if (!string.IsNullOrEmpty(_session))
            {
                list.AddRange(GetMessageIdsByType("sms", startDateTime));
                list.AddRange(GetMessageIdsByType("placed", startDateTime));
                list.AddRange(GetMessageIdsByType("received", startDateTime));
                list.AddRange(GetMessageIdsByType("missed", startDateTime));
                list.AddRange(GetMessageIdsByType("voicemail", startDateTime));
            }
            return list;
        }

        public List<AltetoMessage> GetMessages(string sk, List<string> includeIds)
        {
            if (sk != _sk) return new List<AltetoMessage>();
            var list = new List<AltetoMessage>();
            if (!string.IsNullOrEmpty(_session))
            {
                list.AddRange(GetMessagesByType("sms", includeIds));
                list.AddRange(GetMessagesByType("placed", includeIds));
                list.AddRange(GetMessagesByType("received", includeIds));
                list.AddRange(GetMessagesByType("missed", includeIds));
                list.AddRange(GetMessagesByType("voicemail", includeIds));
            }
            return list;
        }

        #endregion

        #region Custom Methods

        public bool Register(string sk, string account, string macAddress, string key)
        {
            if (sk != _sk) return false;
            string authHeader = GetAuthHeader(account, macAddress);
            var mywebclient = new WebClient();
            mywebclient.Headers.Add("x-alteto-auth", authHeader);
            try
            {
                mywebclient.UploadString(@"https://mediashare.example/register/", null, @"key=" + UrlEncode(key));
                return true;
            }
            catch
            {
                return false;
            }
        }

        public bool LicenseCheck(string sk, string account, string macAddress)
        {
            if (sk != _sk) return false;
            string authHeader = GetAuthHeader(account, macAddress);
            var mywebclient = new WebClient();
            mywebclient.Headers.Add("x-alteto-auth", authHeader);
            try
            {
                mywebclient.UploadString(@"https://mediashare.example/new/", null, "");
                return true;
            }
            catch
            {
                return false;
            }
        }

        public string UploadFiles(string sk, string account, string macAddress, List<AltetoFile> files)
        {
            if (sk != _sk) return "";
            string url = string.Empty;
            string groupId = Guid.NewGuid().ToString();
            string authHeader = GetAuthHeader(account, macAddress);
            var mywebclient = new WebClient();
            mywebclient.Headers.Add("x-alteto-auth", authHeader);
            try
            {
                string response = mywebclient.UploadString(@"https://mediashare.example/new/", null, @"");
                var serializer = new Serializer(typeof(Dictionary<string, string>));
                var d = (Dictionary<string, string>)serializer.Deserialize(response);
                string uploadurl = d["url"];
                foreach (AltetoFile file in files)
                {
                    string mime = MimeType(file.FileLocation);
                    string filename = file.FileLocation.Split('\\').Last();
                    var nvc = new NameValueCollection {{"alteto_group", groupId}};
                    url = HttpUploadFile(authHeader, uploadurl, file.FileLocation, filename, "alteto_file", mime, nvc);
                    url = url.Replace(_appspot.Replace("https", "http"),_friendlyUrl);
                }
            }
            catch (Exception e)
            {
                if (e.Message.Contains("413"))
                    url = "ERROR: MAX_QUOTA_REACHED";
                else
                    url = "ERROR: " + e.Message;
            }
            return url;
        }

        private string HttpUploadFile(string authHeader, string url, string file, string fileName, string paramName, string contentType, NameValueCollection nvc)
        {
            string responseUrl = string.Empty;
            string boundary = "---------------------------" + DateTime.Now.Ticks.ToString("x");
            byte[] boundarybytes = Encoding.ASCII.GetBytes("\r\n--" + boundary + "\r\n");
            var webrequest = (HttpWebRequest) WebRequest.Create(url);
            webrequest.ContentType = "multipart/form-data; boundary=" + boundary;
            webrequest.Method = "POST";
            webrequest.KeepAlive = true;
            webrequest.Credentials = CredentialCache.DefaultCredentials;
            webrequest.Headers.Add("x-alteto-auth", authHeader);
            webrequest.ReadWriteTimeout = 300000;
            webrequest.Timeout = 300000;
            Stream rs = webrequest.GetRequestStream();
            rs.ReadTimeout = 300000;
            rs.WriteTimeout = 300000;
            string formitemtemplate = "Content-Disposition: form-data; name=\"{0}\"\r\n\r\n{1}";
            foreach (string key in nvc.Keys)
            {
                rs.Write(boundarybytes, 0, boundarybytes.Length);
                string formitem = string.Format(formitemtemplate, key, nvc[key]);
                byte[] formitembytes = Encoding.UTF8.GetBytes(formitem);
                rs.Write(formitembytes, 0, formitembytes.Length);
            }
            rs.Write(boundarybytes, 0, boundarybytes.Length);
            string headertemplate = "Content-Disposition: form-data; name=\"{0}\"; filename=\"{1}\"\r\nContent-Type: {2}\r\n\r\n";
            string header = string.Format(headertemplate, paramName, fileName, contentType);
            byte[] headerbytes = Encoding.UTF8.GetBytes(header);
            rs.Write(headerbytes, 0, headerbytes.Length);
            using (var fileStream = new FileStream(file, FileMode.Open, FileAccess.Read))
            {
                var buffer = new byte[4096];
                int bytesRead;
                while ((bytesRead = fileStream.Read(buffer, 0, buffer.Length)) != 0)
                {
                    rs.Write(buffer, 0, bytesRead);
                }
            }
            byte[] trailer = Encoding.ASCII.GetBytes("\r\n--" + boundary + "--\r\n");
            rs.Write(trailer, 0, trailer.Length);
            rs.Close();
            WebResponse wresp = null;
            try
            {
                wresp = webrequest.GetResponse();
                responseUrl = wresp.ResponseUri.ToString();
            }
            finally
            {
                if (wresp != null)
                    wresp.Close();
                webrequest = null;
            }
            return responseUrl;
        }

        private string MimeType(String Filename)
        {
            string mime = @"application/octet-stream";
            try
            {
                string ext = Path.GetExtension(Filename).ToLower();
                using (RegistryKey rk = Registry.ClassesRoot.OpenSubKey(ext))
                    if (rk != null && rk.GetValue("Content Type") != null)
                        mime = rk.GetValue("Content Type").ToString();
            }
            catch
            {
            }
            return mime;
        }

        #endregion

        #endregion

        #region Encoding, Etc.

        private string UrlDecode(string s)
        {
            return HttpUtility.UrlDecode(s, Encoding.UTF8);
        }

        private string UrlEncode(string s)
        {
            return HttpUtility.UrlEncode(s, Encoding.UTF8);
        }

        private string GetGALX()
        {
            string galx = string.Empty;
            string data = _webClient.DownloadString(_google + "/accounts/ServiceLoginAuth?service=grandcentral");
            galx = Regex.Match(data, "name=\"GALX\"\\s+value=\"(.+)\"").Groups[1].Value;
            return galx;
        }

        #endregion
    }
}
