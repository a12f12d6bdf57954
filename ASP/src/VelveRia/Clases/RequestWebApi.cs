/*
 * Sends any object as JSON over HTTP and wraps the outcome in a Reply. On success result is 1 and
 * data holds the cleaned response text. On any exception result is 0 and message holds the
 * exception text, so no exception leaves Send.
 */
using System;
using System.IO;
using System.Net;
using System.Web;

namespace velveRia.Clases
{
    public class RequestWebApi
    {
        public Reply Send<T>(string url, T objectRequest, string method = "POST")
        {
            Reply reply = new Reply();

            string respuestString = string.Empty;
            try
            {
                var jsonObj = Newtonsoft.Json.JsonConvert.SerializeObject(objectRequest);

                WebRequest httpWebRequest = HttpWebRequest.Create(url);
                httpWebRequest.Method = method;
                httpWebRequest.PreAuthenticate = true;
                httpWebRequest.ContentType = "application/json;charset=utf-8'";
                // Timeout is in milliseconds, so 10 seconds.
                httpWebRequest.Timeout = 10000;

                using (var streamWriter = new StreamWriter(httpWebRequest.GetRequestStream()))
                {
                    streamWriter.Write(jsonObj);
                    streamWriter.Flush();
                }

                // For error status codes GetResponse throws, and the catch below turns that into a
                // failed Reply.
                var httpResponse = (HttpWebResponse)httpWebRequest.GetResponse();

                using (var streamReader = new StreamReader(httpResponse.GetResponseStream()))
                {
                    respuestString = streamReader.ReadToEnd();
                }
                


                // Strips the outer quotes and then every backslash. For example, a body of
                // "{\"a\":1}" becomes {"a":1}. The data is still a string and is not parsed.
                respuestString = respuestString.TrimStart('\"');
                respuestString = respuestString.TrimEnd('\"');

                respuestString = respuestString.Replace(@"\", "");

                reply.result = 1;
                reply.data = respuestString;
            }
            catch (Exception ex)
            {
                reply.result = 0;

                reply.message = ex.Message;
            }


            return reply;
        }
    }
}
