// Stands in for the plant-protection products' sales connector (FIS, .../api/external/v1) on 127.0.0.1:
// GET  plant-protection-product?startDate&endDate&usageTypesContains -> 200 [the registry's products with packagings];
// POST verify/participant {oib, type: seller|customer} -> 200 {expertLevel, expertLevelCode} for a valid OIB
//      (ISO 7064 mod 11,10), else 400 {verificationErrorCode, verificationErrorMessage, verificationErrorMessageEng};
// POST verify/product {customerOib, products: [{pppId, packagingId}]} -> 200 [] when every packaging is in the registry
//      and registered today, else 400 [{pppId, packagingId, verificationError...}] per refused packaging;
// POST sales [{pppId, packagingId, oibSeller, oibCustomer, transactionId, quantityPerPackage, pricePerPackage,
//      dateOfSale}] -> 200 [] when every sale names a registered packaging, a customer OIB and a transaction, else 400
//      {verificationError...} of the first refused sale.
// No X-API-KEY header: 401. Every request is journalled. Any prefix before /api/external/v1 is accepted.
using System.Net;
using System.Text;
using System.Text.Json.Nodes;

// Usage: FisSalesService [port (18460)] [journal file (fis-sales-service.log)]
int port = args.Length > 0 ? int.Parse(args[0]) : 18460;
string journal = args.Length > 1 ? args[1] : "fis-sales-service.log";
string today = DateTime.Today.ToString("yyyy-MM-dd");
// The registry: product 7001 with two packagings (usage 1: everyone; usage 2: professional users), product 7002 whose
// registration has ended (its packaging may no longer be sold).
JsonArray registry = JsonNode.Parse($$"""
[{"pppId":7001,"productName":"Fungicid A","productDescription":"Fungicid za vinovu lozu","registrationDate":"2020-01-15","registrationEndDate":"2030-01-15","expiryDateForSaleOfStock":null,"expiryDateForSaleAndUseOfStock":null,"unitOfMeasure":"l","registrationOwner":"Agro d.o.o.",
  "packaging":[{"id":8001,"type":"boca","registrationDate":"2020-01-15","registrationEndDate":"2030-01-15","approvedQuantity":"1","usageTypeCode":1,"usageTypes":["neprofesionalna"]},
               {"id":8002,"type":"kanistar","registrationDate":"2020-01-15","registrationEndDate":"2030-01-15","approvedQuantity":"10","usageTypeCode":2,"usageTypes":["profesionalna"]}]},
 {"pppId":7002,"productName":"Herbicid B","productDescription":"Herbicid","registrationDate":"2015-03-01","registrationEndDate":"2020-03-01","expiryDateForSaleOfStock":"2021-03-01","expiryDateForSaleAndUseOfStock":"2022-03-01","unitOfMeasure":"kg","registrationOwner":"Agro d.o.o.",
  "packaging":[{"id":8003,"type":"vreća","registrationDate":"2015-03-01","registrationEndDate":"2020-03-01","approvedQuantity":"5","usageTypeCode":1,"usageTypes":["neprofesionalna"]}]}]
""").AsArray();
var listener = new HttpListener();
listener.Prefixes.Add($"http://127.0.0.1:{port}/");
listener.Start();
Console.WriteLine($"FIS sales-connector stand-in on http://127.0.0.1:{port}/api/external/v1 , journal {journal}");
var gate = new object();
while (true)
{
    var ctx = await listener.GetContextAsync();
    _ = Task.Run(() => Handle(ctx));
}

void Handle(HttpListenerContext ctx)
{
    string body = new StreamReader(ctx.Request.InputStream, Encoding.UTF8).ReadToEnd();
    string path = ctx.Request.Url.AbsolutePath.TrimEnd('/');
    int at = path.IndexOf("/api/external/v1/");
    string call = at < 0 ? path : path.Substring(at + "/api/external/v1/".Length);
    (int status, string reply) = (404, Error(404, "Nepoznata adresa " + path).ToJsonString());
    try
    {
        if (string.IsNullOrWhiteSpace(ctx.Request.Headers["X-API-KEY"])) (status, reply) = (401, Error(401, "Nedostaje API ključ.").ToJsonString());
        else if (ctx.Request.HttpMethod == "GET" && call == "plant-protection-product") (status, reply) = (200, registry.ToJsonString());
        else if (ctx.Request.HttpMethod == "POST" && call == "verify/participant") (status, reply) = Participant(JsonNode.Parse(body));
        else if (ctx.Request.HttpMethod == "POST" && call == "verify/product") (status, reply) = Refusals(JsonNode.Parse(body)?["products"]?.AsArray(), false);
        else if (ctx.Request.HttpMethod == "POST" && call == "sales") (status, reply) = Refusals(JsonNode.Parse(body)?.AsArray(), true);
    }
    catch (Exception ex) { (status, reply) = (400, Error(400, ex.Message).ToJsonString()); }
    lock (gate) File.AppendAllText(journal, $"{DateTime.Now:O} {ctx.Request.HttpMethod} {ctx.Request.Url.PathAndQuery}\n<< {body}\n>> {status} {reply}\n");
    var b = Encoding.UTF8.GetBytes(reply);
    ctx.Response.StatusCode = status;
    ctx.Response.ContentType = "application/json; charset=utf-8";
    ctx.Response.OutputStream.Write(b, 0, b.Length);
    ctx.Response.Close();
}

(int, string) Participant(JsonNode req)
{
    string oib = (string)req?["oib"] ?? "";
    if (!ValidOib(oib)) return (400, Error(1, "Neispravan OIB sudionika " + oib + ".").ToJsonString());
    if ((string)req["type"] is not ("seller" or "customer")) return (400, Error(2, "Nepoznat tip sudionika.").ToJsonString());
    return (200, new JsonObject { ["expertLevel"] = "profesionalni korisnik", ["expertLevelCode"] = 2 }.ToJsonString());
}

// Each packaging (or sale) not in the registry, not registered today, or (for a sale) without customer or transaction
// is refused; none refused: 200 [].
(int, string) Refusals(JsonArray items, bool sales)
{
    if (items == null || items.Count == 0) return (400, new JsonArray(Error(3, "Nema proizvoda.")).ToJsonString());
    var refused = new JsonArray();
    foreach (var it in items)
    {
        int ppp = (int)it["pppId"], pack = (int)it["packagingId"];
        var p = registry.FirstOrDefault(r => (int)r["pppId"] == ppp)?["packaging"]?.AsArray().FirstOrDefault(k => (int)k["id"] == pack);
        string why = p == null ? "Sredstvo " + ppp + "/" + pack + " nije u registru."
            : string.CompareOrdinal((string)p["registrationEndDate"], today) < 0 ? "Sredstvu " + ppp + "/" + pack + " je istekla registracija."
            : sales && !ValidOib((string)it["oibCustomer"] ?? "") ? "Prodaja bez ispravnog OIB-a kupca."
            : sales && string.IsNullOrWhiteSpace((string)it["transactionId"]) ? "Prodaja bez oznake transakcije." : null;
        if (why == null) continue;
        var e = Error(4, why);
        e["pppId"] = ppp; e["packagingId"] = pack;
        refused.Add(e);
    }
    // The sales call's refusal is one object (its first refused sale), the product check's a list.
    return refused.Count == 0 ? (200, "[]") : (400, sales ? refused[0].ToJsonString() : refused.ToJsonString());
}

static bool ValidOib(string oib)
{
    if (oib.Length != 11 || !oib.All(char.IsDigit)) return false;
    int a = 10;
    for (int i = 0; i < 10; i++) { a = (a + oib[i] - '0') % 10; if (a == 0) a = 10; a = a * 2 % 11; }
    return (11 - a) % 10 == oib[10] - '0';
}

static JsonObject Error(int code, string message) =>
    new() { ["verificationErrorCode"] = code, ["verificationErrorMessage"] = message, ["verificationErrorMessageEng"] = message };
