// The stand-ins' HTTP requests to the device stand-in's sensor monitor, with basic authentication.
using System;
using System.IO;
using System.Net;
using System.Text;

namespace ComStandIn
{
    internal static class Http
    {
        // Opens the response of GET http://ip:port/path; a refused login or no answer throws
        // a WebException whose message says why
        public static Stream Get(string ip, int port, string path, string user, string password)
        {
            var request = (HttpWebRequest)WebRequest.Create("http://" + ip + ":" + port + path);
            request.Proxy = null;
            request.Timeout = 5000;
            request.Headers["Authorization"] = "Basic " + Convert.ToBase64String(Encoding.UTF8.GetBytes(user + ":" + password));
            return request.GetResponse().GetResponseStream();
        }

        public static byte[] Read(string ip, int port, string path, string user, string password)
        {
            using (Stream response = Get(ip, port, path, user, password))
            using (var data = new MemoryStream())
            {
                response.CopyTo(data);
                return data.ToArray();
            }
        }
    }
}
