// Stand-in for the outside providers Selviren calls (no request leaves the machine):
//  - SOAP "SmsService2" SMS gateway (SmsService2.asmx: SendSms, SendSmsOneToMany, SendSmsOneToOne, GetBalance)
//  - SOAP 118 directory "SorguService2" (Service.asmx: CheckNameDt, CheckNumberDt, GetBalance)
//  - SOAP SmartMessage TCKN SMS (Service.asmx: CREATECAMPAIGN, SENDTCKNSMS)
//  - barabut XML posts (xml/syncreply/Submit, xml/syncreply/QueryMsisdnByTck)
// Host names are mapped to PROVIDERS_IP in /etc/hosts by service.sh. Accounts come from accounts.json;
// balances, sent messages, campaigns and past 118 queries are kept in the state file.
using System.Data;
using System.Globalization;
using System.Security.Cryptography.X509Certificates;
using System.Text;
using System.Text.Json;
using System.Text.Json.Nodes;
using System.Xml;
using System.Xml.Linq;
using System.Xml.Serialization;

// Unlike the live providers, every service answers on this one address, so each host name must
// resolve here; an unset PROVIDERS_IP falls back to 127.0.0.2.
var ip = System.Net.IPAddress.Parse(Environment.GetEnvironmentVariable("PROVIDERS_IP") ?? "127.0.0.2");
var dir = AppContext.BaseDirectory;
var accountsFile = Environment.GetEnvironmentVariable("PROVIDERS_ACCOUNTS") ?? Path.Combine(dir, "accounts.json");
var stateFile = Environment.GetEnvironmentVariable("PROVIDERS_STATE") ?? "/var/lib/selviren-providers/state.json";
var certFile = Environment.GetEnvironmentVariable("PROVIDERS_CERT");
var store = new Store(accountsFile, stateFile);

var builder = WebApplication.CreateBuilder(args);
builder.Logging.ClearProviders();
builder.WebHost.ConfigureKestrel(k =>
{
    k.Listen(ip, int.Parse(Environment.GetEnvironmentVariable("PROVIDERS_HTTP_PORT") ?? "80"));
    if (!string.IsNullOrEmpty(certFile))
    {
        var cert = X509Certificate2.CreateFromPemFile(certFile, Environment.GetEnvironmentVariable("PROVIDERS_KEY"));
        cert = X509CertificateLoader.LoadPkcs12(cert.Export(X509ContentType.Pkcs12), null);
        k.Listen(ip, int.Parse(Environment.GetEnvironmentVariable("PROVIDERS_HTTPS_PORT") ?? "443"), o => o.UseHttps(cert));
    }
});
var app = builder.Build();
// One request per connection: the program never closes its clients, so kept-alive connections would pile up.
app.Use((ctx, next) => { ctx.Response.Headers.Connection = "close"; return next(ctx); });

app.MapPost("/xml/syncreply/{op}", async (HttpContext ctx, string op) =>
{
    var body = await new StreamReader(ctx.Request.Body).ReadToEndAsync();
    Console.WriteLine($"{DateTime.Now:O} {ctx.Request.Host} xml {op}");
    var req = XElement.Parse(body);
    var reply = op switch
    {
        "Submit" => Barabut.Submit(store, req),
        "QueryMsisdnByTck" => Barabut.Query(store, req),
        _ => null
    };
    if (reply == null) return Results.NotFound();
    return Results.Text(reply, "application/xml", Encoding.UTF8);
});

app.MapPost("/{page}.asmx", async (HttpContext ctx, string page) =>
{
    var body = await new StreamReader(ctx.Request.Body).ReadToEndAsync();
    var env = XElement.Parse(body);
    var call = env.Elements().First(e => e.Name.LocalName == "Body").Elements().First();
    var op = call.Name.LocalName;
    Console.WriteLine($"{DateTime.Now:O} {ctx.Request.Host} soap {page} {op}");
    string? result = null;
    if (page == "SmsService2") result = Sms.Call(store, op, call);
    else if (page == "Service") result = SmartMessage.Call(store, op, call) ?? Sorgu.Call(store, op, call);
    if (result == null)
        return Results.Text(Soap.Envelope("<soap:Fault><faultcode>soap:Client</faultcode><faultstring>Unknown operation " + op + "</faultstring></soap:Fault>"), "text/xml; charset=utf-8", Encoding.UTF8, 500);
    return Results.Text(Soap.Envelope(result), "text/xml; charset=utf-8", Encoding.UTF8);
});

app.Run();

static class Soap
{
    public const string Ns = "http://tempuri.org/";
    public static string Envelope(string inner) =>
        "<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\" xmlns:xsi=\"http://www.w3.org/2001/XMLSchema-instance\" xmlns:xsd=\"http://www.w3.org/2001/XMLSchema\"><soap:Body>" + inner + "</soap:Body></soap:Envelope>";
    public static string Result(string op, string value) =>
        $"<{op}Response xmlns=\"{Ns}\"><{op}Result>{System.Security.SecurityElement.Escape(value)}</{op}Result></{op}Response>";
    public static string Arg(XElement call, string name) =>
        call.Elements().FirstOrDefault(e => e.Name.LocalName == name)?.Value ?? "";
    public static List<string> List(XElement call, string name) =>
        call.Elements().FirstOrDefault(e => e.Name.LocalName == name)?.Elements().Select(e => e.Value).ToList() ?? new();
    public static string Digits(string s) => new string(s.Where(char.IsDigit).ToArray());
    // Stable hash, so the same question always gets the same computed answer.
    public static uint Hash(string s)
    {
        uint h = 2166136261;
        foreach (var b in Encoding.UTF8.GetBytes(s)) { h ^= b; h *= 16777619; }
        return h;
    }
    public static bool IsTckn(string s) => s.Length == 11 && s.All(char.IsDigit) && s[0] != '0';
}

class Store
{
    readonly string stateFile;
    readonly JsonObject accounts;
    public JsonObject State;
    public readonly object Lock = new();

    public Store(string accountsFile, string stateFile)
    {
        this.stateFile = stateFile;
        accounts = JsonNode.Parse(File.ReadAllText(accountsFile))!.AsObject();
        State = File.Exists(stateFile) ? JsonNode.Parse(File.ReadAllText(stateFile))!.AsObject() : new JsonObject();
        foreach (var k in new[] { "balances", "sent", "campaigns", "queries", "directory", "ids" })
            if (State[k] == null) State[k] = k == "sent" ? new JsonArray() : new JsonObject();
    }

    public void Save()
    {
        Directory.CreateDirectory(Path.GetDirectoryName(stateFile)!);
        File.WriteAllText(stateFile + ".tmp", State.ToJsonString());
        File.Move(stateFile + ".tmp", stateFile, true);
    }

    // True when the service knows this user with this password.
    public bool Login(string service, string user, string password) =>
        accounts[service]!.AsArray().Any(a => (string)a!["user"]! == user && (string)a["password"]! == password);

    public int Balance(string service, string user)
    {
        var key = service + ":" + user;
        if (State["balances"]![key] == null)
            State["balances"]![key] = (int)accounts[service]!.AsArray().First(a => (string)a!["user"]! == user)!["balance"]!;
        return (int)State["balances"]![key]!;
    }

    public void Spend(string service, string user, int count) =>
        State["balances"]![service + ":" + user] = Balance(service, user) - count;

    public long NextId(string name, long start)
    {
        // Ids run on from a fixed start instead of coming from the provider; for example, the
        // first SMS job is 700001 and the next is 700002, and they survive restarts through the
        // state file.
        var v = State["ids"]![name] == null ? start : (long)State["ids"]![name]! + 1;
        State["ids"]![name] = v;
        return v;
    }

    public void Keep(string service, string user, string job, string header, string to, string message) =>
        State["sent"]!.AsArray().Add(new JsonObject
        {
            ["service"] = service, ["user"] = user, ["job"] = job, ["header"] = header,
            ["to"] = to, ["message"] = message, ["date"] = DateTime.Now.ToString("O")
        });
}

static class Sms
{
    static string? Number(string s)
    {
        var d = Soap.Digits(s);
        // An 11-digit number starting with 05 loses its leading 0, so "0532 123 45 67" and
        // "5321234567" are both kept as 5321234567; any other form that is not ten digits starting
        // with 5 fails the whole send.
        if (d.Length == 11 && d.StartsWith("05")) d = d[1..];
        return d.Length == 10 && d[0] == '5' ? d : null;
    }

    public static string? Call(Store store, string op, XElement c)
    {
        string user = Soap.Arg(c, "UserName"), pw = Soap.Arg(c, "Password");
        lock (store.Lock)
        {
            if (op == "GetBalance")
                return Soap.Result(op, store.Login("sms", user, pw) ? store.Balance("sms", user).ToString() : "-1");
            List<string> numbers, messages;
            switch (op)
            {
                case "SendSms": numbers = new() { Soap.Arg(c, "Number") }; messages = new() { Soap.Arg(c, "Message") }; break;
                case "SendSmsOneToMany":
                    numbers = Soap.List(c, "Numbers");
                    messages = numbers.Select(_ => Soap.Arg(c, "Message")).ToList(); break;
                case "SendSmsOneToOne": numbers = Soap.List(c, "Numbers"); messages = Soap.List(c, "Messages"); break;
                default: return null;
            }
            return Soap.Result(op, Send(store, user, pw, Soap.Arg(c, "Header"), numbers, messages));
        }
    }

    static string Send(Store store, string user, string pw, string header, List<string> numbers, List<string> messages)
    {
        if (!store.Login("sms", user, pw)) return "ERR:Kullanıcı adı veya şifre hatalı";
        if (header.Trim() == "") return "ERR:Başlık boş olamaz";
        if (numbers.Count == 0 || numbers.Count != messages.Count) return "ERR:Numara ve mesaj sayıları uyuşmuyor";
        var bad = numbers.FirstOrDefault(n => Number(n) == null);
        if (bad != null) return "ERR:Geçersiz numara " + bad;
        if (messages.Any(m => m.Trim() == "")) return "ERR:Mesaj boş olamaz";
        if (store.Balance("sms", user) < numbers.Count) return "ERR:Yetersiz bakiye";
        var job = store.NextId("smsjob", 700001).ToString();
        // Sending here only appends one record per recipient to the state's sent list and takes
        // one credit each; no message reaches a phone.
        for (int i = 0; i < numbers.Count; i++) store.Keep("sms", user, job, header, Number(numbers[i])!, messages[i]);
        store.Spend("sms", user, numbers.Count);
        store.Save();
        return "OK:" + job;
    }
}

static class Sorgu
{
    static readonly string[] Cities = "Adana,Adıyaman,Afyonkarahisar,Ağrı,Amasya,Ankara,Antalya,Artvin,Aydın,Balıkesir,Bilecik,Bingöl,Bitlis,Bolu,Burdur,Bursa,Çanakkale,Çankırı,Çorum,Denizli,Diyarbakır,Edirne,Elazığ,Erzincan,Erzurum,Eskişehir,Gaziantep,Giresun,Gümüşhane,Hakkari,Hatay,Isparta,Mersin,İstanbul,İzmir,Kars,Kastamonu,Kayseri,Kırklareli,Kırşehir,Kocaeli,Konya,Kütahya,Malatya,Manisa,Kahramanmaraş,Mardin,Muğla,Muş,Nevşehir,Niğde,Ordu,Rize,Sakarya,Samsun,Siirt,Sinop,Sivas,Tekirdağ,Tokat,Trabzon,Tunceli,Şanlıurfa,Uşak,Van,Yozgat,Zonguldak,Aksaray,Bayburt,Karaman,Kırıkkale,Batman,Şırnak,Bartın,Ardahan,Iğdır,Yalova,Karabük,Kilis,Osmaniye,Düzce".Split(',');
    static readonly string[] Districts = { "Merkez", "Yenimahalle", "Çamlık", "Cumhuriyet", "Atatürk", "Bahçelievler", "Karşıyaka", "Esentepe" };
    static readonly string[] FirstNames = { "Ahmet", "Mehmet", "Ayşe", "Fatma", "Mustafa", "Zeynep", "Emine", "Hasan", "Elif", "Murat" };
    static readonly string[] LastNames = { "Yılmaz", "Kaya", "Demir", "Şahin", "Çelik", "Yıldız", "Aydın", "Öztürk", "Arslan", "Doğan" };
    static readonly (string op, string prefix)[] Operators = { ("Turkcell", "53"), ("Vodafone", "54"), ("Avea", "55") };
    static readonly string[] Columns = { "Name", "SurName", "Number", "Operator", "City", "District", "Addres" };
    static readonly CultureInfo Tr = new("tr-TR");

    public static string? Call(Store store, string op, XElement c)
    {
        string user = Soap.Arg(c, "UserName"), pw = Soap.Arg(c, "Password");
        lock (store.Lock)
        {
            switch (op)
            {
                case "GetBalance":
                    return Soap.Result(op, store.Login("sorgu", user, pw) ? store.Balance("sorgu", user).ToString() : "-1");
                case "CheckNameDt":
                {
                    var first = Soap.Arg(c, "FirstName").Trim(); var last = Soap.Arg(c, "LastName").Trim();
                    var type = Soap.Arg(c, "Type"); int.TryParse(Soap.Arg(c, "CityId"), out var city);
                    if (first == "" || (type == "PERSON" && last == "") || city < 1 || city > 81)
                        return Table(op, Error("Eksik veya hatalı sorgu bilgisi"));
                    var key = $"name|{first.ToUpper(Tr)}|{last.ToUpper(Tr)}|{city}|{type}";
                    return Table(op, Query(store, user, pw, key, Soap.Arg(c, "ReQuery") == "true", () => ByName(store, first, last, city, type)));
                }
                case "CheckNumberDt":
                {
                    // Leading zeros are dropped, so 02121234567 becomes 2121234567; only ten
                    // digits beginning with 2 to 5 are accepted.
                    var n = Soap.Digits(Soap.Arg(c, "Number")).TrimStart('0');
                    if (n.Length != 10 || n[0] < '2' || n[0] > '5') return Table(op, Error("Geçersiz Numara"));
                    return Table(op, Query(store, user, pw, "number|" + n, Soap.Arg(c, "ReQuery") == "true", () => ByNumber(store, n)));
                }
            }
        }
        return null;
    }

    // A question already answered for this user comes back as OldRecords with its date unless
    // ReQuery asks again; a new answer costs one credit.
    static DataTable Query(Store store, string user, string pw, string key, bool reQuery, Func<List<string[]>> compute)
    {
        if (!store.Login("sorgu", user, pw)) return Error("Kullanıcı Bilgileri Hatalı");
        var past = store.State["queries"]![user + "|" + key];
        if (past != null && !reQuery)
        {
            // A stored answer is replayed from the state file without touching the balance, with
            // the date it was first computed.
            var old = Rows("OldRecords", past["rows"]!.AsArray().Select(r => r!.AsArray().Select(v => (string)v!).ToArray()).ToList());
            old.ExtendedProperties["LastQueryDate"] = (string)past["date"]!;
            return old;
        }
        if (store.Balance("sorgu", user) < 1) return Error("Yetersiz Bakiye");
        var rows = compute();
        store.Spend("sorgu", user, 1);
        store.State["queries"]![user + "|" + key] = new JsonObject
        {
            ["date"] = DateTime.Now.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture),
            ["rows"] = new JsonArray(rows.Select(r => (JsonNode)new JsonArray(r.Select(v => (JsonNode)JsonValue.Create(v)!).ToArray())).ToArray())
        };
        store.Save();
        return Rows("NewRecords", rows);
    }

    static List<string[]> ByName(Store store, string first, string last, int city, string type)
    {
        var h = Soap.Hash($"{first.ToUpper(Tr)}|{last.ToUpper(Tr)}|{city}");
        var rows = new List<string[]>();
        // A real directory looks the name up; here the row count is the name hash modulo 4, so the
        // same name, surname and city always give the same zero to three made-up entries. Each
        // entry is also filed under its number for later number lookups.
        for (int i = 0; i < (int)(h % 4); i++)
        {
            var x = Soap.Hash(h + ":" + i);
            var (op, prefix) = Operators[x % 3];
            var number = prefix + (x % 100000000).ToString("00000000");
            var district = Districts[(x >> 8) % (uint)Districts.Length];
            var row = new[] { first, type == "PERSON" ? last : "", number, op, Cities[city - 1], district, $"{district} Mah. {x % 90 + 1}. Sok. No:{x % 40 + 1}" };
            store.State["directory"]![number] = new JsonArray(row.Select(v => (JsonNode)JsonValue.Create(v)!).ToArray());
            rows.Add(row);
        }
        return rows;
    }

    // A number first found by a name lookup answers with that entry; any other number gets an
    // owner computed from its digits, and numbers ending in 00 are unlisted.
    static List<string[]> ByNumber(Store store, string n)
    {
        var known = store.State["directory"]![n];
        if (known != null) return new() { known.AsArray().Select(v => (string)v!).ToArray() };
        if (n.EndsWith("00")) return new();
        var h = Soap.Hash(n);
        // Mobile numbers take the operator from their second and third digits: 5321234567 gives
        // Turkcell, while 5051234567 matches no prefix in the table and falls back to Avea.
        // Numbers starting with 2 to 4 get Telekom.
        var op = n[0] == '5' ? Operators.FirstOrDefault(o => n.StartsWith(o.prefix)).op ?? "Avea" : "Telekom";
        var district = Districts[(h >> 4) % (uint)Districts.Length];
        return new() { new[] { FirstNames[h % 10], LastNames[(h >> 8) % 10], n, op, Cities[(h >> 12) % 81], district, $"{district} Mah. {h % 90 + 1}. Sok. No:{h % 40 + 1}" } };
    }

    static DataTable Rows(string name, List<string[]> rows)
    {
        var t = new DataTable(name);
        foreach (var col in Columns) t.Columns.Add(col, typeof(string));
        foreach (var r in rows) t.Rows.Add(r);
        t.AcceptChanges();
        return t;
    }

    static DataTable Error(string message)
    {
        var t = Rows("Error", new());
        t.ExtendedProperties["Error"] = message;
        return t;
    }

    // The table goes out as ASMX sends a DataTable: schema then diffgram inside the result element.
    static string Table(string op, DataTable t)
    {
        var sb = new StringBuilder();
        using (var w = XmlWriter.Create(sb, new XmlWriterSettings { OmitXmlDeclaration = true, ConformanceLevel = ConformanceLevel.Fragment }))
        {
            w.WriteStartElement(op + "Response", Soap.Ns);
            w.WriteStartElement(op + "Result", Soap.Ns);
            ((IXmlSerializable)t).WriteXml(w);
            w.WriteEndElement();
            w.WriteEndElement();
        }
        return sb.ToString();
    }
}

static class SmartMessage
{
    public static string? Call(Store store, string op, XElement c)
    {
        if (op != "CREATECAMPAIGN" && op != "SENDTCKNSMS") return null;
        var data = XElement.Parse(Soap.Arg(c, "data"));
        lock (store.Lock)
            return Soap.Result(op, op == "CREATECAMPAIGN" ? Create(store, data) : Send(store, data));
    }

    static string V(XElement e, string name) => e.Element(name)?.Value ?? "";

    static string Create(Store store, XElement d)
    {
        string Reply(string exp, string rest = "") => $"<CCRESPONSE><EXP>{exp}</EXP>{rest}</CCRESPONSE>";
        var user = V(d, "USR");
        if (!store.Login("smartmessage", user, V(d, "PWD"))) return Reply("Kullanıcı adı veya şifre hatalı");
        if (V(d, "CAMPAIGNTYPE") != "TCKNSMS") return Reply("Geçersiz kampanya tipi");
        if (V(d, "MESSAGEFROMADDRESS").Trim() == "") return Reply("Gönderici adı boş olamaz");
        var cid = store.NextId("campaign", 31001);
        var jid = store.NextId("messagejob", 81001);
        store.State["campaigns"]![jid.ToString()] = new JsonObject
        {
            ["user"] = user, ["campaign"] = cid, ["name"] = V(d, "NAME"),
            ["operator"] = V(d, "MESSAGEFROMNAME"), ["header"] = V(d, "MESSAGEFROMADDRESS")
        };
        store.Save();
        return Reply("OK", $"<CAMPAIGNID>{cid}</CAMPAIGNID><MESSAGEJOBID>{jid}</MESSAGEJOBID>");
    }

    static string Send(Store store, XElement d)
    {
        string Reply(string exp, string rest = "") => $"<SENDTCKNSMSRESPONSE><EXP>{exp}</EXP>{rest}</SENDTCKNSMSRESPONSE>";
        var user = V(d, "USR");
        if (!store.Login("smartmessage", user, V(d, "PWD"))) return Reply("Kullanıcı adı veya şifre hatalı");
        var job = store.State["campaigns"]![V(d, "JID")];
        if (job == null || (string)job["user"]! != user) return Reply("Geçersiz JID");
        var rcpts = d.Element("RCPT_LIST")?.Elements("RCPT").ToList() ?? new();
        if (rcpts.Count == 0) return Reply("Alıcı listesi boş");
        if (rcpts.Any(r => !Soap.IsTckn(V(r, "TA")))) return Reply("Geçersiz TCKN");
        if (rcpts.Any(r => (V(r, "MSG") == "" ? V(d, "MSG") : V(r, "MSG")).Trim() == "")) return Reply("Mesaj boş olamaz");
        if (store.Balance("smartmessage", user) < rcpts.Count) return Reply("Yetersiz Bakiye");
        var msgid = store.NextId("tcknmsg", 910001).ToString();
        foreach (var r in rcpts)
            store.Keep("smartmessage", user, msgid, (string)job["header"]!, V(r, "TA"), V(r, "MSG") == "" ? V(d, "MSG") : V(r, "MSG"));
        store.Spend("smartmessage", user, rcpts.Count);
        store.Save();
        return Reply("OK", $"<MSGID>{msgid}</MSGID>");
    }
}

static class Barabut
{
    static readonly XNamespace Api = "TckApi";
    static readonly Dictionary<string, string[]> Prefixes = new()
    {
        ["Turkcell"] = new[] { "532", "533", "535", "536", "537" },
        ["Vodafone"] = new[] { "542", "543", "544", "545", "546" },
        ["Avea"] = new[] { "505", "506", "552", "553", "555" }
    };

    static string Reply(string root, string code, string description, string response = "") =>
        $"<{root} xmlns:i=\"http://www.w3.org/2001/XMLSchema-instance\" xmlns=\"TckApi\">{response}<Status><Code>{code}</Code><Description>{description}</Description></Status></{root}>";

    static string V(XElement e, string name) => e.Element(Api + name)?.Value ?? "";

    static bool Login(Store store, XElement r, out string user)
    {
        var cred = r.Element(Api + "Credential");
        user = cred == null ? "" : V(cred, "Username");
        return cred != null && store.Login("barabut", user, V(cred, "Password"));
    }

    public static string Submit(Store store, XElement r)
    {
        const string root = "SubmitResponse";
        var to = r.Element(Api + "To")?.Elements().Select(e => e.Value.Trim()).ToList() ?? new();
        lock (store.Lock)
        {
            if (!Login(store, r, out var user)) return Reply(root, "401", "Unauthorized");
            if (!Prefixes.ContainsKey(V(r, "Operator")) || V(r, "From").Trim() == "" || V(r, "Message").Trim() == "" || to.Count == 0 || !to.All(Soap.IsTckn))
                return Reply(root, "400", "Bad Request");
            if (store.Balance("barabut", user) < to.Count) return Reply(root, "402", "Payment Required");
            var id = store.NextId("barabutmsg", 4400001).ToString();
            foreach (var t in to) store.Keep("barabut", user, id, V(r, "Operator") + "/" + V(r, "From"), t, V(r, "Message"));
            store.Spend("barabut", user, to.Count);
            store.Save();
            return Reply(root, "200", "OK", $"<Response><MessageId>{id}</MessageId></Response>");
        }
    }

    // The numbers a TCKN holds at an operator are computed from the TCKN; some hold none.
    public static string Query(Store store, XElement r)
    {
        const string root = "QueryMsisdnByTckResponse";
        var op = V(r, "Operator");
        var tckn = r.Element(Api + "TckNo")?.Elements().FirstOrDefault()?.Value.Trim() ?? "";
        lock (store.Lock)
        {
            if (!Login(store, r, out var user)) return Reply(root, "401", "Unauthorized");
            if (!Prefixes.ContainsKey(op) || !Soap.IsTckn(tckn)) return Reply(root, "400", "Bad Request");
            if (store.Balance("barabut", user) < 1) return Reply(root, "402", "Payment Required");
            store.Spend("barabut", user, 1);
            store.Save();
            var h = Soap.Hash(tckn + "|" + op);
            // The number count is the hash modulo 3, so a TCKN holds zero to two made-up numbers
            // at each operator. Each is one of that operator's five prefixes followed by seven
            // digits. The credit was spent above, so a 404 reply still costs one.
            var numbers = Enumerable.Range(0, (int)(h % 3)).Select(i =>
            {
                var x = Soap.Hash(h + ":" + i);
                return Prefixes[op][x % 5] + (x % 10000000).ToString("0000000");
            }).ToList();
            if (numbers.Count == 0) return Reply(root, "404", "Not Found");
            return Reply(root, "200", "OK", $"<Response><ReportDetailMsisdnItem><Msisdn>{string.Join(",", numbers)}</Msisdn><TckNo>{tckn}</TckNo></ReportDetailMsisdnItem></Response>");
        }
    }
}
