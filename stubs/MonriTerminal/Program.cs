// Stands in for the MONRI card payment terminal (ECR protocol over TCP as cls_MONRI_Client speaks it): frames 0x02 text 0x03 0x0A,
// fields separated by '|'. 040 status check -> 040; 010 sale / 014 void -> 001 (card asked for), then the 010 result with 64
// fields (status 1 approved, 2 declined); the client's 030 confirmation -> 030. Amounts of 100000.00 or more are declined.
using System.Net;
using System.Net.Sockets;
using System.Text;

// Usage: MonriTerminal [port (7999)]
int port = args.Length > 0 ? int.Parse(args[0]) : 7999;
var listener = new TcpListener(IPAddress.Loopback, port);
listener.Start();
Console.WriteLine($"MONRI terminal stand-in on 127.0.0.1:{port}");
int invoice = 0;
while (true)
{
    var client = await listener.AcceptTcpClientAsync();
    _ = Task.Run(() => Serve(client));
}

void Serve(TcpClient client)
{
    using (client)
    using (var stream = client.GetStream())
    {
        var buf = new byte[8192];
        var pending = new StringBuilder();
        try
        {
            while (true)
            {
                int n = stream.Read(buf, 0, buf.Length);
                if (n == 0) return;
                pending.Append(Encoding.ASCII.GetString(buf, 0, n));
                string all = pending.ToString();
                int lf;
                while ((lf = all.IndexOf('\n')) >= 0)
                {
                    string msg = all.Substring(0, lf).Trim('\u0002', '\u0003', '\r');
                    all = all.Substring(lf + 1);
                    if (msg.Length > 0 && !Answer(stream, msg.Split('|'))) { pending.Clear(); return; }
                }
                pending.Clear().Append(all);
            }
        }
        catch (IOException) { }
    }
}

// Returns false when the exchange is over (the terminal closes the connection).
bool Answer(NetworkStream s, string[] f)
{
    string terminal = f.Length > 0 ? f[0] : "";
    string type = f.Length > 1 ? f[1] : "";
    Console.WriteLine($"<- {string.Join("|", f)}");
    switch (type)
    {
        case "040":
            Send(s, "040|" + terminal + "|OK");
            return false;
        case "010":
        case "014":
        {
            long amount = type == "010" ? Parse(f, 3) : Parse(f, 4);
            // Approval here rests only on the amount, so any amount up to 99999.99 is approved and
            // zero or unparsable amounts are declined. A real terminal gets the answer from the
            // card issuer. The card data in r[6], r[18], r[31] and r[41] is fixed here rather than
            // read from a card.
            bool approved = amount > 0 && amount < 10000000;
            Send(s, "001|" + terminal);
            var r = new string[64];
            for (int i = 0; i < r.Length; i++) r[i] = "";
            int inv = Interlocked.Increment(ref invoice);
            r[0] = "010"; r[1] = terminal; r[2] = amount.ToString(); r[6] = "************4242"; r[7] = inv.ToString("D6");
            r[9] = approved ? (100000 + inv).ToString() : ""; r[10] = approved ? "00" : "05"; r[11] = approved ? "ODOBRENO" : "ODBIJENO";
            r[12] = approved ? "1" : "2"; r[13] = type == "010" ? "SALE" : "VOID"; r[15] = DateTime.Now.ToString("ddMMyy"); r[16] = DateTime.Now.ToString("HHmmss");
            r[18] = "VISA"; r[19] = terminal; r[22] = "001"; r[24] = inv.ToString(); r[25] = "M-STANDIN"; r[26] = "Trgovina"; r[27] = "Ulica 1";
            r[29] = "1"; r[31] = "A0000000031010"; r[35] = "PIN"; r[41] = "VISA CREDIT"; r[45] = "0"; r[48] = "Zagreb"; r[49] = "10000"; r[50] = "HR";
            Send(s, string.Join("|", r));
            return true;
        }
        case "030":
            Send(s, "030|" + terminal);
            return false;
        default:
            Send(s, "1001|" + terminal + "|unknown message");
            return false;
    }
}

static long Parse(string[] f, int i) => f.Length > i && long.TryParse(f[i], out var v) ? v : 0;

static void Send(NetworkStream s, string text)
{
    Console.WriteLine($"-> {text}");
    var b = Encoding.ASCII.GetBytes("\u0002" + text + "\u0003\n");
    s.Write(b, 0, b.Length);
}
