// Stands in for Microsoft SQL Server: a TDS server on 127.0.0.1 (port 14330, or the first argument) that runs
// every request of the program's System.Data.SqlClient on PostgreSQL (127.0.0.1:54329, or the second argument,
// database ixvolin) through Npgsql. Each SQL Server database is a schema; the login's database sets search_path.
// Usage: dotnet SqlServer.dll [tds-port] [postgresql-port]
using System.Globalization;
using System.Net;
using System.Net.Sockets;
using System.Text;
using Npgsql;
using NpgsqlTypes;

/// <summary>
/// Main accepts each TDS connection on loopback and gives it a Session on its own background
/// thread. The Session reads whole messages, sends one reply for each and ends when the client goes
/// away or PostgreSQL breaks. Unlike SQL Server, every failure reaches the client as the same error
/// number, and called procedures always return status 0.
/// </summary>
static class Program
{
    public static int PgPort = 54329;

    static void Main(string[] args)
    {
        int port = args.Length > 0 ? int.Parse(args[0], CultureInfo.InvariantCulture) : 14330;
        if (args.Length > 1) PgPort = int.Parse(args[1], CultureInfo.InvariantCulture);
        // The stand-in does its own T-SQL rewriting and sends $n parameters; Npgsql must leave the SQL alone.
        AppContext.SetSwitch("Npgsql.EnableSqlRewriting", false);
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance);
        var listener = new TcpListener(IPAddress.Loopback, port);
        listener.Start();
        Console.WriteLine($"SQL Server stand-in listening on 127.0.0.1:{port}, PostgreSQL 127.0.0.1:{PgPort}/ixvolin");
        while (true)
        {
            var client = listener.AcceptTcpClient();
            new Thread(new Session(client).Run) { IsBackground = true }.Start();
        }
    }
}

sealed class ResultSet
{
    public List<Col> Cols = new List<Col>();
    public List<object[]> Rows = new List<object[]>();
}

sealed class PgResult
{
    public ResultSet Set;     // rows, or null for a statement without rows
    public int CurCmd;        // TDS DONE CurCmd: 0xC1 select, 0xC3 insert, 0xC4 delete, 0xC5 update
    public long Affected;
}

sealed class RpcParam
{
    public string Name;
    public bool Output;
    public object Value;
}

sealed class Session
{
    static int lastSpid = 50;
    static long lastTransaction;

    readonly TcpClient client;
    readonly NetworkStream net;
    readonly int spid = Interlocked.Increment(ref lastSpid);
    int packetSize = 4096;
    NpgsqlConnection pg;
    string user = "", database = "";
    long transaction;         // descriptor of the client's open transaction, 0 = none

    public Session(TcpClient c)
    {
        client = c;
        client.NoDelay = true;
        net = c.GetStream();
    }

    public void Run()
    {
        try
        {
            while (true)
            {
                var (type, status, data) = ReadMessage();
                if (data == null || !Handle(type, status, data)) break;
            }
        }
        catch (Exception e) when (e is IOException || e is SocketException || e is ObjectDisposedException) { }
        catch (Exception e) { Log("session ended: " + e); }
        finally
        {
            pg?.Dispose();     // closes the PostgreSQL session: an open transaction is rolled back
            client.Dispose();
        }
    }

    void Log(string s) => Console.WriteLine($"[{DateTime.Now:HH:mm:ss} spid {spid} {user}] {s}");

    (int, int, byte[]) ReadMessage()
    {
        var ms = new MemoryStream();
        var h = new byte[8];
        int type = 0, status = -1;
        while (true)
        {
            if (!ReadFull(h)) return (0, 0, null);
            var body = new byte[((h[2] << 8) | h[3]) - 8];
            if (!ReadFull(body)) return (0, 0, null);
            if (status < 0) { type = h[0]; status = h[1]; }
            ms.Write(body);
            if ((h[1] & 0x01) != 0) return (type, status, ms.ToArray());
        }
    }

    bool ReadFull(byte[] b)
    {
        for (int n = 0; n < b.Length;)
        {
            int r = net.Read(b, n, b.Length - n);
            if (r <= 0) return false;
            n += r;
        }
        return true;
    }

    void Send(TdsBuf w)
    {
        var data = w.ToArray();
        var packets = new MemoryStream();
        int off = 0, id = 1;
        do
        {
            int n = Math.Min(packetSize - 8, data.Length - off);
            bool last = off + n >= data.Length;
            packets.Write(new byte[] { 0x04, (byte)(last ? 1 : 0), (byte)((n + 8) >> 8), (byte)(n + 8), (byte)(spid >> 8), (byte)spid, (byte)id++, 0 });
            packets.Write(data, off, n);
            off += n;
        } while (off < data.Length);
        net.Write(packets.ToArray());
    }

    bool Handle(int type, int status, byte[] data)
    {
        var w = new TdsBuf();
        bool keep = true;
        switch (type)
        {
            case 0x12: Prelogin(w); break;
            case 0x10: keep = Login(data, w); break;
            case 0x01:
            case 0x03:
            case 0x0E:
                if ((status & 0x08) != 0) ResetConnection(w);
                if (type == 0x01) Batch(data, w);
                else if (type == 0x03) Rpc(data, w);
                else TransactionManager(data, w);
                break;
            case 0x06: w.Done(0xFD, 0x20, 0, 0); break;   // attention: the answer is always complete already
            default:
                w.Error(50000, 1, 16, $"The stand-in does not take TDS requests of type 0x{type:X2}.");
                w.Done(0xFD, 0x02, 0, 0);
                break;
        }
        Send(w);
        // PostgreSQL gone (restarted): end the TDS session too, so that SqlClient's pool drops it.
        return keep && (pg == null || (pg.FullState & System.Data.ConnectionState.Broken) == 0);
    }

    // PRELOGIN: version, no encryption, no instance, no MARS.
    static void Prelogin(TdsBuf w)
    {
        var options = new (int, byte[])[] { (0, new byte[] { 11, 0, 0, 0, 0, 0 }), (1, new byte[] { 2 }), (2, new byte[] { 0 }), (4, new byte[] { 0 }) };
        int off = options.Length * 5 + 1;
        foreach (var (t, v) in options) { w.U8(t); w.U16BE(off); w.U16BE(v.Length); off += v.Length; }
        w.U8(0xFF);
        foreach (var (_, v) in options) w.Bytes(v);
    }

    // LOGIN7: the login is checked by connecting to PostgreSQL as that role.
    bool Login(byte[] d, TdsBuf w)
    {
        uint version = BitConverter.ToUInt32(d, 4);
        int size = BitConverter.ToInt32(d, 8);
        if (size >= 512 && size <= 32767) packetSize = size;
        string Field(int at) => Encoding.Unicode.GetString(d, BitConverter.ToUInt16(d, at), BitConverter.ToUInt16(d, at + 2) * 2);
        user = Field(40);
        database = Field(68);
        var pw = new byte[BitConverter.ToUInt16(d, 46) * 2];
        for (int i = 0; i < pw.Length; i++)
        {
            int b = d[BitConverter.ToUInt16(d, 44) + i] ^ 0xA5;
            pw[i] = (byte)(((b & 0x0F) << 4) | (b >> 4));
        }
        var csb = new NpgsqlConnectionStringBuilder
        {
            Host = "127.0.0.1", Port = Program.PgPort, Database = "ixvolin", Username = user,
            Password = Encoding.Unicode.GetString(pw), Pooling = false, CommandTimeout = 0,
            ApplicationName = "SQL Server stand-in spid " + spid,
        };
        try
        {
            pg = new NpgsqlConnection(csb.ConnectionString);
            pg.Open();
        }
        catch (Exception e)
        {
            Log("login failed: " + e.Message);
            w.Error(18456, 1, 14, $"Login failed for user '{user}'.");
            w.Done(0xFD, 0x02, 0, 0);
            return false;
        }
        // With no database in the login, no database ENVCHANGE is sent and search_path keeps
        // PostgreSQL's default, whereas SQL Server always reports the login's current database.
        if (database != "")
        {
            using var check = new NpgsqlCommand("SELECT count(*) FROM pg_namespace WHERE nspname = $1", pg);
            check.Parameters.Add(new NpgsqlParameter { Value = database.ToLowerInvariant() });
            if ((long)check.ExecuteScalar() == 0)
            {
                Log("no schema for database " + database);
                w.Error(4060, 1, 11, $"Cannot open database \"{database}\" requested by the login. The login failed.");
                w.Done(0xFD, 0x02, 0, 0);
                return false;
            }
            SetSearchPath();
            w.EnvString(1, database, "master");
        }
        w.EnvBytes(7, TdsBuf.Collation, Array.Empty<byte>());
        w.LoginAck(version >= 0x74000004u ? 0x74000004u : version);
        w.EnvString(4, packetSize.ToString(CultureInfo.InvariantCulture), packetSize.ToString(CultureInfo.InvariantCulture));
        w.Done(0xFD, 0, 0, 0);
        return true;
    }

    void SetSearchPath()
    {
        if (database != "") Exec("SET search_path TO \"" + database.ToLowerInvariant().Replace("\"", "\"\"") + "\", public");
    }

    void Exec(string sql)
    {
        using var c = new NpgsqlCommand(sql, pg);
        c.ExecuteNonQuery();
    }

    // A pooled connection taken again: roll back what its last user left open.
    void ResetConnection(TdsBuf w)
    {
        // Only the open transaction and search_path are reset. Temporary tables and SET options of
        // the PostgreSQL session carry over to the next pooled user, unlike SQL Server's
        // connection reset, which clears them.
        if (transaction != 0)
        {
            Exec("ROLLBACK");
            transaction = 0;
        }
        SetSearchPath();
        w.EnvBytes(18, Array.Empty<byte>(), Array.Empty<byte>());
    }

    static int SkipAllHeaders(byte[] d)
    {
        int total = d.Length >= 4 ? BitConverter.ToInt32(d, 0) : 0;
        return total >= 4 && total <= d.Length ? total : 0;
    }

    void Batch(byte[] d, TdsBuf w)
    {
        int p = SkipAllHeaders(d);
        string text = Encoding.Unicode.GetString(d, p, d.Length - p);
        string sql = null;
        try
        {
            var args = new List<string>();
            sql = TSql.Translate(text, null, args);
            WriteResult(Guarded(() => RunPg(sql, args)), w, 0xFD, 0);
        }
        catch (Exception e)
        {
            Fail(w, e, text, sql);
            w.Done(0xFD, 0x02, 0, 0);
        }
    }

    void Rpc(byte[] d, TdsBuf w)
    {
        var r = new TdsReader(d, SkipAllHeaders(d));
        while (r.More)
        {
            int nameLength = r.U16();
            // Only procedure id 10 is known. Other ids that SQL Server takes, such as those of
            // sp_prepare or sp_execute, become the name "?" and end in an error when called as a
            // function.
            string proc = nameLength == 0xFFFF ? (r.U16() == 10 ? "sp_executesql" : "?") : r.Unicode(nameLength);
            r.U16();   // option flags
            var ps = new List<RpcParam>();
            Exception bad = null;
            try
            {
                while (r.More && r.Peek != 0x80 && r.Peek != 0xFF && r.Peek != 0xFE)
                {
                    var p = new RpcParam { Name = r.BVarChar() };
                    p.Output = (r.U8() & 0x01) != 0;
                    p.Value = r.Value();
                    ps.Add(p);
                }
            }
            catch (Exception e) { bad = e; }
            if (bad != null)
            {
                Fail(w, bad, proc, null);
                w.Done(0xFE, 0x02, 0, 0);
                return;
            }
            if (r.More) r.U8();   // separator before the next RPC of the same request
            int more = r.More ? 0x01 : 0;
            if (proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase)) ExecuteSql(ps, w, more);
            else CallProcedure(proc, ps, w, more);
        }
    }

    // sp_executesql: @stmt, @params (declarations, not needed), then the statement's parameters.
    void ExecuteSql(List<RpcParam> ps, TdsBuf w, int more)
    {
        string text = ps.Count > 0 ? ps[0].Value as string ?? "" : "";
        string sql = null;
        try
        {
            var values = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            // Values go to PostgreSQL as text of unknown type and take their type from where they
            // stand in the statement, not from the declarations in @params as on SQL Server.
            foreach (var p in ps.Skip(2)) values[p.Name] = TdsReader.ToText(p.Value);
            var args = new List<string>();
            sql = TSql.Translate(text, values, args);
            WriteResult(Guarded(() => RunPg(sql, args)), w, 0xFF, 0x01);
            w.ReturnStatus(0);
            w.Done(0xFE, more, 0, 0);
        }
        catch (Exception e)
        {
            Fail(w, e, text, sql);
            w.Done(0xFE, more | 0x02, 0, 0);
        }
    }

    // A stored procedure is a PostgreSQL function of the same name; OUTPUT parameters are its INOUT parameters.
    void CallProcedure(string proc, List<RpcParam> ps, TdsBuf w, int more)
    {
        string sql = null;
        try
        {
            sql = TSql.ProcCall(proc, ps.Select(p => p.Name).ToList());
            var args = ps.Select(p => TdsReader.ToText(p.Value)).ToList();
            var res = Guarded(() => RunPg(sql, args));
            var outs = ps.Where(p => p.Output).ToList();
            if (outs.Count == 0)
            {
                if (res.Set != null) WriteResult(res, w, 0xFF, 0x01);
                // The status is always 0, where SQL Server would send the procedure's RETURN
                // value.
                w.ReturnStatus(0);
            }
            else
            {
                w.ReturnStatus(0);
                foreach (var p in outs)
                {
                    int i = res.Set.Cols.FindIndex(c => c.Name.Equals(p.Name.TrimStart('@'), StringComparison.OrdinalIgnoreCase));
                    w.ReturnValue(ps.IndexOf(p), p.Name, res.Set.Cols[i], res.Set.Rows[0][i]);
                }
            }
            w.Done(0xFE, more, 0, 0);
        }
        catch (Exception e)
        {
            Fail(w, e, proc, sql);
            w.Done(0xFE, more | 0x02, 0, 0);
        }
    }

    // Begin, commit and rollback of SqlTransaction; the descriptor travels in ENVCHANGE 8/9/10.
    void TransactionManager(byte[] d, TdsBuf w)
    {
        int p = SkipAllHeaders(d);
        int request = BitConverter.ToUInt16(d, p);
        try
        {
            switch (request)
            {
                // The isolation level carried in the begin request is ignored, so the transaction
                // runs at the PostgreSQL session's default level.
                case 5:
                    if (transaction == 0)
                    {
                        Exec("BEGIN");
                        transaction = Interlocked.Increment(ref lastTransaction);
                    }
                    w.EnvBytes(8, BitConverter.GetBytes(transaction), Array.Empty<byte>());
                    break;
                case 7:
                case 8:
                    if (transaction != 0)
                    {
                        long old = transaction;
                        transaction = 0;
                        Exec(request == 7 ? "COMMIT" : "ROLLBACK");
                        w.EnvBytes(request == 7 ? 9 : 10, Array.Empty<byte>(), BitConverter.GetBytes(old));
                    }
                    break;
                default:
                    throw new NotSupportedException($"The stand-in does not take transaction requests of type {request}.");
            }
            w.Done(0xFD, 0, 0, 0);
        }
        catch (Exception e)
        {
            Fail(w, e, "transaction request " + request, null);
            w.Done(0xFD, 0x02, 0, 0);
        }
    }

    void Fail(TdsBuf w, Exception e, string text, string sql)
    {
        string message = e is PostgresException pe ? pe.MessageText : e.Message;
        Log($"error: {message}\n    T-SQL: {text}\n    sent:  {sql}");
        // Every error goes out as number 50000, state 1, severity 16 with PostgreSQL's message
        // text, where SQL Server would send its own error number and severity.
        w.Error(50000, 1, 16, message);
    }

    // Inside a client transaction each request runs under a savepoint, so that after an error the transaction
    // is still usable (as on SQL Server) and the client's Rollback or Commit works.
    PgResult Guarded(Func<PgResult> run)
    {
        if (transaction == 0) return run();
        Exec("SAVEPOINT stand_in");
        try
        {
            var r = run();
            Exec("RELEASE SAVEPOINT stand_in");
            return r;
        }
        catch
        {
            Exec("ROLLBACK TO SAVEPOINT stand_in");
            Exec("RELEASE SAVEPOINT stand_in");
            throw;
        }
    }

    PgResult RunPg(string sql, List<string> args)
    {
        using var cmd = new NpgsqlCommand(sql, pg);
        foreach (var a in args)
            cmd.Parameters.Add(new NpgsqlParameter { NpgsqlDbType = NpgsqlDbType.Unknown, Value = (object)a ?? DBNull.Value });
        var res = new PgResult();
        string verb = sql.TrimStart().Split(' ', '\t', '\r', '\n', '(')[0].ToLowerInvariant();
        res.CurCmd = verb switch { "select" => 0xC1, "insert" => 0xC3, "delete" => 0xC4, "update" => 0xC5, _ => 0 };
        using (var r = cmd.ExecuteReader())
        {
            if (r.FieldCount > 0 && !(r.FieldCount == 1 && r.GetDataTypeName(0) == "void")) res.Set = ReadSet(r);
            else while (r.Read()) { }
            r.Close();
            res.Affected = r.RecordsAffected;
        }
        return res;
    }

    // Buffers the rows; maps PostgreSQL types to the ones SQL Server would send for the schema's columns.
    static ResultSet ReadSet(NpgsqlDataReader r)
    {
        var set = new ResultSet();
        for (int i = 0; i < r.FieldCount; i++)
        {
            var t = r.GetFieldType(i);
            string name = r.GetName(i);
            var c = new Col { Name = name == "?column?" ? "" : name.ToUpperInvariant() };
            // Floating-point, boolean and other types fall to Text, so such columns reach the
            // client as strings rather than as float or bit.
            c.Kind = t == typeof(short) || t == typeof(int) || t == typeof(long) ? ColKind.Int
                : t == typeof(decimal) ? ColKind.Dec
                : t == typeof(DateTime) || t == typeof(DateOnly) ? ColKind.Date
                : ColKind.Text;
            set.Cols.Add(c);
        }
        while (r.Read())
        {
            var row = new object[r.FieldCount];
            for (int i = 0; i < row.Length; i++)
            {
                if (r.IsDBNull(i)) continue;
                var c = set.Cols[i];
                switch (c.Kind)
                {
                    case ColKind.Int:
                        long n = Convert.ToInt64(r.GetValue(i));
                        row[i] = n;
                        if (n < int.MinValue || n > int.MaxValue) c.Wide = true;   // else int, as SQL Server's COUNT
                        break;
                    case ColKind.Dec:
                        var d = r.GetDecimal(i);
                        row[i] = d;
                        c.Scale = Math.Max(c.Scale, d.Scale);   // numeric(p,s) values all carry scale s
                        break;
                    case ColKind.Date: row[i] = r.GetDateTime(i); break;
                    default:
                        var s = Convert.ToString(r.GetValue(i), CultureInfo.InvariantCulture);
                        row[i] = s;
                        if (s.Length > 4000) c.Max = true;
                        break;
                }
            }
            set.Rows.Add(row);
        }
        return set;
    }

    static void WriteResult(PgResult res, TdsBuf w, int token, int more)
    {
        if (res.Set != null)
        {
            w.ColMetadata(res.Set.Cols);
            foreach (var row in res.Set.Rows) w.Row(res.Set.Cols, row);
            w.Done(token, 0x10 | more, 0xC1, res.Set.Rows.Count);
        }
        else if (res.CurCmd != 0) w.Done(token, 0x10 | more, res.CurCmd, Math.Max(res.Affected, 0));
        else w.Done(token, more, 0, 0);
    }
}
