// Stand-in for the booking service that the PelnoVan library calls (not the real service).
// It answers GetCustomerData and GetResourceData on http://127.0.0.1:PORT/ from a data file
// (clients id -> key, customers with their resources, bookings); data.json beside it by default.
// Usage: mono PelnoVanService.exe PORT [DATAFILE]
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Security.Cryptography;
using System.Text;
using System.Web.Script.Serialization;

namespace PelnoVanService
{
    static class Program
    {
        const string Api = "1.1.13";
        const string Format = "yyyy-MM-dd HH:mm:ss";
        static readonly JavaScriptSerializer Json = new JavaScriptSerializer();

        static void Main(string[] args)
        {
            string file = args.Length > 1 ? args[1] : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data.json");
            var data = (Dictionary<string, object>)Json.DeserializeObject(File.ReadAllText(file));
            string prefix = "http://127.0.0.1:" + args[0] + "/";
            var listener = new HttpListener();
            listener.Prefixes.Add(prefix);
            listener.Start();
            Console.WriteLine("PelnoVanService listening on " + prefix);
            while (true)
            {
                HttpListenerContext ctx = listener.GetContext();
                int code = 200;
                string body;
                try
                {
                    using (var reader = new StreamReader(ctx.Request.InputStream, Encoding.UTF8))
                        body = Answer(data, reader.ReadToEnd(), ref code);
                }
                catch (Exception e)
                {
                    code = 400;
                    body = Reply(code, e.Message, null);
                }
                byte[] bytes = Encoding.UTF8.GetBytes(body);
                ctx.Response.StatusCode = code;
                ctx.Response.ContentType = "application/json";
                ctx.Response.ContentLength64 = bytes.Length;
                ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
                ctx.Response.Close();
            }
        }

        static string Answer(Dictionary<string, object> data, string text, ref int code)
        {
            var request = (Dictionary<string, object>)Json.DeserializeObject(text);
            var client = (Dictionary<string, object>)request["client"];
            var payload = (Dictionary<string, object>)request["payload"];
            string method = (string)request["method"];
            if (method != "GetCustomerData" && method != "GetResourceData")
                return Reply(code = 400, "Unknown method", null);
            if ((string)client["api"] != Api)
                return Reply(code = 400, "Unsupported api version", null);
            var clients = (Dictionary<string, object>)data["clients"];
            string id = (string)client["id"];
            if (!clients.ContainsKey(id))
                return Reply(code = 403, "Unknown client", null);
            // Token: lower-case hex HMAC-SHA1 of time + id + method, keyed by the client key text
            var hmac = new HMACSHA1(Encoding.ASCII.GetBytes((string)clients[id]));
            byte[] hash = hmac.ComputeHash(Encoding.ASCII.GetBytes((string)client["time"] + id + method));
            if (BitConverter.ToString(hash).Replace("-", "").ToLower() != (string)client["token"])
                return Reply(code = 403, "Bad token", null);

            if (method == "GetCustomerData")
            {
                var asked = ((IEnumerable)payload["customers"]).Cast<string>().ToList();
                var customers = ((IEnumerable)data["customers"]).Cast<Dictionary<string, object>>()
                    .Where(c => asked.Contains((string)c["id"])).ToList();
                return Reply(200, "OK", new { customers });
            }
            var resources = ((IEnumerable)payload["resources"]).Cast<string>().ToList();
            DateTime start = Time(payload["start"]), end = Time(payload["end"]);
            var list = ((IEnumerable)data["bookings"]).Cast<Dictionary<string, object>>()
                .Where(b => resources.Contains((string)b["resource"]) && Time(b["start"]) >= start && Time(b["end"]) <= end)
                .ToList();
            return Reply(200, "OK", new { list });
        }

        static DateTime Time(object text)
        {
            return DateTime.ParseExact((string)text, Format, CultureInfo.InvariantCulture);
        }

        // server.time goes out as text (seconds since 1970, UTC), the form the library reads
        static string Reply(int code, string msg, object payload)
        {
            string time = ((long)(DateTime.UtcNow - new DateTime(1970, 1, 1)).TotalSeconds).ToString();
            var status = new { code = code.ToString(), msg };
            var server = new { api = Api, time };
            if (payload == null)
                return Json.Serialize(new { status, server });
            return Json.Serialize(new { status, server, payload });
        }
    }
}
