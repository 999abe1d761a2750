// Stands in for the e-invoice intermediary's REST service (API v2) on 127.0.0.1:
// POST /api/v2/document/send {softwareId, document: UBL 2.1 XML} -> 200 {"id": n}; the document is kept with its
// number (cbc:ID), issue date, payable amount and the parties' names and OIBs;
// GET /api/v2/document/outgoing[?issuedFrom=ISO date] -> 200 [the kept documents with status 3 (sent)].
// No Authorization header: 401; no softwareId, a document that is not UBL Invoice/CreditNote XML, or one without
// number, supplier OIB or buyer OIB: 400 {"message": ...}. Every request is journalled.
using System.Net;
using System.Text;
using System.Text.Json;
using System.Text.Json.Nodes;
using System.Xml;

// Usage: EracunService [port (18450)] [journal file (eracun-service.log)]
int port = args.Length > 0 ? int.Parse(args[0]) : 18450;
string journal = args.Length > 1 ? args[1] : "eracun-service.log";
var listener = new HttpListener();
listener.Prefixes.Add($"http://127.0.0.1:{port}/");
listener.Start();
Console.WriteLine($"e-invoice stand-in on http://127.0.0.1:{port}/api/v2 , journal {journal}");
var gate = new object();
var sent = new List<JsonObject>();
while (true)
{
    var ctx = await listener.GetContextAsync();
    _ = Task.Run(() => Handle(ctx));
}

void Handle(HttpListenerContext ctx)
{
    string body = new StreamReader(ctx.Request.InputStream, Encoding.UTF8).ReadToEnd();
    string path = ctx.Request.Url.AbsolutePath.TrimEnd('/');
    (int status, string reply) = (404, Error("Nepoznata adresa " + path));
    try
    {
        if (string.IsNullOrWhiteSpace(ctx.Request.Headers["Authorization"])) (status, reply) = (401, Error("Nedostaje token (Authorization)."));
        else if (ctx.Request.HttpMethod == "POST" && path == "/api/v2/document/send") (status, reply) = Send(body);
        else if (ctx.Request.HttpMethod == "GET" && path == "/api/v2/document/outgoing") (status, reply) = (200, Outgoing(ctx.Request.QueryString["issuedFrom"]));
    }
    catch (Exception ex) { (status, reply) = (400, Error(ex.Message)); }
    lock (gate) File.AppendAllText(journal, $"{DateTime.Now:O} {ctx.Request.HttpMethod} {ctx.Request.Url.PathAndQuery}\n<< {body}\n>> {status} {reply}\n");
    var b = Encoding.UTF8.GetBytes(reply);
    ctx.Response.StatusCode = status;
    ctx.Response.ContentType = "application/json; charset=utf-8";
    ctx.Response.OutputStream.Write(b, 0, b.Length);
    ctx.Response.Close();
}

(int, string) Send(string body)
{
    var req = JsonNode.Parse(body)?.AsObject() ?? throw new Exception("Prazan zahtjev.");
    if (string.IsNullOrWhiteSpace((string)req["softwareId"])) return (400, Error("Nedostaje softwareId."));
    var doc = new XmlDocument();
    doc.LoadXml((string)req["document"] ?? throw new Exception("Nedostaje dokument."));
    var root = doc.DocumentElement;
    if (!(root.LocalName is "Invoice" or "CreditNote") || !root.NamespaceURI.StartsWith("urn:oasis:names:specification:ubl:schema:xsd:"))
        return (400, Error("Dokument nije UBL 2.1 račun."));
    const string CBC = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2";
    const string CAC = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2";
    string Child(XmlNode n, string name) => n?.ChildNodes.Cast<XmlNode>().FirstOrDefault(c => c.LocalName == name && c.NamespaceURI == CBC)?.InnerText?.Trim() ?? "";
    XmlNode Party(string role) => root.GetElementsByTagName(role, CAC).Cast<XmlNode>().FirstOrDefault()?.ChildNodes.Cast<XmlNode>().FirstOrDefault(c => c.LocalName == "Party");
    string Oib(XmlNode party) => party == null ? "" : Child(party, "EndpointID");
    string Name(XmlNode party) => party?.SelectSingleNode(".//*[local-name()='PartyLegalEntity']/*[local-name()='RegistrationName']")?.InnerText
                                  ?? party?.SelectSingleNode(".//*[local-name()='PartyName']/*[local-name()='Name']")?.InnerText ?? "";
    XmlNode supplier = Party("AccountingSupplierParty"), customer = Party("AccountingCustomerParty");
    string number = Child(root, "ID");
    if (number == "") return (400, Error("Račun nema broj (cbc:ID)."));
    if (Oib(supplier) == "" || Oib(customer) == "") return (400, Error("Nedostaje OIB izdavatelja ili primatelja (cbc:EndpointID)."));
    string amount = root.SelectSingleNode("//*[local-name()='LegalMonetaryTotal']/*[local-name()='PayableAmount']")?.InnerText ?? "0";
    JsonObject kept;
    lock (gate)
    {
        kept = new JsonObject
        {
            ["id"] = sent.Count + 1, ["insertedOn"] = DateTime.Now, ["modifiedOn"] = DateTime.Now, ["documentId"] = number,
            ["documentType"] = root.LocalName, ["issuedOn"] = DateTime.Parse(Child(root, "IssueDate")),
            ["amount"] = double.Parse(amount, System.Globalization.CultureInfo.InvariantCulture), ["currency"] = Child(root, "DocumentCurrencyCode"),
            ["supplierPartyName"] = Name(supplier), ["supplierPartyVATId"] = Oib(supplier), ["customerPartyName"] = Name(customer),
            ["customerPartyVATId"] = Oib(customer), ["status"] = 3
        };
        sent.Add(kept);
    }
    return (200, new JsonObject { ["id"] = (int)kept["id"] }.ToJsonString());
}

string Outgoing(string issuedFrom)
{
    DateTime from = string.IsNullOrEmpty(issuedFrom) ? DateTime.MinValue : DateTime.Parse(issuedFrom, null, System.Globalization.DateTimeStyles.RoundtripKind).Date;
    lock (gate) return new JsonArray(sent.Where(d => (DateTime)d["issuedOn"] >= from).Select(d => (JsonNode)d.DeepClone()).ToArray()).ToJsonString();
}

static string Error(string message) => new JsonObject { ["message"] = message }.ToJsonString();
