/*
 * Sends PostData as a UTF-8 JSON body to EndPoint and returns the whole answer body as one string.
 * The only verb defined is POST.
 */
using System.IO;
using System.Net;
using System.Text;

namespace lorsadexANAFIntegration2020.net.ERP_2020
{
    public enum HttpVerb
    {
        POST
    }

    /// <summary>
    /// Sends PostData as a JSON body to EndPoint and gives back the body of the answer.
    /// </summary>
    public class lorsadexRestClient
    {
        public string EndPoint { get; set; }
        public HttpVerb Method { get; set; }
        public string PostData { get; set; }

        public string MakeRequest()
        {
            var request = (HttpWebRequest)WebRequest.Create(EndPoint);
            request.Method = Method.ToString();
            request.ContentType = "application/json";
            // A null PostData makes GetBytes throw before any connection is opened.
            byte[] bytes = Encoding.UTF8.GetBytes(PostData);
            // ContentLength has to be set before GetRequestStream is called, because the body
            // length is sent ahead of the body itself.
            request.ContentLength = bytes.Length;
            using (Stream body = request.GetRequestStream())
            {
                body.Write(bytes, 0, bytes.Length);
            }
            // GetResponse throws a WebException for error statuses such as 404 or 400, so those
            // bodies never reach ReadToEnd here.
            using (var response = (HttpWebResponse)request.GetResponse())
            using (var reader = new StreamReader(response.GetResponseStream()))
            {
                return reader.ReadToEnd();
            }
        }
    }
}
