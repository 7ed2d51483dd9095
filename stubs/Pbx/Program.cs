// Stand-in for the Asterisk PBX (with its FreePBX web scripts) that Selviren drives; no real PBX can be had here.
//  - Asterisk Manager Interface on 127.0.0.1:5038: Login (user admin), Ping, Originate, Logoff. Each originated
//    call rings and then, in turn, is answered (by a member of the queue or by the extension it goes to), not
//    answered, answered, busy. When it ends, its call detail records are written to asteriskcdrdb.cdr and sent as
//    "Event: Cdr" to every logged-in session; answered calls of an extension recorded "Always" leave a recording
//    under /data/monitor/ named in the record's userfield ("audio:yyyy/MM/dd/....wav").
//  - The PBX's web scripts over HTTPS on 127.0.0.1:443, basic auth admin as the program sends it:
//    addextention.php, editextention.php, deleteextention.php (the extension's asterisk.users, sip and findmefollow
//    rows, answering "ok"), admin/config.php?handler=reload (re-reads the extensions, queues and trunks calls are
//    routed by, as FreePBX applies its changes), queueshow.php?q=N (Asterisk's "queue show N" with the calls
//    waiting now; no auth) and the files under www/ (asistan/update/updateadmin.txt, the version the Login's
//    update check compares).
// Settings (environment): PBX_IP, PBX_AMI_PORT, PBX_HTTPS_PORT, PBX_CERT/PBX_KEY (PEM), PBX_DB (connection
// string), PBX_AMI_SECRET, PBX_WEB_PASSWORD, PBX_MONITOR, PBX_WWW.
using System.Collections.Concurrent;
using System.Net;
using System.Net.Sockets;
using System.Security.Cryptography.X509Certificates;
using System.Text;
using System.Text.RegularExpressions;
using MySqlConnector;

string Env(string name, string def) => Environment.GetEnvironmentVariable(name) is { Length: > 0 } v ? v : def;
var ip = IPAddress.Parse(Env("PBX_IP", "127.0.0.1"));
var db = Env("PBX_DB", "Server=127.0.0.1;Port=3306;User ID=asteriskuser;Password=YOUR_DB_PASSWORD;Database=asterisk");
var www = Env("PBX_WWW", Path.Combine(AppContext.BaseDirectory, "www"));
var webPassword = Env("PBX_WEB_PASSWORD", "YOUR_ADMIN_PASSWORD");

var pbx = new Pbx(db, Env("PBX_MONITOR", "/data/monitor"));
pbx.Reload();
var ami = new Ami(pbx, "admin", Env("PBX_AMI_SECRET", "<AMI_PASSWORD>"));
pbx.Cdr = ami.Broadcast;
_ = ami.Run(ip, int.Parse(Env("PBX_AMI_PORT", "5038")));

var builder = WebApplication.CreateBuilder(args);
builder.Logging.ClearProviders();
builder.WebHost.ConfigureKestrel(k =>
{
    var cert = X509Certificate2.CreateFromPemFile(Env("PBX_CERT", "/var/lib/selviren-pbx/server.crt"), Env("PBX_KEY", "/var/lib/selviren-pbx/server.key"));
    cert = X509CertificateLoader.LoadPkcs12(cert.Export(X509ContentType.Pkcs12), null);
    k.Listen(ip, int.Parse(Env("PBX_HTTPS_PORT", "443")), o => o.UseHttps(cert));
});
var app = builder.Build();

// The FreePBX scripts the program calls with its admin account.
bool Authorized(HttpContext ctx)
{
    var h = ctx.Request.Headers.Authorization.ToString();
    if (!h.StartsWith("Basic ")) return false;
    string pair;
    try { pair = Encoding.Latin1.GetString(Convert.FromBase64String(h[6..])); } catch { return false; }
    return pair == "admin:" + webPassword;
}
IResult Admin(HttpContext ctx, Func<IQueryCollection, string> script)
{
    if (!Authorized(ctx))
    {
        ctx.Response.Headers.WWWAuthenticate = "Basic realm=\"FreePBX\"";
        return Results.Text("Unauthorized", statusCode: 401);
    }
    string reply;
    try { reply = script(ctx.Request.Query); }
    catch (Exception ex) { Console.WriteLine(ex); return Results.Text("error: " + ex.Message, statusCode: 500); }
    Console.WriteLine($"{DateTime.Now:s} {ctx.Request.Path}{ctx.Request.QueryString} -> {reply}");
    return Results.Text(reply);
}
app.MapGet("/addextention.php", (HttpContext ctx) => Admin(ctx, q => pbx.AddExtension(q, false)));
app.MapGet("/editextention.php", (HttpContext ctx) => Admin(ctx, q => pbx.AddExtension(q, true)));
app.MapGet("/deleteextention.php", (HttpContext ctx) => Admin(ctx, pbx.DeleteExtension));
app.MapGet("/admin/config.php", (HttpContext ctx) => Admin(ctx, q => q["handler"] == "reload" ? pbx.Reload() : "error: unknown handler"));
app.MapGet("/queueshow.php", (string q) => Results.Text("<pre>\n" + pbx.QueueShow(q) + "</pre>\n"));
app.MapGet("/{**path}", (string path) =>
{
    var file = Path.GetFullPath(Path.Combine(www, path));
    return file.StartsWith(Path.GetFullPath(www)) && File.Exists(file) ? Results.File(file, "text/plain") : Results.NotFound();
});
app.Run();

/// <summary>The PBX: its configuration tables, the calls in progress and the records they leave.</summary>
class Pbx(string db, string monitor)
{
    static readonly string[] Outcomes = ["ANSWERED", "NO ANSWER", "ANSWERED", "BUSY"];
    readonly Random rnd = new();
    readonly ConcurrentDictionary<string, ConcurrentDictionary<string, string>> waiting = new();
    readonly ConcurrentDictionary<string, int> taken = new();
    int calls, channels;
    // The running configuration, as last applied by a reload.
    Dictionary<string, string> extensions = new();           // extension -> recording
    Dictionary<string, List<string>> queues = new();         // queue -> member extensions
    List<string> trunks = new();                             // "SIP/name"
    public Action<string>? Cdr;

    MySqlConnection Open()
    {
        var c = new MySqlConnection(db);
        c.Open();
        return c;
    }

    static int Exec(MySqlConnection c, string sql, params (string, object?)[] p)
    {
        using var cmd = new MySqlCommand(sql, c);
        foreach (var (n, v) in p) cmd.Parameters.AddWithValue(n, v ?? DBNull.Value);
        return cmd.ExecuteNonQuery();
    }

    public string Reload()
    {
        var ext = new Dictionary<string, string>();
        var q = new Dictionary<string, List<string>>();
        var t = new List<string>();
        using var c = Open();
        using (var r = new MySqlCommand("SELECT extension, IFNULL(recording,'') FROM users", c).ExecuteReader())
            while (r.Read()) ext[r.GetString(0)] = r.GetString(1);
        using (var r = new MySqlCommand("SELECT extension FROM queues_config", c).ExecuteReader())
            while (r.Read()) q[r.GetString(0)] = [];
        using (var r = new MySqlCommand("SELECT id, data FROM queues_details WHERE keyword='member' ORDER BY data", c).ExecuteReader())
            while (r.Read())
            {
                var m = Regex.Match(r.GetString(1), @"^\w+/(\d+)");
                if (m.Success && q.TryGetValue(r.GetString(0), out var list)) list.Add(m.Groups[1].Value);
            }
        using (var r = new MySqlCommand("SELECT UPPER(tech), channelid FROM trunks ORDER BY trunkid", c).ExecuteReader())
            while (r.Read()) t.Add(r.GetString(0) + "/" + r.GetString(1));
        (extensions, queues, trunks) = (ext, q, t);
        return "ok";
    }

    // addextention.php / editextention.php: tech, extension, name, devinfo_secret, record, callgroup, followme.
    public string AddExtension(IQueryCollection q, bool edit)
    {
        string ext = q["extension"].ToString().Trim(), name = q["name"].ToString(), rec = q["record"].ToString();
        string secret = q["devinfo_secret"].ToString(), group = q["callgroup"].ToString(), followme = q["followme"].ToString();
        if (q["tech"] != "sip") return "error: only sip extensions are supported";
        if (!Regex.IsMatch(ext, @"^\d+$")) return "error: invalid extension";
        if (rec != "Always" && rec != "Adhoc" && rec != "Never") return "error: invalid record";
        using var c = Open();
        var exists = Convert.ToInt32(new MySqlCommand("SELECT COUNT(*) FROM users WHERE extension=@e", c) { Parameters = { new("@e", ext) } }.ExecuteScalar()) > 0;
        if (exists != edit) return edit ? $"error: extension {ext} does not exist" : $"error: extension {ext} already exists";
        if (!edit && Convert.ToInt32(new MySqlCommand("SELECT COUNT(*) FROM queues_config WHERE extension=@e", c) { Parameters = { new("@e", ext) } }.ExecuteScalar()) > 0)
            return $"error: {ext} is a queue";
        Exec(c, "INSERT INTO users (extension, password, name, voicemail, ringtimer, noanswer, recording, outboundcid) VALUES (@e, '', @n, 'novm', 0, '', @r, '') " +
                "ON DUPLICATE KEY UPDATE name=@n, recording=@r", ("@e", ext), ("@n", name), ("@r", $"out={rec}|in={rec}"));
        var sip = new Dictionary<string, string>
        {
            ["account"] = ext, ["callerid"] = $"{name} <{ext}>", ["context"] = "from-internal", ["dial"] = "SIP/" + ext,
            ["host"] = "dynamic", ["type"] = "friend", ["secret"] = secret, ["callgroup"] = group, ["pickupgroup"] = group,
        };
        foreach (var (k, v) in sip)
            Exec(c, "INSERT INTO sip (id, keyword, data, flags) VALUES (@e, @k, @d, 0) ON DUPLICATE KEY UPDATE data=@d", ("@e", ext), ("@k", k), ("@d", v));
        Exec(c, "DELETE FROM findmefollow WHERE grpnum=@e", ("@e", ext));
        if (followme != "")
            Exec(c, "INSERT INTO findmefollow (grpnum, strategy, grptime, grplist, postdest) VALUES (@e, 'ringallv2', 20, @e, @d)", ("@e", ext), ("@d", followme));
        return "ok";
    }

    // deleteextention.php?extension=N: removes whatever the PBX still holds for the extension.
    public string DeleteExtension(IQueryCollection q)
    {
        var ext = q["extension"].ToString().Trim();
        if (!Regex.IsMatch(ext, @"^\d+$")) return "error: invalid extension";
        using var c = Open();
        Exec(c, "DELETE FROM users WHERE extension=@e", ("@e", ext));
        Exec(c, "DELETE FROM sip WHERE id=@e", ("@e", ext));
        Exec(c, "DELETE FROM findmefollow WHERE grpnum=@e", ("@e", ext));
        return "ok";
    }

    // The output of Asterisk's "queue show N".
    public string QueueShow(string q)
    {
        if (!queues.TryGetValue(q ?? "", out var members)) return $"No such queue: {q}.\n";
        var callers = waiting.GetOrAdd(q, _ => new()).Values.ToList();
        var sb = new StringBuilder();
        // Hold time, talk time, abandoned count and service level are always zero here, where
        // Asterisk fills them from the queue's statistics.
        sb.Append($"{q} has {callers.Count} calls (max unlimited) in 'ringall' strategy (0s holdtime, 0s talktime), W:0, C:{taken.GetValueOrDefault("q" + q)}, A:0, SL:0.0% within 0s\n");
        sb.Append(members.Count == 0 ? "   No Members\n" : "   Members: \n");
        // Every member shows as Not in use, even while on a call, where Asterisk reports each
        // member's device state.
        foreach (var m in members) sb.Append($"      Local/{m}@from-queue/n (Not in use) has taken {taken.GetValueOrDefault(m)} calls\n");
        sb.Append(callers.Count == 0 ? "   No Callers\n" : "   Callers: \n");
        // The wait shown is a random 0 to 9 seconds, not how long the caller has waited, as
        // Asterisk reports it.
        for (int i = 0; i < callers.Count; i++) sb.Append($"      {i + 1}. {callers[i]} (wait: 0:0{rnd.Next(10)}, prio: 0)\n");
        return sb.ToString();
    }

    /// <summary>Splits "SIP/trunk/0555..." into its trunk and number; a bare "0555..." has no trunk.</summary>
    static (string? trunk, string number) Dialled(string s)
    {
        int i = s.LastIndexOf('/');
        return i < 0 ? (null, s) : (s[..i], s[(i + 1)..]);
    }

    bool Known(string n) => queues.ContainsKey(n) || extensions.ContainsKey(n);
    int Rnd(int a, int b) { lock (rnd) return rnd.Next(a, b + 1); }
    string Chan() => Interlocked.Increment(ref channels).ToString("x8");

    /// <summary>Runs one originated call; answered is set once it is known whether the call was answered.</summary>
    public async Task Originate(Dictionary<string, string> a, TaskCompletionSource<bool> answered)
    {
        var n = Interlocked.Increment(ref calls);
        string channel = a["Channel"], exten = a["Exten"];
        string context = a.GetValueOrDefault("Context") is { Length: > 0 } cx ? cx : "default";
        string clid = a.GetValueOrDefault("CallerID") ?? "", account = a.GetValueOrDefault("Account") ?? "";
        int timeout = int.TryParse(a.GetValueOrDefault("Timeout"), out var t) && t > 0 ? t / 1000 : 30;
        bool local = channel.StartsWith("Local/", StringComparison.OrdinalIgnoreCase);
        string legTarget = local ? channel[6..].Split('@')[0] : Dialled(channel).number;
        string localContext = local && channel.Contains('@') ? channel[(channel.IndexOf('@') + 1)..] : "default";
        // The inner side is the queue or extension; the other side is the customer's number.
        var (innerRaw, customerRaw) = Known(Dialled(exten).number) && !Known(legTarget) ? (exten, legTarget)
            : Known(legTarget) && !Known(Dialled(exten).number) ? (legTarget, exten)
            : legTarget.Length <= Dialled(exten).number.Length ? (legTarget, exten) : (exten, legTarget);
        string inner = Dialled(innerRaw).number, customer = Dialled(customerRaw).number;
        string trunk = Dialled(local ? customerRaw : channel).trunk ?? trunks.FirstOrDefault() ?? "SIP/trunk";
        var m = Regex.Match(clid, @"<([^>]*)>");
        string src = m.Success ? m.Groups[1].Value : customer;
        string disposition = Outcomes[(n - 1) % Outcomes.Length];
        bool isQueue = queues.TryGetValue(inner, out var members);

        var start = DateTime.Now;
        // Timeout is in milliseconds, as in Asterisk, but here it only cuts the 2 to 5 seconds of
        // ringing short; whether the call is answered comes from Outcomes, not from the timeout
        // running out.
        await Task.Delay(Math.Min(Rnd(2, 5), timeout) * 1000);
        string agent = "", userfield = "";
        DateTime answer = default;
        int talk = 0;
        string custChan = local ? $"Local/{legTarget}@{localContext}-{Chan()}" : $"{trunk}-{Chan()}";
        if (disposition == "ANSWERED")
        {
            answered.TrySetResult(true);
            if (isQueue)
            {
                var w = waiting.GetOrAdd(inner, _ => new());
                w[custChan] = custChan;
                await Task.Delay(Rnd(1, 3) * 1000);
                w.TryRemove(custChan, out _);
                if (members!.Count > 0) agent = members[Rnd(0, members.Count - 1)];
                taken.AddOrUpdate("q" + inner, 1, (_, x) => x + 1);
            }
            else agent = inner;
            if (agent != "") taken.AddOrUpdate(agent, 1, (_, x) => x + 1);
            answer = DateTime.Now;
            talk = Rnd(3, 10);
            await Task.Delay(talk * 1000);
            if (extensions.TryGetValue(agent, out var rec) && rec.Contains("Always"))
                userfield = "audio:" + Record(answer, customer, agent, talk);
        }
        else answered.TrySetResult(false);
        var end = DateTime.Now;
        int duration = (int)Math.Round((end - start).TotalSeconds);
        string uid = $"{new DateTimeOffset(start).ToUnixTimeSeconds()}.{n}";
        string agentChan = agent == "" ? "" : $"SIP/{agent}-{Chan()}";

        var records = new List<Dictionary<string, object>>();
        Dictionary<string, object> CdrRow(string chan, string dst, string dcontext, string dstchan, string app, string data, string disp, int bill, string id) => new()
        {
            ["calldate"] = start, ["clid"] = clid, ["src"] = src, ["dst"] = dst, ["dcontext"] = dcontext, ["channel"] = chan,
            ["dstchannel"] = dstchan, ["lastapp"] = app, ["lastdata"] = data, ["duration"] = duration, ["billsec"] = bill,
            ["disposition"] = disp, ["amaflags"] = 3, ["accountcode"] = account, ["uniqueid"] = id, ["userfield"] = userfield,
            ["start"] = start, ["answer"] = answer, ["end"] = end,
        };
        string innerApp = isQueue ? "Queue" : "Dial", innerData = isQueue ? $"{inner},t,,,300" : $"SIP/{inner},30";
        if (local)
        {
            // A Local channel leaves two records: the leg to the queue or extension (when the call got there)
            // and the leg that dialled the customer through the trunk.
            if (disposition == "ANSWERED")
                records.Add(CdrRow(custChan + ";1", innerRaw, context, agentChan, innerApp, innerData, "ANSWERED", talk, uid));
            records.Add(CdrRow(custChan + ";2", customerRaw, localContext, $"{trunk}-{Chan()}", "Dial", $"{trunk}/{customer},300",
                disposition, talk, uid + "1"));
        }
        else
            records.Add(CdrRow(custChan, innerRaw, context, agentChan, disposition == "ANSWERED" ? innerApp : "Dial",
                disposition == "ANSWERED" ? innerData : $"{trunk}/{customer},300", disposition, talk, uid));

        foreach (var r in records)
        {
            try
            {
                using var c = Open();
                Exec(c, "INSERT INTO asteriskcdrdb.cdr (calldate, clid, src, dst, dcontext, channel, dstchannel, lastapp, lastdata, duration, billsec, " +
                        "disposition, amaflags, accountcode, uniqueid, userfield) VALUES (@calldate, @clid, @src, @dst, @dcontext, @channel, @dstchannel, " +
                        "@lastapp, @lastdata, @duration, @billsec, @disposition, @amaflags, @accountcode, @uniqueid, @userfield)",
                    r.Where(kv => kv.Key is not ("start" or "answer" or "end")).Select(kv => ("@" + kv.Key, (object?)kv.Value)).ToArray());
            }
            catch (Exception ex) { Console.WriteLine($"{DateTime.Now:s} cdr not written: {ex.Message}"); }
            string Time(object d) => d is DateTime dt && dt != default ? dt.ToString("yyyy-MM-dd HH:mm:ss") : "";
            Cdr?.Invoke("Event: Cdr\r\nPrivilege: cdr,all\r\n" +
                $"AccountCode: {r["accountcode"]}\r\nSource: {r["src"]}\r\nDestination: {r["dst"]}\r\nDestinationContext: {r["dcontext"]}\r\n" +
                $"CallerID: {r["clid"]}\r\nChannel: {r["channel"]}\r\nDestinationChannel: {r["dstchannel"]}\r\nLastApplication: {r["lastapp"]}\r\n" +
                $"LastData: {r["lastdata"]}\r\nStartTime: {Time(r["start"])}\r\nAnswerTime: {Time(r["answer"])}\r\nEndTime: {Time(r["end"])}\r\n" +
                $"Duration: {r["duration"]}\r\nBillableSeconds: {r["billsec"]}\r\nDisposition: {r["disposition"]}\r\nAMAFlags: DOCUMENTATION\r\n" +
                $"UniqueID: {r["uniqueid"]}\r\nUserField: {r["userfield"]}\r\n\r\n");
        }
        Console.WriteLine($"{DateTime.Now:s} call {n} {channel} -> {exten} {disposition} {talk}s agent={agent} account={account}");
    }

    /// <summary>Writes the call's recording (8 kHz 16-bit mono WAV) and returns its path under the monitor folder.</summary>
    string Record(DateTime at, string customer, string agent, int seconds)
    {
        var rel = $"{at:yyyy/MM/dd}/out-{customer}-{agent}-{at:yyyyMMdd-HHmmss}-{Chan()}.wav";
        try
        {
            var path = Path.Combine(monitor, rel);
            Directory.CreateDirectory(Path.GetDirectoryName(path)!);
            int samples = 8000 * seconds;
            using var w = new BinaryWriter(File.Create(path));
            w.Write("RIFF"u8); w.Write(36 + samples * 2); w.Write("WAVEfmt "u8); w.Write(16); w.Write((short)1); w.Write((short)1);
            w.Write(8000); w.Write(16000); w.Write((short)2); w.Write((short)16); w.Write("data"u8); w.Write(samples * 2);
            double f = 300 + Rnd(0, 200);
            for (int i = 0; i < samples; i++)   // a tone that comes and goes, like two people talking in turn
                w.Write((short)(Math.Sin(2 * Math.PI * f * i / 8000) * 3000 * (Math.Sin(2 * Math.PI * i / 16000) > 0 ? 1 : 0.3)));
        }
        catch (Exception ex) { Console.WriteLine($"{DateTime.Now:s} recording not written: {ex.Message}"); }
        return rel;
    }
}

/// <summary>The Asterisk Manager Interface: the "Key: value" packets over TCP, one session per connection.</summary>
class Ami(Pbx pbx, string user, string secret)
{
    readonly ConcurrentDictionary<Session, bool> sessions = new();

    class Session(TcpClient client)
    {
        readonly SemaphoreSlim gate = new(1, 1);
        public readonly StreamWriter Writer = new(client.GetStream(), new UTF8Encoding(false)) { AutoFlush = true };
        public bool LoggedIn, Events = true;
        public async Task Send(string packet)
        {
            await gate.WaitAsync();
            try { await Writer.WriteAsync(packet); } catch { } finally { gate.Release(); }
        }
    }

    public async Task Run(IPAddress ip, int port)
    {
        var l = new TcpListener(ip, port);
        l.Start();
        while (true)
        {
            var c = await l.AcceptTcpClientAsync();
            _ = Task.Run(() => Serve(c));
        }
    }

    public void Broadcast(string packet)
    {
        // Events go to every logged-in session that has them on; Asterisk also checks the user's
        // read permissions for the event's class.
        foreach (var s in sessions.Keys)
            if (s.LoggedIn && s.Events) _ = s.Send(packet);
    }

    async Task Serve(TcpClient c)
    {
        var s = new Session(c);
        sessions[s] = true;
        try
        {
            using var reader = new StreamReader(c.GetStream(), new UTF8Encoding(false));
            await s.Send("Asterisk Call Manager/2.10.3\r\n");
            var p = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            string? line;
            while ((line = await reader.ReadLineAsync()) != null)
            {
                if (line.Length > 0)
                {
                    int colon = line.IndexOf(':');
                    if (colon > 0) p[line[..colon].Trim()] = line[(colon + 1)..].Trim();
                    continue;
                }
                if (p.Count == 0) continue;
                if (!await Handle(s, p)) break;
                p = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            }
        }
        catch (IOException) { }
        finally
        {
            sessions.TryRemove(s, out _);
            c.Close();
        }
    }

    /// <summary>Answers one action; false closes the session.</summary>
    async Task<bool> Handle(Session s, Dictionary<string, string> p)
    {
        string id = p.TryGetValue("ActionID", out var a) ? $"ActionID: {a}\r\n" : "";
        Task Reply(string response, string rest) => s.Send($"Response: {response}\r\n{id}{rest}\r\n");
        var action = p.GetValueOrDefault("Action")?.ToLowerInvariant();
        switch (action)
        {
            case null:
                await Reply("Error", "Message: Missing action in request\r\n");
                return true;
            case "login":
                // Only a plain Secret logs in: Asterisk's Challenge action, used for an MD5 key
                // login, is not handled before login and gets Permission denied here.
                if (p.GetValueOrDefault("Username") == user && p.GetValueOrDefault("Secret") == secret)
                {
                    s.LoggedIn = true;
                    // Only "off" is honoured; any other value, such as a list of event classes
                    // that Asterisk would filter by, turns all events on.
                    s.Events = !string.Equals(p.GetValueOrDefault("Events"), "off", StringComparison.OrdinalIgnoreCase);
                    await Reply("Success", "Message: Authentication accepted\r\n");
                    return true;
                }
                await Reply("Error", "Message: Authentication failed\r\n");
                return false;
            case "logoff":
                await Reply("Goodbye", "Message: Thanks for all the fish.\r\n");
                return false;
        }
        if (!s.LoggedIn)
        {
            await Reply("Error", "Message: Permission denied\r\n");
            return true;
        }
        switch (action)
        {
            case "ping":
                await Reply("Success", $"Ping: Pong\r\nTimestamp: {DateTimeOffset.UtcNow.ToUnixTimeMilliseconds() / 1000.0:F6}\r\n");
                break;
            case "originate":
                // Exten is required here, so an originate that names an Application and Data
                // instead, which Asterisk accepts, is refused.
                if (string.IsNullOrEmpty(p.GetValueOrDefault("Channel")) || string.IsNullOrEmpty(p.GetValueOrDefault("Exten")))
                {
                    await Reply("Error", "Message: Channel and Exten are required\r\n");
                    break;
                }
                var answered = new TaskCompletionSource<bool>();
                _ = pbx.Originate(new(p), answered).ContinueWith(t => { if (t.Exception != null) Console.WriteLine(t.Exception); });
                // No OriginateResponse event follows an async originate here, though Asterisk
                // sends one with the outcome; only the Cdr events report how the call went.
                if (string.Equals(p.GetValueOrDefault("Async"), "true", StringComparison.OrdinalIgnoreCase))
                    await Reply("Success", "Message: Originate successfully queued\r\n");
                else if (await answered.Task)
                    await Reply("Success", "Message: Originate successfully queued\r\n");
                else
                    await Reply("Error", "Message: Originate failed\r\n");
                break;
            default:
                await Reply("Error", "Message: Invalid/unknown command\r\n");
                break;
        }
        return true;
    }
}
