/*
 * Sends HTTP GET and POST requests through HttpWebRequest and returns a Response that pairs the
 * HttpWebResponse with its fully buffered body. PostAsync and GetAsync both go through
 * ExecuteAsync, which copies same-named properties from an Options object onto the request before
 * sending. ExecuteAsync reads the body into Bytes, and Response.Body decodes those bytes as UTF-8
 * on first access. HTTP error statuses that carry a response come back as ordinary Response
 * objects, not exceptions.
 */
using System;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Text;
using System.IO;
using System.Threading.Tasks;
using AsyncMethods.WebRequest;
using System.Reflection;
using System.Collections.Generic;

namespace AsyncMethods.WebRequest
{
    public static class modRequest
    {
        public static Task<Response> PostAsync(string url, Options options = null)
        {
            return ExecuteAsync(Method.Post, url, options);
        }

        public static Task<Response> GetAsync(string url, Options options = null)
        {
            return ExecuteAsync(Method.Get, url, options);
        }

        public static async Task<Response> ExecuteAsync(Method type, string url, Options options = null)
        {
            HttpWebRequest request = (HttpWebRequest)HttpWebRequest.Create(url);
            // Copies every readable Options property whose name matches a writable request
            // property, so Headers, for example, replaces the request's header collection.
            if (options != null)
                request.CopyProperties(options);
            // Method.Post becomes "POST" and Method.Get becomes "GET".
            request.Method = type.ToString().ToUpper();
            // Set after the copy, so a ContentLength from Options never survives and no request
            // body is sent.
            request.ContentLength = 0;

            HttpWebResponse webResponse;

            try
            {
                webResponse = (HttpWebResponse)await request.GetResponseAsync();
            }
            catch (WebException ex)
            {
                // Failures with no response, such as name resolution errors, propagate to the
                // caller. A 4xx or 5xx reply is kept so the caller can read its status and body.
                if (ex.Response == null)
                    throw;
                webResponse = (HttpWebResponse)ex.Response;
            }
            catch (Exception ex)
            {
                throw;
            }

            // The body is read here, before returning, so the response stream is already disposed
            // while the status and headers stay readable through Result.
            Response result = new Response
            {
                Result = webResponse,
                Bytes = GetBytes(webResponse)
            };

            return result;
        }

        /// <summary>
        /// Buffers the whole body into memory and disposes the response stream.
        /// </summary>
        static byte[] GetBytes(HttpWebResponse response)
        {
            byte[] res;
            using (Stream stream = response.GetResponseStream())
            using (MemoryStream ms = new MemoryStream())
            {
                stream.CopyTo(ms);
                res = ms.ToArray();
            }
            return res;
        }

        private static Encoding GetDefaultEncoding()
        {
            UTF8Encoding utf = new UTF8Encoding();
            return utf;
        }

        public static string GetString(this byte[] bytes, Encoding encode = null)
        {
            if (encode == null)
                encode = GetDefaultEncoding();
            return encode.GetString(bytes);
        }

        /// <summary>
        /// Matches properties by exact name. Unmatched ones are ignored, and a value whose type the
        /// target cannot accept makes SetValue throw.
        /// </summary>
        static void CopyProperties<T1, T2>(this T1 dest, T2 src)
        {
            PropertyInfo[] properties = src.GetType().GetProperties();
            PropertyInfo[] dprops = dest.GetType().GetProperties();

            foreach (PropertyInfo srcProp in properties)
            {
                if (srcProp.CanRead)
                {
                    PropertyInfo targetProperty = dprops.FirstOrDefault(x => x.Name == srcProp.Name);
                    if (targetProperty != default(PropertyInfo) && targetProperty.CanWrite)
                    {
                        // An indexer with one parameter is read with a single null index. Other
                        // properties are read with no index arguments.
                        object value = srcProp.GetValue(src, srcProp.GetIndexParameters().Count() == 1 ? new object[1] : null);
                        targetProperty.SetValue(dest, value);
                    }
                }
            }
        }
    }

    public class Response
    {
        /// <summary>
        /// Decodes Bytes once and caches the text. It stays null when Bytes is null, as in
        /// responses built only from ResultInsert.
        /// </summary>
        public string Body
        {
            get
            {
                if (_body == null && Bytes != null)
                    _body = Bytes.GetString();
                return _body;
            }
        }
        public HttpWebResponse Result { get; set; } = null;
        /// <summary>
        /// Holds the HttpClient reply for JSON posts. In that case Result and Bytes stay null.
        /// </summary>
        public HttpResponseMessage ResultInsert { get; set; } = null;
        public byte[] Bytes { get; set; } = null;
        private string _body = null;
    }
}
