// Stands in for two outside services the partner card asks (frm_BASE_Company_FOOL "Provjera OIB-a"), on 127.0.0.1,
// both answering from the companies of companies.json (beside the program, or the file given as third argument):
// - the EU VIES VAT-number check (REST, API_VIES): GET .../ms/{country}/vat/{number}
//   -> 200 {isValid, userError: VALID | INVALID | INVALID_INPUT, countryCode, vatNumber, requestDate, name, address}
//   (address as VIES gives it: "STREET NUMBER\nZIP TOWN" in capitals; a country outside the EU: INVALID_INPUT);
// - the Croatian court register's public data (sudreg, cls_SudskiRegistarAPI):
//   GET .../detalji_subjekta?tip_identifikatora=oib|mbs&identifikator=X -> 200 the subject (oib, mbs, tvrtka,
//   skracena_tvrtka, sjediste, email_adrese: none for a company without one) of a Croatian company, 404 {greska} for none, 400 for another identifier.
// Any prefix before /ms/ or /detalji_subjekta is accepted (the program's settings: .../vies and .../sudreg).
// Every request is journalled.
using System.Net;
using System.Text;
using System.Text.Json.Nodes;

// Usage: CompanyRegisters [port (18470)] [journal file (company-registers.log)] [data file (companies.json)]
int port = args.Length > 0 ? int.Parse(args[0]) : 18470;
string journal = args.Length > 1 ? args[1] : "company-registers.log";
string dataFile = args.Length > 2 ? args[2] : Path.Combine(AppContext.BaseDirectory, "companies.json");
JsonArray companies = JsonNode.Parse(File.ReadAllText(dataFile)).AsArray();
string[] eu = "AT BE BG CY CZ DE DK EE EL ES FI FR HR HU IE IT LT LU LV MT NL PL PT RO SE SI SK XI".Split(' ');
var listener = new HttpListener();
listener.Prefixes.Add($"http://127.0.0.1:{port}/");
listener.Start();
Console.WriteLine($"VIES and court-register stand-in on http://127.0.0.1:{port}/vies and /sudreg ({companies.Count} companies), journal {journal}");
var gate = new object();
while (true)
{
    var ctx = await listener.GetContextAsync();
    _ = Task.Run(() => Handle(ctx));
}

void Handle(HttpListenerContext ctx)
{
    string path = ctx.Request.Url.AbsolutePath.TrimEnd('/');
    (int status, string reply) = (404, new JsonObject { ["greska"] = "Nepoznata adresa " + path }.ToJsonString());
    try
    {
        int ms = path.IndexOf("/ms/");
        if (ms >= 0)
        {
            string[] p = path.Substring(ms + 4).Split('/');
            if (p.Length == 3 && p[1] == "vat") (status, reply) = (200, Vies(p[0].ToUpperInvariant(), Uri.UnescapeDataString(p[2])).ToJsonString());
        }
        else if (path.EndsWith("/detalji_subjekta"))
            (status, reply) = Register(ctx.Request.QueryString["tip_identifikatora"], ctx.Request.QueryString["identifikator"]);
    }
    catch (Exception ex) { (status, reply) = (400, new JsonObject { ["greska"] = ex.Message }.ToJsonString()); }
    lock (gate) File.AppendAllText(journal, $"{DateTime.Now:O} {ctx.Request.HttpMethod} {ctx.Request.Url.PathAndQuery}\n>> {status} {reply}\n");
    var b = Encoding.UTF8.GetBytes(reply);
    ctx.Response.StatusCode = status;
    ctx.Response.ContentType = "application/json; charset=utf-8";
    ctx.Response.OutputStream.Write(b, 0, b.Length);
    ctx.Response.Close();
}

JsonObject Vies(string country, string number)
{
    number = number.Replace(" ", "").ToUpperInvariant();
    var c = companies.FirstOrDefault(x => (string)x["country"] == country && (string)x["vat"] == number);
    var answer = new JsonObject
    {
        ["isValid"] = c != null,
        ["requestDate"] = DateTime.UtcNow.ToString("yyyy-MM-ddTHH:mm:ss.fffZ"),
        ["userError"] = !eu.Contains(country) ? "INVALID_INPUT" : c != null ? "VALID" : "INVALID",
        ["countryCode"] = country,
        ["vatNumber"] = number,
        ["name"] = c == null ? "---" : ((string)c["name"]).ToUpperInvariant(),
        ["address"] = c == null ? "---" : $"{c["street"]} {c["houseNumber"]}{c["houseSub"]}\n{c["zip"]} {c["town"]}".ToUpperInvariant()
    };
    return answer;
}

(int, string) Register(string kind, string id)
{
    if (kind != "oib" && kind != "mbs") return (400, new JsonObject { ["greska"] = "Nepoznat tip identifikatora " + kind }.ToJsonString());
    var c = companies.FirstOrDefault(x => (string)x["country"] == "HR" && (kind == "oib" ? (string)x["vat"] == id : Convert.ToString((int?)x["mbs"]) == id));
    if (c == null) return (404, new JsonObject { ["greska"] = "Subjekt nije pronađen." }.ToJsonString());
    var subject = new JsonObject
    {
        ["mbs"] = (int)c["mbs"],
        ["potpuni_mbs"] = ((int)c["mbs"]).ToString("D9"),
        ["oib"] = long.Parse((string)c["vat"]),
        ["potpuni_oib"] = (string)c["vat"],
        ["status"] = 1,
        ["tvrtka"] = new JsonObject { ["ime"] = (string)c["name"] },
        ["skracena_tvrtka"] = new JsonObject { ["ime"] = (string)c["shortName"] },
        ["sjediste"] = new JsonObject { ["ulica"] = (string)c["street"], ["kucni_broj"] = (int)c["houseNumber"], ["kucni_podbroj"] = (string)c["houseSub"], ["naziv_naselja"] = (string)c["town"] },
        ["email_adrese"] = string.IsNullOrEmpty((string)c["email"]) ? new JsonArray() : new JsonArray(new JsonObject { ["adresa"] = (string)c["email"] })
    };
    return (200, subject.ToJsonString());
}
