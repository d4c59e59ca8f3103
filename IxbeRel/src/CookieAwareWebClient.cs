/*
 * Extends WebClient so that each HTTP request it builds carries the stored authorization token and
 * reuses one cookie jar across calls.
 */
using System;
using System.Net;

namespace IxbeRel
{
    #region CookieAwareWebClient
    public class CookieAwareWebClient : WebClient
    {
        public string Auth { set { m_auth = value; } }

        protected override WebRequest GetWebRequest(Uri address)
        {
            WebRequest request = base.GetWebRequest(address);
            if (request is HttpWebRequest)
            {
                // A request with no form to post goes with an empty body.
                if (request.ContentLength < 0)
                    request.ContentLength = 0;
                // If Auth was never set, the header is still sent, with nothing after the prefix.
                request.Headers.Add("Authorization", "GoogleLogin auth=" + m_auth);
                (request as HttpWebRequest).CookieContainer = m_container;
            }
            return request;
        }
        /// <summary>
        /// There is one container per client instance, so cookies set by earlier responses are
        /// resent on later requests from the same client.
        /// </summary>
        private CookieContainer m_container = new CookieContainer();
        private string m_auth = string.Empty;
    }
    #endregion
}
