// Stands in for SQL Server: a small TDS 7.4 server over SQLite, enough for System.Data.SqlClient
// (login, SQL batches, sp_executesql calls, result sets, row counts, errors). Each database is one
// SQLite file NAME.db in the data folder; only the T-SQL forms the schema and the programs use are rewritten.
// Usage: SqlServer --port 1433 --data DIR --user sa --password PASS [--init NAME=FILE]...
using System.Globalization;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.Data.Sqlite;

static class Program
{
    public static string Data = "data", User = "sa", Password = "";
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
    static readonly object Gate = new();
    const RegexOptions I = RegexOptions.IgnoreCase;

    static int Main(string[] args)
    {
        int port = 1433;
        var inits = new List<string>();
        for (int i = 0; i + 1 < args.Length; i += 2)
            switch (args[i])
            {
                case "--port": port = int.Parse(args[i + 1]); break;
                case "--data": Data = args[i + 1]; break;
                case "--user": User = args[i + 1]; break;
                case "--password": Password = args[i + 1]; break;
                case "--init": inits.Add(args[i + 1]); break;
                default: Console.Error.WriteLine("unknown option " + args[i]); return 2;
            }
        Directory.CreateDirectory(Data);
        if (FindDb("master") == null) CreateDb("master");
        foreach (var init in inits)
        {
            string name = init[..init.IndexOf('=')], file = init[(init.IndexOf('=') + 1)..];
            if (FindDb(name) != null) continue;
            string path = CreateDb(name);
            try
            {
                using var db = Open(path);
                foreach (var st in Split(File.ReadAllText(file))) Statement(db, new W(), st, [], 0xFD);
            }
            catch (Exception e)
            {
                SqliteConnection.ClearAllPools(); File.Delete(path);
                Console.Error.WriteLine($"--init {init}: {e.Message}"); return 1;
            }
        }
        // Listens on loopback only, so only local clients connect, whereas SQL Server can accept
        // connections on other interfaces.
        var listener = new TcpListener(IPAddress.Loopback, port);
        listener.Start();
        Console.WriteLine($"SQL Server stand-in listening on 127.0.0.1:{port}, data in {Path.GetFullPath(Data)}");
        while (true)
        {
            var client = listener.AcceptTcpClient();
            new Thread(() => new Session(client).Run()) { IsBackground = true }.Start();
        }
    }

    // Databases: one SQLite file per name, names matched case-insensitively.
    public static IEnumerable<string> Names() => Directory.GetFiles(Data, "*.db")
        .Select(Path.GetFileNameWithoutExtension).Where(n => Regex.IsMatch(n, @"^\w+$")).Order();
    public static string FindDb(string name) =>
        Names().Where(n => n.Equals(name, StringComparison.OrdinalIgnoreCase)).Select(n => Path.Combine(Data, n + ".db")).FirstOrDefault();
    public static string CreateDb(string name)
    {
        lock (Gate)
        {
            if (!Regex.IsMatch(name, @"^\w+$")) throw new TdsError(102, $"Incorrect syntax near '{name}'.");
            if (FindDb(name) != null) throw new TdsError(1801, $"Database '{name}' already exists. Choose a different database name.");
            string path = Path.Combine(Data, name + ".db");
            File.WriteAllBytes(path, []);
            return path;
        }
    }
    public static SqliteConnection Open(string path)
    {
        var c = new SqliteConnection("Data Source=" + path);
        c.Open();
        return c;
    }

    // Splits a batch into statements at ';', at GO lines and before a CREATE that starts a line outside parentheses.
    public static List<string> Split(string sql)
    {
        var res = new List<string>();
        var sb = new StringBuilder();
        int depth = 0;
        bool lineStart = true;
        void Flush() { if (sb.ToString().Trim() != "") res.Add(sb.ToString().Trim()); sb.Clear(); }
        for (int i = 0; i < sql.Length; i++)
        {
            char c = sql[i];
            if (lineStart && depth == 0)
            {
                // Splitting at GO lines and before a line-leading CREATE differs from SQL Server,
                // which runs a batch as sent and rejects GO, a separator that only client tools
                // handle.
                var m = Regex.Match(sql[i..], @"^(GO[ \t]*(?=\r?\n|$)|CREATE\b)", I);
                if (m.Success) { Flush(); if (m.Value.StartsWith('G') || m.Value.StartsWith('g')) { i += m.Length - 1; continue; } }
            }
            if (c == '\'' || c == '"' || c == '[')
            {
                int j = sql.IndexOf(c == '[' ? ']' : c, i + 1);
                if (j < 0) j = sql.Length - 1;
                sb.Append(sql, i, j - i + 1); i = j; lineStart = false; continue;
            }
            if (c == '-' && i + 1 < sql.Length && sql[i + 1] == '-')
            {
                while (i + 1 < sql.Length && sql[i + 1] != '\n') i++;
                continue;
            }
            if (c == ';') { Flush(); continue; }
            if (c == '(') depth++;
            if (c == ')') depth--;
            sb.Append(c);
            if (c == '\n') lineStart = true; else if (!char.IsWhiteSpace(c)) lineStart = false;
        }
        Flush();
        return res;
    }

    // The T-SQL that SQLite lacks, as far as the schema and the programs use it.
    public static string Rewrite(string s)
    {
        s = Regex.Replace(s, @"\b\w*INT\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)\s+PRIMARY\s+KEY\b", "INTEGER PRIMARY KEY AUTOINCREMENT", I);
        // Both names are answered from a temp table holding just a name column, unlike SQL
        // Server's catalog views, which carry many more columns.
        return Regex.Replace(s, @"\bmaster\s*\.\s*(dbo)?\s*\.\s*sysdatabases\b|\bsys\s*\.\s*databases\b", "temp.sysdatabases", I);
    }

    // Runs one statement and writes its tokens: a result set and DONE, or DONE with the row count.
    public static void Statement(SqliteConnection db, W w, string st, List<(string, object)> ps, int tok)
    {
        // Only a bare CREATE DATABASE name is handled here; a form with options goes on to SQLite,
        // whereas SQL Server accepts such options.
        var m = Regex.Match(st, @"^CREATE\s+DATABASE\s+\[?(\w+)\]?$", I);
        if (m.Success) { CreateDb(m.Groups[1].Value); w.Done(tok, 1, 0, 0); return; }
        string sql = Rewrite(st);
        using var cmd = db.CreateCommand();
        if (sql.Contains("temp.sysdatabases"))
        {
            cmd.CommandText = "DROP TABLE IF EXISTS temp.sysdatabases; CREATE TEMP TABLE sysdatabases (name NVARCHAR(128));"
                + string.Concat(Names().Select(n => $"INSERT INTO temp.sysdatabases VALUES ('{n}');"));
            cmd.ExecuteNonQuery();
        }
        cmd.CommandText = sql;
        foreach (var (n, v) in ps)
            cmd.Parameters.AddWithValue(n, v is DateTime d ? d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv) : v is decimal x ? (double)x : v);
        using var r = cmd.ExecuteReader();
        if (r.FieldCount == 0)
        {
            int code = Regex.Match(sql, @"^\w+").Value.ToUpperInvariant() switch { "INSERT" => 0xC3, "DELETE" => 0xC4, "UPDATE" => 0xC5, _ => 0 };
            w.Done(tok, code == 0 ? 1 : 0x11, code, code == 0 ? 0 : r.RecordsAffected);
            return;
        }
        int cols = r.FieldCount;
        var decl = new string[cols];
        for (int i = 0; i < cols; i++) try { decl[i] = r.GetDataTypeName(i); } catch { decl[i] = ""; }
        var rows = new List<object[]>();
        while (r.Read()) { var a = new object[cols]; r.GetValues(a); rows.Add(a); }
        var kinds = Enumerable.Range(0, cols).Select(i => Kind(decl[i], rows.Select(x => x[i]))).ToArray();
        w.Write((byte)0x81); w.Write((ushort)cols);
        for (int i = 0; i < cols; i++)
        {
            w.Write(0); w.Write((ushort)1);
            switch (kinds[i])
            {
                case 'i': w.Write((byte)0x26); w.Write((byte)4); break;
                case 'L': w.Write((byte)0x26); w.Write((byte)8); break;
                case 'b': w.Write((byte)0x68); w.Write((byte)1); break;
                case 'd': w.Write((byte)0x6F); w.Write((byte)8); break;
                case 'f': w.Write((byte)0x6D); w.Write((byte)8); break;
                case 'x': w.Write((byte)0xA5); w.Write((ushort)8000); break;
                default: w.Write((byte)0xE7); w.Write((ushort)8000); w.Write(W.Collation); break;
            }
            string name = r.GetName(i);
            w.B(name.Length > 128 ? name[..128] : name);
        }
        foreach (var row in rows)
        {
            w.Write((byte)0xD1);
            for (int i = 0; i < cols; i++) Value(w, kinds[i], row[i]);
        }
        w.Done(tok, 0x11, 0xC1, rows.Count);
    }

    // The SQL Server type of a column: from its declared type, else from the values it holds.
    static char Kind(string decl, IEnumerable<object> vals)
    {
        string d = decl.ToUpperInvariant();
        if (d.Contains("BIT") || d.StartsWith("BOOL")) return 'b';
        // The type is chosen per result, so an INT column holding a value beyond the int range is
        // sent as bigint, whereas SQL Server always sends a column's declared type.
        if (d.Contains("INT")) return d.Contains("BIGINT") || vals.Any(v => v is long l && (l > int.MaxValue || l < int.MinValue)) ? 'L' : 'i';
        if (d.Contains("DATE") || d.Contains("TIME")) return 'd';
        if (d.Contains("CHAR") || d.Contains("TEXT") || d.Contains("CLOB")) return 's';
        if (new[] { "REAL", "FLOA", "DOUB", "DEC", "NUM", "MONEY" }.Any(d.Contains)) return 'f';
        return vals.FirstOrDefault(v => v is not DBNull) switch { long => Kind("INT", vals), double => 'f', byte[] => 'x', _ => 's' };
    }

    static void Value(W w, char kind, object v)
    {
        if (kind == 's' || kind == 'x')
        {
            byte[] b = v switch
            {
                DBNull => null,
                byte[] x when kind == 'x' => x,
                byte[] x => Encoding.Unicode.GetBytes("0x" + Convert.ToHexString(x)),
                double x => Encoding.Unicode.GetBytes(x.ToString("R", Inv)),
                _ => Encoding.Unicode.GetBytes(Convert.ToString(v, Inv)),
            };
            if (b == null) { w.Write((ushort)0xFFFF); return; }
            // Values are cut to 8000 bytes, or 4000 characters, whereas SQL Server sends a
            // max-length column's values whole.
            if (b.Length > 8000) Array.Resize(ref b, 8000);
            w.Write((ushort)b.Length); w.Write(b);
            return;
        }
        if (v is DBNull) { w.Write((byte)0); return; }
        try
        {
            switch (kind)
            {
                case 'i': int n = Convert.ToInt32(v, Inv); w.Write((byte)4); w.Write(n); break;
                case 'L': long l = Convert.ToInt64(v, Inv); w.Write((byte)8); w.Write(l); break;
                case 'b': bool f = Convert.ToInt64(v, Inv) != 0; w.Write((byte)1); w.Write(f); break;
                case 'f': double x = Convert.ToDouble(v, Inv); w.Write((byte)8); w.Write(x); break;
                case 'd':
                    var t = DateTime.Parse((string)v, Inv);
                    int days = (t.Date - new DateTime(1900, 1, 1)).Days;
                    uint ticks = (uint)Math.Round(t.TimeOfDay.TotalMilliseconds * 0.3);
                    w.Write((byte)8); w.Write(days); w.Write(ticks); break;
            }
        }
        catch (Exception e) when (e is InvalidCastException or FormatException or OverflowException) { w.Write((byte)0); }
    }
}

class TdsError(int number, string message) : Exception(message)
{
    public int Number = number;
}

// Writes TDS tokens (little-endian).
class W : BinaryWriter
{
    public static readonly byte[] Collation = [0x09, 0x04, 0xD0, 0x00, 0x34]; // Latin1_General CP1252, case-insensitive
    public long LastDone = -1;
    public W() : base(new MemoryStream()) { }
    public byte[] Bytes => ((MemoryStream)BaseStream).ToArray();
    public void B(string s) { Write((byte)s.Length); Write(Encoding.Unicode.GetBytes(s)); }
    public void US(string s) { Write((ushort)s.Length); Write(Encoding.Unicode.GetBytes(s)); }
    public void Done(int token, int status, int cmd, long count)
    {
        LastDone = BaseStream.Position;
        Write((byte)token); Write((ushort)status); Write((ushort)cmd); Write(count);
    }
    public void Token(byte token, Action<W> body) { var t = new W(); body(t); var b = t.Bytes; Write(token); Write((ushort)b.Length); Write(b); }
    public void Error(int number, byte cls, string msg) =>
        Token(0xAA, t => { t.Write(number); t.Write((byte)1); t.Write(cls); t.US(msg); t.B("SqlServer"); t.B(""); t.Write(1); });
    public void Env(byte type, string nv, string ov) => Token(0xE3, t => { t.Write(type); t.B(nv); t.B(ov); });
}

// Reads a request's bytes.
class R(byte[] d, int p)
{
    public readonly byte[] D = d;
    public int P = p;
    public byte U8() => D[P++];
    public int U16() { P += 2; return D[P - 2] | D[P - 1] << 8; }
    public byte[] Take(int n) { var b = D.AsSpan(P, n).ToArray(); P += n; return b; }
}

// One client connection: PRELOGIN, LOGIN7, then SQL batches, RPCs (sp_executesql) and attentions.
class Session(TcpClient client)
{
    readonly NetworkStream s = client.GetStream();
    static int lastSpid = 50;
    readonly int spid = Interlocked.Increment(ref lastSpid);
    int packetSize = 4096;
    SqliteConnection db;

    public void Run()
    {
        try
        {
            while (true)
            {
                var (type, d) = Receive();
                if (type == 0x12) Send([0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, 0xFF, 15, 0, 7, 0xD0, 0, 0, 2, 0, 0]);
                else if (type == 0x10) { if (!Login(d)) break; }
                else if (db == null) break;
                else if (type == 0x01) Send(Batch(Encoding.Unicode.GetString(d, Headers(d), d.Length - Headers(d)), [], false));
                else if (type == 0x03) Send(Rpc(d));
                else
                {
                    var w = new W();
                    if (type != 0x06) w.Error(40000, 16, $"TDS request type 0x{type:X2} is not supported.");
                    // The attention is only acknowledged; requests run one at a time, so there is
                    // nothing left to cancel, unlike SQL Server, which stops the running request.
                    w.Done(0xFD, type == 0x06 ? 0x20 : 2, 0, 0);
                    Send(w.Bytes);
                }
            }
        }
        catch (Exception e) when (e is IOException or SocketException or EndOfStreamException) { }
        catch (Exception e) { Console.Error.WriteLine(e); }
        finally { db?.Dispose(); client.Close(); }
    }

    (int, byte[]) Receive()
    {
        var ms = new MemoryStream();
        var h = new byte[8];
        int type = -1;
        do
        {
            s.ReadExactly(h);
            if (type < 0) type = h[0];
            var b = new byte[(h[2] << 8 | h[3]) - 8];
            s.ReadExactly(b);
            ms.Write(b);
        } while ((h[1] & 1) == 0);
        return (type, ms.ToArray());
    }

    void Send(byte[] body)
    {
        int off = 0, id = 1;
        do
        {
            int n = Math.Min(packetSize - 8, body.Length - off);
            var p = new byte[n + 8];
            p[0] = 4; p[1] = (byte)(off + n >= body.Length ? 1 : 0);
            p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8);
            p[4] = (byte)(spid >> 8); p[5] = (byte)spid; p[6] = (byte)id++;
            Array.Copy(body, off, p, 8, n);
            s.Write(p);
            off += n;
        } while (off < body.Length);
    }

    static int U16(byte[] d, int o) => d[o] | d[o + 1] << 8;
    static int Headers(byte[] d) => d.Length >= 4 && BitConverter.ToInt32(d, 0) is int n && n >= 4 && n <= d.Length ? n : 0;

    bool Login(byte[] d)
    {
        string Str(int i) => Encoding.Unicode.GetString(d, U16(d, 36 + 4 * i), U16(d, 38 + 4 * i) * 2);
        var pw = d.AsSpan(U16(d, 44), U16(d, 46) * 2).ToArray();
        for (int i = 0; i < pw.Length; i++) { int b = pw[i] ^ 0xA5; pw[i] = (byte)(b << 4 | b >> 4); }
        string user = Str(1), name = Str(8) == "" ? "master" : Str(8), file = Program.FindDb(name);
        int size = BitConverter.ToInt32(d, 8);
        var w = new W();
        // Only the one login given by --user and --password is accepted, whereas SQL Server checks
        // against its own list of logins.
        if (!user.Equals(Program.User, StringComparison.OrdinalIgnoreCase) || Encoding.Unicode.GetString(pw) != Program.Password)
            w.Error(18456, 14, $"Login failed for user '{user}'.");
        else if (file == null)
            w.Error(4060, 11, $"Cannot open database \"{name}\" requested by the login. The login failed.");
        else
        {
            db = Program.Open(file);
            w.Env(1, Path.GetFileNameWithoutExtension(file), "master");
            w.Token(0xE3, t => { t.Write((byte)7); t.Write((byte)5); t.Write(W.Collation); t.Write((byte)0); });
            w.Token(0xAD, t => { t.Write((byte)1); t.Write(new byte[] { 0x74, 0, 0, 4 }); t.B("SQL Server stand-in"); t.Write(new byte[] { 15, 0, 7, 0xD0 }); });
            w.Env(4, size.ToString(), packetSize.ToString());
        }
        w.Done(0xFD, db == null ? 2 : 0, 0, 0);
        Send(w.Bytes);
        if (size >= 512) packetSize = Math.Min(size, 32767);
        return db != null;
    }

    byte[] Rpc(byte[] d)
    {
        try
        {
            var r = new R(d, Headers(d));
            int n = r.U16(), id = n == 0xFFFF ? r.U16() : 0;
            string proc = n != 0xFFFF ? Encoding.Unicode.GetString(r.Take(n * 2)) : id == 10 ? "sp_executesql" : "#" + id;
            r.U16();
            var ps = new List<(string, object)>();
            while (r.P < d.Length)
            {
                string name = Encoding.Unicode.GetString(r.Take(r.U8() * 2));
                r.U8();
                ps.Add((name, Param(r)));
            }
            // Only sp_executesql is run, with its first two parameters (statement and
            // declarations) dropped; any other procedure name gives 2812, whereas SQL Server runs
            // any stored procedure that exists.
            if (!proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) || ps.Count == 0 || ps[0].Item2 is not string sql)
                throw new TdsError(2812, $"Could not find stored procedure '{proc}'.");
            return Batch(sql, ps.Skip(2).ToList(), true);
        }
        catch (Exception e)
        {
            var w = new W();
            w.Error(e is TdsError t ? t.Number : 8000, 16, e.Message);
            w.Done(0xFE, 2, 0, 0);
            return w.Bytes;
        }
    }

    // A parameter's TYPE_INFO and value, as SqlClient sends them.
    static object Param(R r)
    {
        byte t = r.U8();
        switch (t)
        {
            case 0x26: case 0x68: case 0x6D: case 0x6F: case 0x24:
                {
                    r.U8();
                    int n = r.U8();
                    if (n == 0) return DBNull.Value;
                    var b = r.Take(n);
                    return t switch
                    {
                        0x26 => n switch { 1 => b[0], 2 => BitConverter.ToInt16(b), 4 => BitConverter.ToInt32(b), _ => BitConverter.ToInt64(b) },
                        0x68 => b[0] != 0,
                        0x6D => n == 4 ? BitConverter.ToSingle(b) : BitConverter.ToDouble(b),
                        0x24 => new Guid(b).ToString(),
                        _ => n == 4 ? new DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b)).AddMinutes(BitConverter.ToUInt16(b, 2))
                                    : new DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) / 0.3)),
                    };
                }
            case 0x6A: case 0x6C:
                {
                    r.U8(); r.U8();
                    byte scale = r.U8();
                    int n = r.U8();
                    if (n == 0) return DBNull.Value;
                    bool neg = r.U8() == 0;
                    var m = r.Take(n - 1);
                    Array.Resize(ref m, 16);
                    return new decimal(BitConverter.ToInt32(m), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), neg, scale);
                }
            case 0xE7: case 0xEF: case 0xA7: case 0xAF: case 0xA5: case 0xAD:
                {
                    int max = r.U16();
                    if (t != 0xA5 && t != 0xAD) r.Take(5);
                    byte[] b;
                    if (max == 0xFFFF)
                    {
                        long total = BitConverter.ToInt64(r.Take(8));
                        var ms = new MemoryStream();
                        for (int c; total != -1 && (c = BitConverter.ToInt32(r.Take(4))) != 0;) ms.Write(r.Take(c));
                        b = total == -1 ? null : ms.ToArray();
                    }
                    else { int n = r.U16(); b = n == 0xFFFF ? null : r.Take(n); }
                    if (b == null) return DBNull.Value;
                    return t is 0xE7 or 0xEF ? Encoding.Unicode.GetString(b) : t is 0xA7 or 0xAF ? Encoding.Latin1.GetString(b) : b;
                }
            default: throw new TdsError(8016, $"Parameter type 0x{t:X2} is not supported.");
        }
    }

    // Runs each statement; an error ends the batch with an ERROR token (SqlException on the client).
    byte[] Batch(string sql, List<(string, object)> ps, bool rpc)
    {
        var w = new W();
        try
        {
            foreach (var st in Program.Split(sql)) Program.Statement(db, w, st, ps, rpc ? 0xFF : 0xFD);
        }
        catch (Exception e)
        {
            string m = e.Message;
            // The number is guessed from the SQLite message text, and anything unmatched is
            // reported as 102, whereas SQL Server reports the number of the error that occurred.
            int number = e is TdsError t ? t.Number : m.Contains("UNIQUE") ? 2627 : m.Contains("NOT NULL") ? 515
                : m.Contains("no such table") ? 208 : m.Contains("no such column") ? 207 : 102;
            w.Error(number, 16, m);
            w.Done(rpc ? 0xFE : 0xFD, 2, 0, 0);
            return w.Bytes;
        }
        if (rpc) { w.Write((byte)0x79); w.Write(0); w.Done(0xFE, 0, 0, 0); }
        else if (w.LastDone < 0) w.Done(0xFD, 0, 0, 0);
        var b = w.Bytes;
        b[w.LastDone + 1] &= 0xFE;
        return b;
    }
}
