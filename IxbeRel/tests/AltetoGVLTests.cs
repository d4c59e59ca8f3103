/*
 * Checks AltetoGVL end to end against the local HTTP server in stubs/GoogleVoice, which reads the
 * same seed.json loaded here, so the email and password in Seed match what that server accepts.
 * Most tests log in through LoggedIn, list message ids back to a date limit, load them with
 * GetMessages and compare the parsed type, sender, receiver, text, date and audio. That server
 * keeps every text sent and call placed while it runs, so the tests share its state, and the
 * assembly attribute runs them one at a time. Two tests cover the licence and upload calls, one by
 * invoking the private HttpUploadFile through reflection against an in-process HttpListener.
 */
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.IO;
using System.Linq;
using System.Net;
using System.Reflection;
using System.Text;
using System.Threading.Tasks;
using IxbeRel;
using Newtonsoft.Json.Linq;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace IxbeRel.Tests
{
    // Runs against the Google Voice stand-in (stubs/GoogleVoice) and its seed.json.
    public class AltetoGVLTests
    {
        /// <summary>
        /// Passed as the first argument of every AltetoGVL call; with the other keys tried below,
        /// Login returns false and the lists come back empty.
        /// </summary>
        private const string Key = "YOUR_SHARED_KEY";
        /// <summary>
        /// Read from the test's output folder, so seed.json must be copied beside the test
        /// assembly.
        /// </summary>
        private static readonly JObject Seed = JObject.Parse(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "seed.json")));

        /// <summary>
        /// Asserting on Login here stops a test at a failed login instead of letting it surface
        /// later as an empty list.
        /// </summary>
        private static AltetoGVL LoggedIn()
        {
            var gvl = new AltetoGVL();
            Assert.True(gvl.Login(Key, (string)Seed["email"], (string)Seed["password"]));
            return gvl;
        }

        private static List<AltetoMessage> AllMessages(AltetoGVL gvl, int days = 60)
        {
            // Two steps: the ids of entries newer than now minus days, then the messages for
            // exactly those ids.
            return gvl.GetMessages(Key, gvl.GetMessageIds(Key, DateTime.Now.AddDays(-days)));
        }

        [Fact]
        public void Login_GivesTheNumberAndTheForwardingNumbers()
        {
            AltetoGVL gvl = LoggedIn();
            Assert.Equal("5559870000", gvl.Number);
            Assert.Equal(new[] { "15552010099", "Gmail Chat - alteto.tester@gmail.com" }, gvl.ForwardingNumbers);
        }

        [Fact]
        public void Login_WithAWrongPassword_IsRefusedByTheService()
        {
            // The server answers a wrong password with 403, and Login lets that WebException out
            // rather than returning false, so the status is read from the exception's response.
            var error = Assert.Throws<WebException>(() => new AltetoGVL().Login(Key, (string)Seed["email"], "wrong"));
            Assert.Equal(HttpStatusCode.Forbidden, ((HttpWebResponse)error.Response).StatusCode);
        }

        [Fact]
        public void Calls_WithAnotherKeyOrNoSession_AreRefused()
        {
            var gvl = new AltetoGVL();
            // Without a session, or with a key other than Key, each call is expected to give false
            // or an empty list rather than throw.
            Assert.False(gvl.Login("demouser", (string)Seed["email"], (string)Seed["password"]));
            Assert.False(gvl.SendTextMessage(Key, "5552010001", "hi"));
            Assert.False(gvl.StartCall(Key, "5552010001", "15552010099"));
            Assert.Empty(gvl.GetMessageIds(Key, DateTime.Now.AddDays(-60)));
            gvl = LoggedIn();
            // Even with a live session, a different key still gives false or empty, including
            // GetMessages on an empty id list.
            Assert.False(gvl.SendTextMessage("YOUR_LIBRARY_KEY", "5552010001", "hi"));
            Assert.Empty(gvl.GetMessageIds("YOUR_GVL_ACCOUNT_KEY", DateTime.Now.AddDays(-60)));
            Assert.Empty(gvl.GetMessages("demouser", new List<string>()));
        }

        [Fact]
        public void GetMessageIds_StopsAtTheDateLimit()
        {
            AltetoGVL gvl = LoggedIn();
            List<AltetoMessage> all = AllMessages(gvl);
            // With a three-day limit, the Friday text and the placed call must be listed and the
            // other two texts must not; which side each falls on comes from the hoursAgo values in
            // seed.json.
            List<string> recent = gvl.GetMessageIds(Key, DateTime.Now.AddDays(-3));
            Assert.Contains(all.First(m => m.mData == "Are we still on for Friday?").mId, recent);
            Assert.DoesNotContain(all.First(m => m.mData == "Package delivered.").mId, recent);
            Assert.DoesNotContain(all.First(m => m.mData == "Happy new year!").mId, recent);
            Assert.Contains(all.First(m => m.mType == "Placed" && m.mTo == "(555) 201-0002").mId, recent);
        }

        [Fact]
        public void SendTextMessage_ToSeveralNumbers_ReachesEach_AndTheListsPage()
        {
            AltetoGVL gvl = LoggedIn();
            // Eleven numbers, 5553010000 through 5553010010, each become their own conversation;
            // the server lists 10 entries a page, so at least one of them falls past the first
            // page, and 11 distinct recipients appear only if the id listing goes on to the next
            // page.
            string[] numbers = Enumerable.Range(0, 11).Select(i => "555301" + i.ToString("0000")).ToArray();
            Assert.True(gvl.SendTextMessage(Key, string.Join(",", numbers), "Paged hello"));
            List<AltetoMessage> texts = gvl.GetMessages(Key, gvl.GetMessageIds(Key, DateTime.Now)).Where(m => m.mData == "Paged hello").ToList();
            Assert.Equal(11, texts.Select(m => m.mTo).Distinct().Count());
            Assert.All(texts, m => Assert.Equal("Me", m.mFrom));
        }

        [Fact]
        public void GetMessages_ReadsATextConversationRowByRow()
        {
            // The conversation with (555) 201-0001 comes back as one AltetoMessage per row, each
            // carrying the conversation's id, in the order the rows were written.
            List<AltetoMessage> texts = AllMessages(LoggedIn()).Where(m => m.mType == "Text" && (m.mFrom == "(555) 201-0001" || m.mTo == "(555) 201-0001")).ToList();
            Assert.Equal(2, texts.Count);
            Assert.Equal(texts[0].mId, texts[1].mId);
            Assert.Equal(new[] { "(555) 201-0001", "Are we still on for Friday?" }, new[] { texts[0].mFrom, texts[0].mData });
            Assert.Equal("Me", texts[0].mTo);
            Assert.Equal(new[] { "Me", "(555) 201-0001", "Yes, 7 pm & I'll bring the slides." }, new[] { texts[1].mFrom, texts[1].mTo, texts[1].mData });
            Assert.Equal(DateTime.Now.AddHours(-29).Date, Convert.ToDateTime(texts[1].mDate).Date);
        }

        [Fact]
        public void GetMessages_ReadsCallsAndVoicemailWithItsAudio()
        {
            List<AltetoMessage> all = AllMessages(LoggedIn());
            Assert.Contains(all, m => m.mType == "Placed" && m.mFrom == "Me" && m.mTo == "(555) 201-0002");
            Assert.Contains(all, m => m.mType == "Received" && m.mFrom == "(555) 201-0003" && m.mTo == "Me");
            Assert.Contains(all, m => m.mType == "Missed" && m.mFrom == "(555) 201-0010");
            AltetoMessage voicemail = all.Single(m => m.mType == "Voicemail");
            // Expects the seeded voicemail to use voicemail.mp3 and compares its bytes with the
            // audio that GetMessages fetched.
            Assert.Equal(File.ReadAllBytes(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "voicemail.mp3")), voicemail.mAudio);
        }

        [Fact]
        public void StartCall_ShowsInThePlacedList()
        {
            AltetoGVL gvl = LoggedIn();
            // The one-day window covers a call placed just now; the dialled digits come back
            // formatted as (555) 302-0001.
            Assert.True(gvl.StartCall(Key, "5553020001", "15552010099"));
            Assert.Contains(AllMessages(gvl, 1), m => m.mType == "Placed" && m.mTo == "(555) 302-0001");
        }

        [Fact]
        public void Logout_EndsTheSession()
        {
            AltetoGVL gvl = LoggedIn();
            gvl.Logout(Key);
            // Once signed out, SendTextMessage throws WebException, unlike the false it gives when
            // never logged in.
            Assert.Throws<WebException>(() => gvl.SendTextMessage(Key, "5552010001", "after sign-out"));
            // The refused pages fail the lists, which don't come back empty as if complete.
            Assert.Throws<InvalidOperationException>(() => gvl.GetMessageIds(Key, DateTime.Now.AddDays(-1)));
            Assert.Throws<InvalidOperationException>(() => gvl.GetMessages(Key, new List<string> { "any" }));
        }

        [Fact]
        public void TheLicenceAndMediaServer_RefusesRegistrationTheCheckAndUploads()
        {
            var gvl = new AltetoGVL();
            Assert.False(gvl.Register(Key, "user", "001122334455", "KEY"));
            Assert.False(gvl.LicenseCheck(Key, "user", "001122334455"));
            // All three calls are expected to fail without throwing: two give false and the upload
            // gives text starting with ERROR: .
            Assert.StartsWith("ERROR: ", gvl.UploadFiles(Key, "user", "001122334455", new List<AltetoFile> { new AltetoFile { FileLocation = "voicemail.mp3" } }));
        }

        [Fact]
        public void HttpUploadFile_SendsTheFileAsMultipartForm()
        {
            // Begins behind the licence check: the upload address that the media server would hand out.
            var listener = new HttpListener();
            // HttpListener only accepts prefixes ending in a slash; the fixed port has to be free
            // while the test runs.
            listener.Prefixes.Add("http://127.0.0.1:18581/upload/");
            listener.Start();
            // Each request overwrites these, so the asserts see the last of the three uploads.
            string received = null, header = null;
            Task server = Task.Run(() =>
            {
                // Three uploads: each answer is released, so no upload waits for a connection.
                for (int i = 0; i < 3; i++)
                {
                    HttpListenerContext context = listener.GetContext();
                    header = context.Request.Headers["x-alteto-auth"];
                    received = new StreamReader(context.Request.InputStream, Encoding.UTF8).ReadToEnd();
                    context.Response.Close();
                }
            });
            string file = Path.GetTempFileName();
            File.WriteAllText(file, "attached text");
            // HttpUploadFile is private; going by the asserts, it takes the x-alteto-auth header
            // value, the address, the local path, the file and field names, the content type and
            // extra form fields, and returns the address.
            MethodInfo upload = typeof(AltetoGVL).GetMethod("HttpUploadFile", BindingFlags.NonPublic | BindingFlags.Instance);
            string url = null;
            Task uploads = Task.Run(() =>
            {
                for (int i = 0; i < 3; i++)
                    url = (string)upload.Invoke(new AltetoGVL(), new object[] { "u=user", "http://127.0.0.1:18581/upload/", file, "notes.txt", "alteto_file", "text/plain",
                        new NameValueCollection { { "alteto_group", "group-1" } } });
            });
            // The uploads run on a task, so a hung request fails the test after 20 seconds instead
            // of blocking it.
            Assert.True(uploads.Wait(20000));
            server.Wait(10000);
            listener.Stop();
            Assert.Equal("http://127.0.0.1:18581/upload/", url);
            Assert.Equal("u=user", header);
            // Multipart parts separate their headers from their value with a blank line, so these
            // substrings check the form field and the file part's filename and Content-Type.
            Assert.Contains("name=\"alteto_group\"\r\n\r\ngroup-1", received);
            Assert.Contains("name=\"alteto_file\"; filename=\"notes.txt\"\r\nContent-Type: text/plain\r\n\r\nattached text", received);
        }
    }
}
