// Stands in for the tax authority's fiscalisation SOAP service (CIS FiskalizacijaService, schema f73) on 127.0.0.1:
// EchoRequest -> EchoResponse with the same text; RacunZahtjev / PoslovniProstorZahtjev / NapojnicaZahtjev -> their
// Odgovor with Zaglavlje (IdPoruke, DatumVrijeme) and, for a bill, a new JIR; ProvjeraZahtjev -> ProvjeraOdgovor.
// A request whose XML signature is missing or does not verify, or a bill without its protection code (ZastKod),
// gets the service's error reply (Greske/Greska: SifraGreske, PorukaGreske). Every request is journalled.
using System.Net;
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography.Xml;
using System.Text;
using System.Xml;

// Usage: FiskalizacijaService [port (18449)] [journal file (fiskalizacija-service.log)]
int port = args.Length > 0 ? int.Parse(args[0]) : 18449;
string journal = args.Length > 1 ? args[1] : "fiskalizacija-service.log";
var listener = new HttpListener();
listener.Prefixes.Add($"http://127.0.0.1:{port}/");
listener.Start();
Console.WriteLine($"Fiscalisation stand-in on http://127.0.0.1:{port}/FiskalizacijaService , journal {journal}");
var gate = new object();
while (true)
{
    var ctx = await listener.GetContextAsync();
    _ = Task.Run(() => Handle(ctx));
}

void Handle(HttpListenerContext ctx)
{
    string body = new StreamReader(ctx.Request.InputStream, Encoding.UTF8).ReadToEnd();
    string reply; int status = 200;
    try { (reply, status) = Answer(body); }
    catch (Exception ex) { reply = Fault(ex.Message); status = 500; }
    lock (gate) File.AppendAllText(journal, $"{DateTime.Now:O}\n<< {body}\n>> {reply}\n");
    var b = Encoding.UTF8.GetBytes(reply);
    ctx.Response.StatusCode = status;
    ctx.Response.ContentType = "text/xml; charset=utf-8";
    ctx.Response.OutputStream.Write(b, 0, b.Length);
    ctx.Response.Close();
}

(string, int) Answer(string body)
{
    const string F73 = "http://www.apis-it.hr/fin/2012/types/f73";
    var doc = new XmlDocument { PreserveWhitespace = true };
    doc.LoadXml(body);
    var req = doc.GetElementsByTagName("*").Cast<XmlElement>().FirstOrDefault(e => e.NamespaceURI == F73 && (e.LocalName.EndsWith("Zahtjev") || e.LocalName == "EchoRequest"));
    if (req == null) return (Fault("Nepoznat zahtjev."), 500);
    if (req.LocalName == "EchoRequest")
        return (Envelope($"<tns:EchoResponse xmlns:tns=\"{F73}\">{WebUtility.HtmlEncode(req.InnerText)}</tns:EchoResponse>"), 200);

    string name = req.LocalName.Substring(0, req.LocalName.Length - "Zahtjev".Length);
    string idPoruke = req.GetElementsByTagName("IdPoruke", F73).Cast<XmlNode>().FirstOrDefault()?.InnerText ?? Guid.NewGuid().ToString();
    string error = CheckSignature(doc, req);
    if (error == null && name == "Racun" && string.IsNullOrWhiteSpace(req.GetElementsByTagName("ZastKod", F73).Cast<XmlNode>().FirstOrDefault()?.InnerText))
        error = "s005|Nedostaje zaštitni kod izdavatelja (ZastKod).";
    string head = $"<tns:Zaglavlje><tns:IdPoruke>{idPoruke}</tns:IdPoruke><tns:DatumVrijeme>{DateTime.Now:dd.MM.yyyyTHH:mm:ss}</tns:DatumVrijeme></tns:Zaglavlje>";
    string inner;
    if (error != null)
    {
        var p = error.Split('|');
        inner = head + $"<tns:Greske><tns:Greska><tns:SifraGreske>{p[0]}</tns:SifraGreske><tns:PorukaGreske>{WebUtility.HtmlEncode(p[1])}</tns:PorukaGreske></tns:Greska></tns:Greske>";
    }
    else
        inner = head + (name == "Racun" ? $"<tns:Jir>{Guid.NewGuid()}</tns:Jir>" : "");
    return (Envelope($"<tns:{name}Odgovor xmlns:tns=\"{F73}\" Id=\"{name}Odgovor\">{inner}</tns:{name}Odgovor>"), 200);
}

// The enveloped signature of the request element, checked with the certificate it carries; null when it verifies.
string CheckSignature(XmlDocument doc, XmlElement req)
{
    var sig = req.GetElementsByTagName("Signature", SignedXml.XmlDsigNamespaceUrl).Cast<XmlElement>().FirstOrDefault();
    if (sig == null) return "s004|Neispravan digitalni potpis (potpis nedostaje).";
    var signed = new SignedXml(req);
    signed.LoadXml(sig);
    var cert = sig.GetElementsByTagName("X509Certificate", SignedXml.XmlDsigNamespaceUrl).Cast<XmlNode>().FirstOrDefault();
    if (cert == null) return "s004|Neispravan digitalni potpis (nema certifikata).";
    var x509 = X509CertificateLoader.LoadCertificate(Convert.FromBase64String(cert.InnerText.Trim()));
    return signed.CheckSignature(x509, true) ? null : "s004|Neispravan digitalni potpis.";
}

static string Envelope(string inner) =>
    "<?xml version=\"1.0\" encoding=\"UTF-8\"?><soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\"><soap:Body>" + inner + "</soap:Body></soap:Envelope>";

static string Fault(string message) =>
    Envelope($"<soap:Fault><faultcode>soap:Client</faultcode><faultstring>{WebUtility.HtmlEncode(message)}</faultstring></soap:Fault>");
