// Stands in for the vendor's licence/SMS/usage SOAP web services (TelravoLic, ProduxLic): licence calls always refuse, SMS and usage calls are journalled.
using System.Net;
using System.Text;
using System.Text.Encodings.Web;
using System.Text.Json;
using System.Xml.Linq;

// Usage: LicenceService [port (18080)] [journal file (licence-service.jsonl)]
int port = args.Length > 0 ? int.Parse(args[0]) : 18080;
var service = new Service(args.Length > 1 ? args[1] : "licence-service.jsonl");
var listener = new HttpListener();
listener.Prefixes.Add($"http://127.0.0.1:{port}/");
listener.Start();
Console.WriteLine($"Licence/SMS SOAP stand-in on http://127.0.0.1:{port}/ , journal {service.JournalPath}");
while (true)
{
    var ctx = await listener.GetContextAsync();
    _ = Task.Run(() => service.Handle(ctx));
}

sealed class Service
{
    const string Soap11 = "http://schemas.xmlsoap.org/soap/envelope/";
    const string Soap12 = "http://www.w3.org/2003/05/soap-envelope";

    // Operations whose result type is Struct_Result_2 (only INFO_VALID is read by callers).
    static readonly HashSet<string> Result2 = new() { "Telravo_Licence_LOG2", "Telravo_Licence_LOG3", "Telravo_Licence_LOG4", "Produx_Licence_LOG4" };
    static readonly HashSet<string> UsageLogs = new() { "Telravo_Licence_LOG", "Telravo_Licence_LOG2", "Telravo_Licence_LOG3", "Telravo_Licence_LOG4", "Produx_Licence_LOG4" };
    static readonly HashSet<string> LicenceCalls = new() { "Telravo_UserLogin", "Telravo_LicenceInsert" };

    static readonly JsonSerializerOptions JsonOut = new() { Encoder = JavaScriptEncoder.UnsafeRelaxedJsonEscaping };
    readonly object gate = new();
    // SMS_ID_U -> (OIB, PP_OZNAKA, state); rebuilt from the journal at start.
    readonly Dictionary<string, (string Oib, string Pp, string State)> sms = new();
    int smsCount;
    public readonly string JournalPath;

    public Service(string journal)
    {
        JournalPath = Path.GetFullPath(journal);
        if (!File.Exists(JournalPath)) return;
        foreach (var line in File.ReadLines(JournalPath))
        {
            var e = JsonSerializer.Deserialize<Dictionary<string, string>>(line);
            Apply(e["op"], e);
        }
    }

    public void Handle(HttpListenerContext ctx)
    {
        try
        {
            if (ctx.Request.HttpMethod != "POST")
            {
                Send(ctx, 200, "text/plain", "TelravoLic / ProduxLic SOAP stand-in. POST SOAP 1.1 or 1.2 requests here.");
                return;
            }
            string body;
            using (var r = new StreamReader(ctx.Request.InputStream, Encoding.UTF8)) body = r.ReadToEnd();
            var env = XDocument.Parse(body).Root;
            string soapNs = env.Name.NamespaceName == Soap12 ? Soap12 : Soap11;
            var call = env.Element(XName.Get("Body", env.Name.NamespaceName))?.Elements().FirstOrDefault();
            if (call == null) { Fault(ctx, soapNs, "No operation in the SOAP body."); return; }
            string op = call.Name.LocalName;
            var args = call.Elements().ToDictionary(e => e.Name.LocalName, e => e.Value);
            var (valid, message, code) = Answer(op, args);
            if (valid == null) { Fault(ctx, soapNs, "Server did not recognize the operation: " + op); return; }

            XNamespace ns = call.Name.Namespace;
            var result = new XElement(ns + (op + "Result"), new XElement(ns + "INFO_VALID", valid), new XElement(ns + "sMessage", message));
            if (!Result2.Contains(op)) result.Add(new XElement(ns + "iCodeID", code));
            XNamespace s = soapNs;
            var reply = new XDocument(new XElement(s + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", soapNs),
                new XElement(s + "Body", new XElement(ns + (op + "Response"), result))));
            Send(ctx, 200, soapNs == Soap12 ? "application/soap+xml; charset=utf-8" : "text/xml; charset=utf-8", "<?xml version=\"1.0\" encoding=\"utf-8\"?>" + reply.ToString(SaveOptions.DisableFormatting));
        }
        catch (Exception ex)
        {
            try { Fault(ctx, Soap11, ex.Message); } catch { }
        }
    }

    /// <summary>INFO_VALID, sMessage, iCodeID for an operation; INFO_VALID null for an unknown one.</summary>
    (int? Valid, string Message, int Code) Answer(string op, Dictionary<string, string> a)
    {
        string Arg(string n) => a.TryGetValue(n, out var v) ? v : "";
        if (LicenceCalls.Contains(op))
        {
            Journal(op, a);
            return (1, "Not licensed: this service issues no licence.", -1);
        }
        if (UsageLogs.Contains(op))
        {
            Journal(op, a);
            // 0 carries no service code, so the caller keeps its settings as they are.
            return (Result2.Contains(op) ? 0 : 777, "Logged.", 0);
        }
        lock (gate)
        {
            switch (op)
            {
                case "Telravo_SMS_Insert":
                    if (Arg("OIB") == "" || Arg("SMS_password") == "") return (1, "Unknown user.", -1);
                    if (Arg("SMS_Number") == "" || Arg("SMS_MESSAGE") == "") return (2, "Number and message are required.", -1);
                    if (Arg("SMS_ID_U") == "") a["SMS_ID_U"] = Guid.NewGuid().ToString();
                    Journal(op, a);
                    return (777, a["SMS_ID_U"], smsCount);
                case "Telravo_SMS_SEND_CONFIRMATION":
                case "Telravo_SMS_CANCEL":
                    if (!sms.TryGetValue(Arg("SMS_ID_U"), out var m) || m.Oib != Arg("OIB")) return (2, "No such message.", -1);
                    if (m.State != "queued") return (2, "Message is already " + m.State + ".", -1);
                    Journal(op, a);
                    return (777, Arg("SMS_ID_U"), 0);
                case "Telravo_SMS_GET_UNSENDED_SMS":
                case "Telravo_SMS_GET_UNSENDED_SMS_V2":
                    var ids = sms.Where(k => k.Value.State == "queued" && k.Value.Oib == Arg("OIB") && (op.EndsWith("V2") ? k.Value.Pp == Arg("PP") : true)).Select(k => k.Key).ToList();
                    return (ids.Count, string.Join(";", ids), ids.Count);
            }
        }
        return (null, null, 0);
    }

    void Journal(string op, Dictionary<string, string> a)
    {
        // Passwords are not written down.
        var e = a.Where(k => !k.Key.Contains("password", StringComparison.OrdinalIgnoreCase)).ToDictionary(k => k.Key, k => k.Value);
        e["op"] = op;
        e["time"] = DateTime.Now.ToString("s");
        lock (gate)
        {
            File.AppendAllText(JournalPath, JsonSerializer.Serialize(e, JsonOut) + "\n");
            Apply(op, e);
        }
    }

    void Apply(string op, Dictionary<string, string> e)
    {
        string id = e.GetValueOrDefault("SMS_ID_U", "");
        if (op == "Telravo_SMS_Insert") { sms[id] = (e.GetValueOrDefault("OIB", ""), e.GetValueOrDefault("PP_OZNAKA", ""), "queued"); smsCount++; }
        else if (op == "Telravo_SMS_SEND_CONFIRMATION" && sms.TryGetValue(id, out var m)) sms[id] = m with { State = "sent" };
        else if (op == "Telravo_SMS_CANCEL" && sms.TryGetValue(id, out var c)) sms[id] = c with { State = "cancelled" };
    }

    static void Fault(HttpListenerContext ctx, string soapNs, string text)
    {
        XNamespace s = soapNs;
        var fault = soapNs == Soap12
            ? new XElement(s + "Fault", new XElement(s + "Code", new XElement(s + "Value", "soap:Receiver")), new XElement(s + "Reason", new XElement(s + "Text", new XAttribute(XNamespace.Xml + "lang", "en"), text)))
            : new XElement(s + "Fault", new XElement("faultcode", "soap:Server"), new XElement("faultstring", text));
        var doc = new XElement(s + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", soapNs), new XElement(s + "Body", fault));
        Send(ctx, 500, soapNs == Soap12 ? "application/soap+xml; charset=utf-8" : "text/xml; charset=utf-8", "<?xml version=\"1.0\" encoding=\"utf-8\"?>" + doc.ToString(SaveOptions.DisableFormatting));
    }

    static void Send(HttpListenerContext ctx, int status, string type, string text)
    {
        var bytes = Encoding.UTF8.GetBytes(text);
        ctx.Response.StatusCode = status;
        ctx.Response.ContentType = type;
        ctx.Response.ContentLength64 = bytes.Length;
        ctx.Response.OutputStream.Write(bytes);
        ctx.Response.Close();
    }
}
