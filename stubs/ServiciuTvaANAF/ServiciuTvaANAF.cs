// Stand-in for ANAF's VAT web service (PlatitorTvaRest v4), which can't be reached from here: a small
// local service that answers POST /PlatitorTvaRest/api/v4/ws/tva from its own register, registru.json
// beside it. Start: mono ServiciuTvaANAF.exe <loopback address> <port>
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Text;
using System.Web.Script.Serialization;

public static class ServiciuTvaANAF
{
    const string Cale = "/PlatitorTvaRest/api/v4/ws/tva";

    public static void Main(string[] args)
    {
        var serializer = new JavaScriptSerializer();
        var registru = serializer.Deserialize<List<Dictionary<string, object>>>(
            File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "registru.json")));

        var listener = new HttpListener();
        listener.Prefixes.Add("http://" + args[0] + ":" + args[1] + "/");
        listener.Start();
        Console.WriteLine("Serviciul TVA ANAF asculta pe http://" + args[0] + ":" + args[1] + Cale);

        while (true)
        {
            HttpListenerContext context = listener.GetContext();
            int cod = 200;
            string raspuns;
            if (context.Request.HttpMethod != "POST" || context.Request.Url.AbsolutePath != Cale)
            {
                cod = 404;
                raspuns = serializer.Serialize(new Dictionary<string, object> { { "cod", cod }, { "message", "Not found" } });
            }
            else
            {
                try
                {
                    string corp;
                    using (var reader = new StreamReader(context.Request.InputStream, Encoding.UTF8))
                    {
                        corp = reader.ReadToEnd();
                    }
                    var found = new List<Dictionary<string, object>>();
                    var notfound = new List<long>();
                    foreach (var cerere in serializer.Deserialize<List<Dictionary<string, object>>>(corp))
                    {
                        long cui = Convert.ToInt64(cerere["cui"]);
                        var firma = registru.Find(f => Convert.ToInt64(f["cui"]) == cui);
                        if (firma == null)
                        {
                            notfound.Add(cui);
                            continue;
                        }
                        var inregistrare = new Dictionary<string, object>(firma);
                        // The stored record is the same for any date asked. Only its date field is
                        // copied from the request, whereas ANAF's service reports a company's
                        // status as of the requested date.
                        inregistrare["data"] = (string)cerere["data"];
                        found.Add(inregistrare);
                    }
                    raspuns = serializer.Serialize(new Dictionary<string, object>
                        { { "cod", cod }, { "message", "SUCCESS" }, { "found", found }, { "notfound", notfound } });
                }
                catch (Exception e)
                {
                    cod = 400;
                    raspuns = serializer.Serialize(new Dictionary<string, object> { { "cod", cod }, { "message", e.Message } });
                }
            }

            byte[] octeti = Encoding.UTF8.GetBytes(raspuns);
            context.Response.StatusCode = cod;
            context.Response.ContentType = "application/json; charset=utf-8";
            context.Response.ContentLength64 = octeti.Length;
            context.Response.OutputStream.Write(octeti, 0, octeti.Length);
            context.Response.Close();
        }
    }
}
