// SQL Server stand-in: one session's database work. The databases are SQLite files listed in the
// stand-in's catalog (catalog.tsv: name <TAB> file); master's sysdatabases is made from it. What SQLite
// can run goes to it after TSql turns it into its dialect; what only a server does (CREATE/DROP
// DATABASE, sp_attach_db, BACKUP DATABASE, USE, GRANT, SET, transactions) is done here.
using System.Data;
using System.Globalization;
using System.Text;
using Microsoft.Data.Sqlite;

namespace SqlServer;

class SqlError : Exception
{
    public int Number;
    public SqlError(int number, string msg) : base(msg) { Number = number; }
}

enum T { Int, BigInt, Bit, Float, Decimal, DateTime, NVarChar, VarBinary }

class Col
{
    public string Name, BaseName;
    public T Type;
    public int Precision = 18, Scale, MaxChars = 4000, TableNum;
    public bool Nullable = true, Identity, ReadOnly, Key, Hidden;
}

class ResultSet
{
    public List<Col> Cols = new();
    public List<object[]> Rows = new();
    public List<string> Tables = new();
    public bool Browse, MetaOnly;
}

class Outcome
{
    public ResultSet Set;
    public long Count = -1;
    public string Error, Database, OldDatabase;
    public int Number;
    public static Outcome Fail(int n, string msg) => new Outcome { Error = msg, Number = n };
}

static class Catalog
{
    static readonly object gate = new();
    static string FilePath => Path.Combine(Program.Dir, "catalog.tsv");

    public static Dictionary<string, string> All()
    {
        lock (gate)
        {
            var d = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            if (File.Exists(FilePath))
                foreach (var l in File.ReadAllLines(FilePath))
                {
                    var p = l.Split('\t');
                    if (p.Length == 2) d[p[0]] = p[1];
                }
            return d;
        }
    }

    public static string Get(string name) => All().TryGetValue(name, out var f) ? f : null;

    public static void Set(string name, string file)
    {
        lock (gate)
        {
            var d = All();
            if (file == null) d.Remove(name); else d[name] = file;
            File.WriteAllLines(FilePath, d.Select(kv => kv.Key + "\t" + kv.Value));
        }
    }
}

class Engine : IDisposable
{
    SqliteConnection conn;
    SqliteTransaction tx;
    string loginDb = "master";
    public string Database = "master";
    bool fmtOnly, browse, noCount;
    Dictionary<string, object> ps;

    public void Login(string database)
    {
        loginDb = string.IsNullOrEmpty(database) ? "master" : database;
        Open(loginDb);
    }

    void Open(string name)
    {
        string file = null;
        if (!name.Equals("master", StringComparison.OrdinalIgnoreCase))
        {
            file = Catalog.Get(name);
            if (file == null || !File.Exists(file))
                throw new SqlError(4060, $"Cannot open database \"{name}\" requested by the login. The login failed.");
        }
        tx?.Dispose(); tx = null;
        conn?.Dispose();
        conn = Connect(file);
        Database = file == null ? "master" : Catalog.All().Keys.First(k => k.Equals(name, StringComparison.OrdinalIgnoreCase));
        columnTypes = null;
    }

    public static SqliteConnection Connect(string file)
    {
        var c = new SqliteConnection(new SqliteConnectionStringBuilder { DataSource = file ?? ":memory:", Pooling = false, DefaultTimeout = 30 }.ToString());
        c.Open();
        Functions.Register(c);
        using (var cmd = c.CreateCommand())
        {
            // WAL: a reader is never held up by a writer, as with SQL Server's row locks
            cmd.CommandText = (file != null ? "PRAGMA journal_mode=WAL; " : "") +
                "ATTACH ':memory:' AS master; CREATE TABLE master.sysdatabases (name TEXT COLLATE NOCASE, dbid INTEGER, filename TEXT);";
            cmd.ExecuteNonQuery();
        }
        return c;
    }

    public void Reset()
    {
        if (tx != null) { tx.Rollback(); tx.Dispose(); tx = null; }
        fmtOnly = browse = noCount = false;
        if (!Database.Equals(loginDb, StringComparison.OrdinalIgnoreCase)) Open(loginDb);
    }

    public void Begin()
    {
        // deferred: the database is locked from the first write on, not for a transaction that writes
        // nothing (as SQL Server locks only the rows written); so another session's work goes on meanwhile
        if (tx == null) { tx = conn.BeginTransaction(deferred: true); changesAtBegin = SQLitePCL.raw.sqlite3_total_changes(conn.Handle); ddlInTx = false; }
    }

    int changesAtBegin;
    bool ddlInTx;

    public void Commit()
    {
        if (tx == null) throw new SqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.");
        tx.Commit(); tx.Dispose(); tx = null;
        Checkpoint();
    }

    // Committed pages go back into the database file, so that a copy of the file holds them.
    void Checkpoint()
    {
        using var cmd = conn.CreateCommand();
        cmd.CommandText = "PRAGMA main.wal_checkpoint(PASSIVE)";
        cmd.ExecuteNonQuery();
    }

    public void Rollback()
    {
        if (tx == null) throw new SqlError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.");
        tx.Rollback(); tx.Dispose(); tx = null;
    }

    public void Dispose() { tx?.Dispose(); conn?.Dispose(); }

    // Runs a batch; stops at the first error, as a batch-aborting error does.
    public List<Outcome> Execute(string sql, Dictionary<string, object> parameters)
    {
        ps = parameters;
        var outs = new List<Outcome>();
        var stmts = TSql.Split(TSql.Tokenize(sql));
        // Every error ends the whole batch here. In SQL Server many errors, such as a duplicate
        // key (2627) or a NULL in a NOT NULL column (515), end only their statement, and the batch
        // goes on.
        try { Run(stmts, 0, stmts.Count, outs); }
        catch (SqlError e) { outs.Add(Outcome.Fail(e.Number, e.Message)); }
        catch (SqliteException e) { outs.Add(Translate(e)); }
        catch (Exception e) when (e is FormatException || e is InvalidCastException || e is OverflowException)
        { outs.Add(Outcome.Fail(245, "Conversion failed: " + e.Message)); }
        // a transaction that has written nothing keeps no lock and no snapshot between batches, as SQL Server's read
        // committed (a failed statement's, or one left open by its client, would hold back the checkpoint, and a copy
        // of the data file would miss the other sessions' later writes)
        if (tx != null && !ddlInTx && SQLitePCL.raw.sqlite3_total_changes(conn.Handle) == changesAtBegin)
        { tx.Rollback(); tx.Dispose(); tx = conn.BeginTransaction(deferred: true); }
        return outs;
    }

    void Run(List<List<Tok>> stmts, int from, int to, List<Outcome> outs)
    {
        for (int i = from; i < to; i++)
        {
            var s = stmts[i];
            string k = TSql.Word(s, 0);
            if (k == "IF")
            {
                bool cond = Condition(s.GetRange(1, s.Count - 1));
                int body = i + 1, bodyEnd = Block(stmts, body);
                int elseEnd = bodyEnd;
                if (bodyEnd < stmts.Count && TSql.Word(stmts[bodyEnd], 0) == "ELSE") elseEnd = Block(stmts, bodyEnd + 1);
                if (cond) Run(stmts, body, bodyEnd, outs);
                else if (elseEnd > bodyEnd) Run(stmts, bodyEnd + 1, elseEnd, outs);
                i = elseEnd - 1;
            }
            else if (k == "BEGIN" && !IsTran(s)) { int end = Block(stmts, i); Run(stmts, i + 1, end - 1, outs); i = end - 1; }
            else if (k == "END" || k == "GO" || k == "") { }
            else outs.Add(One(s));
        }
    }

    static bool IsTran(List<Tok> s) { var w = TSql.Word(s, 1); return w == "TRAN" || w == "TRANSACTION"; }

    // End (exclusive) of the statement or BEGIN...END block starting at i.
    static int Block(List<List<Tok>> stmts, int i)
    {
        if (i >= stmts.Count) return i;
        if (TSql.Word(stmts[i], 0) == "IF")
        {
            int e = Block(stmts, i + 1);
            if (e < stmts.Count && TSql.Word(stmts[e], 0) == "ELSE") e = Block(stmts, e + 1);
            return e;
        }
        if (TSql.Word(stmts[i], 0) != "BEGIN" || IsTran(stmts[i])) return i + 1;
        int depth = 0;
        for (int j = i; j < stmts.Count; j++)
        {
            string w = TSql.Word(stmts[j], 0);
            if (w == "BEGIN" && !IsTran(stmts[j])) depth++;
            else if (w == "END" && --depth == 0) return j + 1;
        }
        return stmts.Count;
    }

    bool Condition(List<Tok> cond)
    {
        var sql = ToSqlite(cond);
        using var cmd = Command("SELECT CASE WHEN " + sql + " THEN 1 ELSE 0 END");
        return Convert.ToInt64(cmd.ExecuteScalar()) == 1;
    }

    SqliteCommand Command(string sql)
    {
        if (sql.Contains("sysdatabases", StringComparison.OrdinalIgnoreCase)) FillSysDatabases();
        var cmd = conn.CreateCommand();
        cmd.Transaction = tx;
        cmd.CommandText = sql;
        if (ps != null)
            foreach (var kv in ps)
                if (sql.Contains(kv.Key, StringComparison.OrdinalIgnoreCase))
                    cmd.Parameters.AddWithValue(kv.Key, Values.ToSqlite(kv.Value));
        return cmd;
    }

    void FillSysDatabases()
    {
        using var cmd = conn.CreateCommand();
        cmd.Transaction = tx;
        var sb = new StringBuilder("DELETE FROM master.sysdatabases; INSERT INTO master.sysdatabases VALUES ('master', 1, NULL)");
        int id = 5;
        foreach (var kv in Catalog.All()) sb.Append($", ('{kv.Key.Replace("'", "''")}', {id++}, '{kv.Value.Replace("'", "''")}')");
        cmd.CommandText = sb.ToString();
        cmd.ExecuteNonQuery();
    }

    Outcome One(List<Tok> s)
    {
        string k = TSql.Word(s, 0), k2 = TSql.Word(s, 1);
        switch (k)
        {
            case "SELECT":
            case "WITH":
                return new Outcome { Set = Query(s) };
            case "INSERT":
            case "UPDATE":
            case "DELETE":
            case "TRUNCATE":
                {
                    using var cmd = Command(ToSqlite(s));
                    long n = cmd.ExecuteNonQuery();
                    if (tx == null) Checkpoint();
                    return new Outcome { Count = noCount ? -1 : n };
                }
            // Only FMTONLY, NO_BROWSETABLE and NOCOUNT are kept. Any other SET option is accepted
            // and has no effect, unlike SQL Server, which applies it.
            case "SET": Set(s); return new Outcome();
            case "USE":
                {
                    string old = Database;
                    Open(TSql.Name(s[TSql.Next(s, 0)]));
                    return new Outcome { Database = Database, OldDatabase = old };
                }
            // Permissions, PRINT and variable declarations are accepted and do nothing here. SQL
            // Server applies GRANT/DENY/REVOKE, sends PRINT's text to the client as a message, and
            // declares DECLARE's variables.
            case "GRANT": case "DENY": case "REVOKE": case "PRINT": case "DECLARE":
                return new Outcome();
            case "BEGIN": Begin(); return new Outcome();
            case "COMMIT": Commit(); return new Outcome();
            case "ROLLBACK": Rollback(); return new Outcome();
            case "EXEC":
            case "EXECUTE":
                // Only sp_attach_db is known. Any other procedure, system ones included, gives
                // 2812 here, where SQL Server would run it.
                return Exec(s);
            case "BACKUP": return Backup(s);
            case "DBCC": return Dbcc(s);
        }
        if (k2 == "DATABASE" && (k == "CREATE" || k == "DROP")) return k == "CREATE" ? CreateDatabase(s) : DropDatabase(s);
        // Adding or dropping a table constraint succeeds without changing the table. SQL Server
        // adds or drops the constraint and checks the existing rows against it.
        if (k == "ALTER" && k2 == "TABLE" && TSql.HasWord(s, "CONSTRAINT") && !TSql.HasWord(s, "COLUMN")) return new Outcome();
        if (k == "CREATE" || k == "ALTER" || k == "DROP")
        {
            foreach (var sql in TSql.Ddl(s, this))
            {
                using var cmd = Command(sql);
                cmd.ExecuteNonQuery();
            }
            columnTypes = null;
            if (tx == null) Checkpoint(); else ddlInTx = true;
            return new Outcome();
        }
        throw new SqlError(102, $"Incorrect syntax near '{(s.Count > 0 ? s[0].Text : "")}'.");
    }

    void Set(List<Tok> s)
    {
        string opt = TSql.Word(s, 1), val = TSql.Word(s, 2);
        bool on = val == "ON";
        // With FMTONLY ON, SQL Server returns only result metadata and processes no rows. Here
        // queries still read their rows (the set is only marked MetaOnly), and INSERT, UPDATE,
        // DELETE and DDL still run.
        if (opt == "FMTONLY") fmtOnly = on;
        else if (opt == "NO_BROWSETABLE") browse = on;
        else if (opt == "NOCOUNT") noCount = on;
    }

    public string ToSqlite(List<Tok> s) => TSql.ToSqlite(s, this);

    Dictionary<string, T?> columnTypes;

    // Whether a name is a column of this type in the current database (for + on strings, 'True' to bit).
    public bool IsColumn(string name, T type) => ColumnTypes().TryGetValue(name, out var ct) && ct == type;

    Dictionary<string, T?> ColumnTypes()
    {
        if (columnTypes != null) return columnTypes;
        var d = new Dictionary<string, T?>(StringComparer.OrdinalIgnoreCase);
        var tables = new List<string>();
        using (var cmd = Command("SELECT name FROM sqlite_master WHERE type IN ('table','view')"))
        using (var r = cmd.ExecuteReader()) while (r.Read()) tables.Add(r.GetString(0));
        foreach (var t in tables)
        {
            using var cmd = Command($"PRAGMA table_info(\"{t}\")");
            using var r = cmd.ExecuteReader();
            while (r.Read())
            {
                var c = MapType(r.IsDBNull(2) ? "" : r.GetString(2));
                // a name that has another type in some table has none
                d[r.GetString(1)] = d.TryGetValue(r.GetString(1), out var was) && was != c.Type ? null : c.Type;
            }
        }
        return columnTypes = d;
    }

    public string CurrentDatabase => Database;

    ResultSet Query(List<Tok> s)
    {
        var rs = new ResultSet { Browse = browse, MetaOnly = fmtOnly };
        using var cmd = Command(ToSqlite(s));
        using var r = cmd.ExecuteReader();
        var schema = r.GetSchemaTable();
        int n = r.FieldCount;
        while (r.Read())
        {
            var row = new object[n];
            for (int i = 0; i < n; i++) row[i] = r.IsDBNull(i) ? null : r.GetValue(i);
            rs.Rows.Add(row);
        }
        var types = new Dictionary<string, Dictionary<string, (string type, bool key)>>(StringComparer.OrdinalIgnoreCase);
        for (int i = 0; i < n; i++)
        {
            var sr = schema.Rows[i];
            string decl = sr["DataTypeName"] as string;
            string table = sr["BaseTableName"] as string;
            string bcol = sr["BaseColumnName"] as string;
            bool expr = string.IsNullOrEmpty(table) || string.IsNullOrEmpty(bcol);
            if (!expr && !types.ContainsKey(table)) types[table] = Columns(table);
            var c = expr ? Infer(rs.Rows, i) : MapType(types[table].TryGetValue(bcol, out var tc) ? tc.type : decl);
            c.Name = r.GetName(i);
            if (expr && !System.Text.RegularExpressions.Regex.IsMatch(c.Name, @"^[\p{L}_#@][\w#@$]*$")) c.Name = "";
            if (!expr)
            {
                c.BaseName = bcol;
                if (sr["AllowDBNull"] is bool nul) c.Nullable = nul;
                c.Identity = sr["IsAutoIncrement"] is bool ai && ai;
                c.ReadOnly = c.Identity;
                int t = rs.Tables.FindIndex(x => x.Equals(table, StringComparison.OrdinalIgnoreCase));
                if (t < 0) { rs.Tables.Add(table); t = rs.Tables.Count - 1; }
                c.TableNum = t + 1;
                c.Key = types[table].TryGetValue(bcol, out var kc) && kc.key;
            }
            else c.ReadOnly = true;
            if (c.Type == T.NVarChar && c.MaxChars > 0 && rs.Rows.Any(x => x[i] != null && Values.ToText(x[i]).Length > c.MaxChars)) c.MaxChars = -1;
            rs.Cols.Add(c);
        }
        return rs;
    }

    // Declared type and primary-key part of each column of a table.
    Dictionary<string, (string type, bool key)> Columns(string table)
    {
        var d = new Dictionary<string, (string, bool)>(StringComparer.OrdinalIgnoreCase);
        using var cmd = Command($"PRAGMA table_info(\"{table}\")");
        using var r = cmd.ExecuteReader();
        while (r.Read()) d[r.GetString(1)] = (r.IsDBNull(2) ? "" : r.GetString(2), r.GetInt64(5) > 0);
        return d;
    }

    public static Col MapType(string decl)
    {
        string d = (decl ?? "").ToUpperInvariant();
        var c = new Col();
        int p1 = -1, p2 = 0;
        var m = System.Text.RegularExpressions.Regex.Match(d, @"\(\s*(\d+)\s*(?:,\s*(\d+)\s*)?\)");
        if (m.Success) { p1 = int.Parse(m.Groups[1].Value); if (m.Groups[2].Success) p2 = int.Parse(m.Groups[2].Value); }
        if (d.StartsWith("BIGINT")) c.Type = T.BigInt;
        else if (d.Contains("INT")) c.Type = T.Int;
        else if (d.StartsWith("BIT") || d.StartsWith("BOOL")) c.Type = T.Bit;
        else if (d.StartsWith("FLOAT") || d.StartsWith("REAL") || d.StartsWith("DOUBLE")) c.Type = T.Float;
        else if (d.StartsWith("DECIMAL") || d.StartsWith("NUMERIC")) { c.Type = T.Decimal; c.Precision = p1 > 0 ? Math.Min(p1, 38) : 18; c.Scale = p2; }
        else if (d.StartsWith("MONEY")) { c.Type = T.Decimal; c.Precision = 19; c.Scale = 4; }
        else if (d.StartsWith("SMALLMONEY")) { c.Type = T.Decimal; c.Precision = 10; c.Scale = 4; }
        else if (d.Contains("DATE") || d.StartsWith("TIME")) c.Type = T.DateTime;
        else if (d.Contains("BINARY") || d.StartsWith("IMAGE") || d.StartsWith("BLOB")) c.Type = T.VarBinary;
        else { c.Type = T.NVarChar; c.MaxChars = p1 > 0 && p1 <= 4000 && !d.Contains("TEXT") ? p1 : -1; }
        return c;
    }

    static Col Infer(List<object[]> rows, int i)
    {
        var c = new Col();
        var vals = rows.Select(r => r[i]).Where(v => v != null).ToList();
        if (vals.Count == 0) c.Type = T.Int;
        else if (vals.All(v => v is long)) c.Type = vals.All(v => (long)v >= int.MinValue && (long)v <= int.MaxValue) ? T.Int : T.BigInt;
        else if (vals.All(v => v is long || v is double)) c.Type = T.Float;
        else if (vals.All(v => v is byte[])) c.Type = T.VarBinary;
        else if (vals.All(v => v is string s && s.Length == 23 && DateTime.TryParseExact(s, Values.DateFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, out _))) c.Type = T.DateTime;
        else c.Type = T.NVarChar;
        return c;
    }

    public static Outcome Translate(SqliteException e)
    {
        string m = e.Message;
        if (m.Contains("database is locked")) return Outcome.Fail(1222, "Lock request time out period exceeded.");
        var x = System.Text.RegularExpressions.Regex.Match(m, @"no such table: (?:\w+\.)?([\w#$]+)");
        if (x.Success) return Outcome.Fail(208, $"Invalid object name '{x.Groups[1].Value}'.");
        x = System.Text.RegularExpressions.Regex.Match(m, @"no such column: ([\w#$.]+)");
        if (x.Success) return Outcome.Fail(207, $"Invalid column name '{x.Groups[1].Value}'.");
        x = System.Text.RegularExpressions.Regex.Match(m, @"(?:table|index) ""?([\w#$]+)""? already exists");
        if (x.Success) return Outcome.Fail(2714, $"There is already an object named '{x.Groups[1].Value.Trim('"')}' in the database.");
        x = System.Text.RegularExpressions.Regex.Match(m, @"near ""([^""]*)"": syntax error");
        if (x.Success) return Outcome.Fail(102, $"Incorrect syntax near '{x.Groups[1].Value}'.");
        if (m.Contains("UNIQUE constraint failed")) return Outcome.Fail(2627, "Violation of PRIMARY KEY or UNIQUE KEY constraint. Cannot insert duplicate key. " + m);
        if (m.Contains("NOT NULL constraint failed")) return Outcome.Fail(515, "Cannot insert the value NULL into a column that does not allow nulls. " + m);
        return Outcome.Fail(50000, m);
    }

    // ----- what a server does itself -----

    static string Native(string path) => path.Replace('\\', '/');

    List<(string name, object value)> ExecArgs(List<Tok> s, int from)
    {
        var args = new List<(string, object)>();
        var sig = TSql.Significant(s).Skip(from).ToList();
        for (int i = 0; i < sig.Count; i++)
        {
            string name = null;
            if (sig[i].Kind == K.Param && i + 1 < sig.Count && sig[i + 1].Text == "=") { name = sig[i].Text; i += 2; }
            if (i >= sig.Count) break;
            args.Add((name, Eval(sig[i])));
            i++; // comma
        }
        return args;
    }

    object Eval(Tok t)
    {
        if (t.Kind == K.Str) return TSql.Unquote(t.Text);
        if (t.Kind == K.Param) return ps != null && ps.TryGetValue(t.Text, out var v) ? v : throw new SqlError(137, $"Must declare the scalar variable \"{t.Text}\".");
        if (t.Kind == K.Num) return double.Parse(t.Text, CultureInfo.InvariantCulture);
        return TSql.Name(t);
    }

    Outcome Exec(List<Tok> s)
    {
        var sig = TSql.Significant(s);
        string proc = sig.Count > 1 ? TSql.Name(sig[1]) : "";
        if (!proc.Equals("sp_attach_db", StringComparison.OrdinalIgnoreCase))
            throw new SqlError(2812, $"Could not find stored procedure '{proc}'.");
        var args = ExecArgs(s, 2);
        string db = Values.ToText(args.FirstOrDefault(a => a.name?.ToLowerInvariant() == "@dbname").value ?? args[0].value);
        var files = args.Where(a => a.name == null ? a != args[0] : a.name.StartsWith("@filename", StringComparison.OrdinalIgnoreCase))
                        .Select(a => Native(Values.ToText(a.value))).ToList();
        if (Catalog.Get(db) != null) throw new SqlError(1801, $"Database '{db}' already exists. Choose a different database name.");
        string data = files[0];
        // The data file must be an absolute path with a leading slash once backslashes are turned
        // to slashes. A Windows path such as one starting with a drive letter fails with 5133,
        // where SQL Server would open it.
        if (!data.StartsWith('/'))
            throw new SqlError(5133, $"Directory lookup for the file \"{data}\" failed with the operating system error 3(The system cannot find the path specified.).");
        // A missing data file is built from the creation script when one is configured. SQL Server
        // fails to attach a file that does not exist.
        if (!File.Exists(data))
        {
            if (Program.CreateScript == null || !File.Exists(Program.CreateScript))
                throw new SqlError(5120, $"Unable to open the physical file \"{data}\". Operating system error 2: \"2(The system cannot find the file specified.)\".");
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(data)));
            CreateFromScript(data, File.ReadAllText(Program.CreateScript));
        }
        // SQLite keeps no log file: a missing one is made anew, as attaching a cleanly closed database rebuilds it
        foreach (var f in files.Skip(1)) if (!File.Exists(f) && Directory.Exists(Path.GetDirectoryName(Path.GetFullPath(f)))) File.WriteAllBytes(f, new byte[0]);
        Catalog.Set(db, Path.GetFullPath(data));
        return new Outcome();
    }

    static void CreateFromScript(string file, string script)
    {
        var e = new Engine();
        try
        {
            e.conn = Connect(file);
            e.Database = Path.GetFileNameWithoutExtension(file);
            foreach (var batch in System.Text.RegularExpressions.Regex.Split(script, @"^\s*GO\s*$", System.Text.RegularExpressions.RegexOptions.Multiline | System.Text.RegularExpressions.RegexOptions.IgnoreCase))
            {
                var err = e.Execute(batch, null).FirstOrDefault(o => o.Error != null);
                if (err != null) throw new SqlError(err.Number, "Creation script: " + err.Error);
            }
        }
        catch
        {
            e.Dispose(); e = null;
            SqliteConnection.ClearAllPools();
            File.Delete(file);
            throw;
        }
        finally { e?.Dispose(); }
    }

    Outcome CreateDatabase(List<Tok> s)
    {
        string db = TSql.Name(TSql.Significant(s)[2]);
        if (Catalog.Get(db) != null || db.Equals("master", StringComparison.OrdinalIgnoreCase))
            throw new SqlError(1801, $"Database '{db}' already exists. Choose a different database name.");
        // Only the database name is read. Any ON or LOG clause with file names is ignored, and the
        // file always goes into the program folder, whereas SQL Server creates the files that
        // those clauses name.
        string file = Path.Combine(Program.Dir, db + ".mdf");
        if (File.Exists(file)) File.Delete(file);
        using (var c = Connect(file)) { }
        Catalog.Set(db, file);
        return new Outcome();
    }

    Outcome DropDatabase(List<Tok> s)
    {
        foreach (var t in TSql.Significant(s).Skip(2).Where(t => t.Text != ","))
        {
            string db = TSql.Name(t), file = Catalog.Get(db);
            if (file == null) throw new SqlError(3701, $"Cannot drop the database '{db}', because it does not exist or you do not have permission.");
            // Only this session's current database is checked. SQL Server refuses with 3702 while
            // any session is using the database.
            if (db.Equals(Database, StringComparison.OrdinalIgnoreCase)) throw new SqlError(3702, $"Cannot drop database \"{db}\" because it is currently in use.");
            Catalog.Set(db, null);
            foreach (var f in new[] { file, file + "-wal", file + "-shm" }) File.Delete(f);
        }
        return new Outcome();
    }

    // DBCC SHRINKDATABASE (name [, percent]): SQLite's VACUUM on that database's file.
    Outcome Dbcc(List<Tok> s)
    {
        var sig = TSql.Significant(s);
        // Only SHRINKDATABASE is accepted, and any target percent is ignored because the whole
        // file is vacuumed. Other DBCC commands that SQL Server runs give 2526 here.
        if (TSql.Word(s, 1) != "SHRINKDATABASE" || sig.Count < 4) throw new SqlError(2526, "Incorrect DBCC statement.");
        string db = TSql.Name(sig[3]);
        string file = Catalog.Get(db) ?? throw new SqlError(911, $"Database '{db}' does not exist. Make sure that the name is entered correctly.");
        using (var c = Connect(file))
        using (var cmd = c.CreateCommand()) { cmd.CommandText = "VACUUM"; cmd.ExecuteNonQuery(); }
        return new Outcome();
    }

    Outcome Backup(List<Tok> s)
    {
        var sig = TSql.Significant(s);
        string db = sig[2].Text.StartsWith("@") ? Values.ToText(Eval(sig[2])) : TSql.Name(sig[2]);
        int to = sig.FindIndex(t => t.Text.Equals("DISK", StringComparison.OrdinalIgnoreCase));
        // Only BACKUP DATABASE ... TO DISK is accepted, and options after the device, such as WITH
        // INIT, are not read.
        if (TSql.Word(s, 1) != "DATABASE" || to < 0 || to + 2 >= sig.Count) throw new SqlError(102, "Incorrect syntax near 'BACKUP'.");
        string target = Native(Values.ToText(Eval(sig[to + 2])));
        string file = Catalog.Get(db) ?? throw new SqlError(911, $"Database '{db}' does not exist. Make sure that the name is entered correctly.");
        if (!Directory.Exists(Path.GetDirectoryName(Path.GetFullPath(target))))
            throw new SqlError(3201, $"Cannot open backup device '{target}'. Operating system error 3(The system cannot find the path specified.).");
        // An existing backup file is always replaced. SQL Server by default (NOINIT) appends a new
        // backup set to the existing media.
        if (File.Exists(target)) File.Delete(target);
        using (var src = Connect(file))
        using (var dst = new SqliteConnection(new SqliteConnectionStringBuilder { DataSource = target, Pooling = false }.ToString()))
        {
            dst.Open();
            src.BackupDatabase(dst);
        }
        return new Outcome();
    }
}

static class Values
{
    public const string DateFormat = "yyyy-MM-dd HH:mm:ss.fff";
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;

    public static string Canon(DateTime d) => d.ToString(DateFormat, Inv);

    public static object ToSqlite(object v) => v switch
    {
        null => DBNull.Value,
        bool b => b ? 1L : 0L,
        DateTime d => Canon(d),
        decimal m => (double)m,
        float f => (double)f,
        int i => (long)i,
        short i => (long)i,
        byte i => (long)i,
        _ => v
    };

    public static bool ToBool(object v) => v switch
    {
        long l => l != 0,
        double d => d != 0,
        string s => s.Equals("true", StringComparison.OrdinalIgnoreCase) || (long.TryParse(s, out var l) && l != 0),
        _ => Convert.ToBoolean(v)
    };

    public static decimal ToDecimal(object v) => v is string s ? decimal.Parse(s.Replace(',', '.'), Inv) : Convert.ToDecimal(v, Inv);

    public static string ToText(object v) => v switch
    {
        null => null,
        string s => s,
        double d => d.ToString("R", Inv),
        byte[] b => Encoding.UTF8.GetString(b),
        _ => Convert.ToString(v, Inv)
    };

    // d/m/yyyy as a login whose language is Italian reads it (the suite's users and culture are Italian);
    // m/d/yyyy only where a text cannot be day/month
    static readonly string[] formats = {
        "yyyy-MM-dd HH:mm:ss.fff", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyyMMdd", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.fff",
        "d/M/yyyy H:mm:ss", "d/M/yyyy H:mm", "d/M/yyyy", "d/M/yyyy H:mm:ss.fff",
        "M/d/yyyy H:mm:ss", "M/d/yyyy h:mm:ss tt", "M/d/yyyy H:mm", "M/d/yyyy", "M/d/yyyy H:mm:ss.fff", "HH:mm:ss", "HH:mm" };

    public static bool TryDate(string s, out DateTime d) =>
        DateTime.TryParseExact(s.Trim(), formats, Inv, DateTimeStyles.AllowWhiteSpaces, out d);

    public static DateTime ToDate(object v)
    {
        if (v is DateTime dt) return dt;
        if (v is string s && TryDate(s, out var d)) return d;
        if (v is long || v is double) return new DateTime(1900, 1, 1).AddDays(Convert.ToDouble(v));
        throw new FormatException($"Conversion failed when converting date and/or time from character string '{v}'.");
    }
}
