// SQL Server stand-in: splits T-SQL batches into statements and turns what the suite writes into
// SQLite's dialect: TOP n -> LIMIT n, GETDATE(), ISNULL, LEN, SUBSTRING, LEFT/RIGHT, CHARINDEX, CONVERT,
// CAST, DATEADD/DATEDIFF/DATEPART, YEAR/MONTH/DAY, + on strings -> ||, dbo. and database prefixes,
// 'True'/'False' set to or compared with a bit column -> 1/0,
// master..sysdatabases, date literals (d/m/yyyy, as an Italian login reads them) -> yyyy-MM-dd HH:mm:ss.fff,
// and in CREATE/ALTER TABLE: IDENTITY -> INTEGER PRIMARY KEY AUTOINCREMENT, text columns
// COLLATE NOCASE (SQL Server's case-insensitive default collation), (MAX), CLUSTERED, ON [PRIMARY].
using System.Globalization;
using System.Text;
using Microsoft.Data.Sqlite;

namespace SqlServer;

enum K { Word, Quoted, Str, Num, Param, Sym, Space }

class Tok
{
    public K Kind;
    public string Text;
    public Tok(K k, string t) { Kind = k; Text = t; }
    public bool Is(string w) => (Kind == K.Word) && Text.Equals(w, StringComparison.OrdinalIgnoreCase);
}

static class TSql
{
    public static List<Tok> Tokenize(string s)
    {
        var l = new List<Tok>();
        int i = 0;
        while (i < s.Length)
        {
            char c = s[i];
            int st = i;
            if (char.IsWhiteSpace(c)) { while (i < s.Length && char.IsWhiteSpace(s[i])) i++; l.Add(new Tok(K.Space, " ")); }
            else if (c == '-' && i + 1 < s.Length && s[i + 1] == '-') { while (i < s.Length && s[i] != '\n') i++; l.Add(new Tok(K.Space, " ")); }
            else if (c == '/' && i + 1 < s.Length && s[i + 1] == '*') { int e = s.IndexOf("*/", i + 2); i = e < 0 ? s.Length : e + 2; l.Add(new Tok(K.Space, " ")); }
            else if (c == '\'' || ((c == 'N' || c == 'n') && i + 1 < s.Length && s[i + 1] == '\''))
            {
                if (c != '\'') i++;
                i++;
                var sb = new StringBuilder("'");
                while (i < s.Length)
                {
                    if (s[i] == '\'') { if (i + 1 < s.Length && s[i + 1] == '\'') { sb.Append("''"); i += 2; continue; } i++; break; }
                    sb.Append(s[i++]);
                }
                l.Add(new Tok(K.Str, sb.Append('\'').ToString()));
            }
            else if (c == '[') { int e = i + 1; while (e < s.Length && !(s[e] == ']' && (e + 1 >= s.Length || s[e + 1] != ']'))) e += s[e] == ']' ? 2 : 1; i = Math.Min(e + 1, s.Length); l.Add(new Tok(K.Quoted, s.Substring(st, i - st))); }
            else if (c == '"') { int e = s.IndexOf('"', i + 1); i = e < 0 ? s.Length : e + 1; l.Add(new Tok(K.Quoted, s.Substring(st, i - st))); }
            else if (char.IsDigit(c) || (c == '.' && i + 1 < s.Length && char.IsDigit(s[i + 1])))
            {
                while (i < s.Length && (char.IsDigit(s[i]) || s[i] == '.')) i++;
                if (i < s.Length && (s[i] == 'e' || s[i] == 'E') && i + 1 < s.Length && (char.IsDigit(s[i + 1]) || s[i + 1] == '-' || s[i + 1] == '+')) { i += 2; while (i < s.Length && char.IsDigit(s[i])) i++; }
                l.Add(new Tok(K.Num, s.Substring(st, i - st)));
            }
            else if (c == '@' || char.IsLetter(c) || c == '_' || c == '#')
            {
                i++;
                while (i < s.Length && (char.IsLetterOrDigit(s[i]) || s[i] == '_' || s[i] == '@' || s[i] == '#' || s[i] == '$')) i++;
                l.Add(new Tok(c == '@' ? K.Param : K.Word, s.Substring(st, i - st)));
            }
            else
            {
                string two = i + 1 < s.Length ? s.Substring(i, 2) : "";
                if (two == "<>" || two == "!=" || two == ">=" || two == "<=" || two == "||" || two == "!<" || two == "!>") i += 2; else i++;
                l.Add(new Tok(K.Sym, s.Substring(st, i - st)));
            }
        }
        return l;
    }

    static readonly HashSet<string> starts = new(StringComparer.OrdinalIgnoreCase) {
        "SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "ALTER", "DROP", "EXEC", "EXECUTE", "BACKUP", "GRANT", "DENY",
        "REVOKE", "USE", "SET", "BEGIN", "COMMIT", "ROLLBACK", "DECLARE", "PRINT", "IF", "ELSE", "END", "TRUNCATE", "GO", "DBCC" };

    public static List<List<Tok>> Split(List<Tok> toks)
    {
        var all = new List<List<Tok>>();
        var cur = new List<Tok>();
        int depth = 0, cases = 0;
        Tok prev = null;
        void Close() { if (Significant(cur).Count > 0) all.Add(cur); cur = new List<Tok>(); }
        foreach (var t in toks)
        {
            if (t.Kind == K.Space) { cur.Add(t); continue; }
            if (t.Text == ";" && depth == 0) { Close(); prev = null; continue; }
            if (t.Text == "(") depth++;
            if (t.Text == ")") depth--;
            if (t.Is("CASE")) cases++;
            bool isEndOfCase = t.Is("END") && cases > 0;
            if (isEndOfCase) cases--;
            if (t.Kind == K.Word && depth == 0 && !isEndOfCase && starts.Contains(t.Text) && Significant(cur).Count > 0 && Splits(cur, prev, t)) Close();
            if (t.Is("GO") && depth == 0 && Significant(cur).Count == 0) { prev = null; continue; }
            cur.Add(t);
            prev = t;
            string first = Word(cur, 0);
            if (depth == 0 && (first == "ELSE" || (first == "END" && !isEndOfCase))) Close();
        }
        Close();
        // BEGIN alone (a block) stands as its own statement; BEGIN TRAN keeps its words.
        var res = new List<List<Tok>>();
        foreach (var s in all)
        {
            var sig = Significant(s);
            if (sig[0].Is("BEGIN") && sig.Count > 1 && !(sig[1].Is("TRAN") || sig[1].Is("TRANSACTION")))
            {
                res.Add(new List<Tok> { sig[0] });
                res.Add(s.SkipWhile(x => x != sig[1]).ToList());
            }
            else res.Add(s);
        }
        return res;
    }

    static bool Splits(List<Tok> cur, Tok prev, Tok t)
    {
        string first = Word(cur, 0);
        string p = prev?.Kind == K.Word ? prev.Text.ToUpperInvariant() : prev?.Text;
        string w = t.Text.ToUpperInvariant();
        if (first == "BEGIN" && Significant(cur).Count == 1 && (w == "TRAN" || w == "TRANSACTION")) return false;
        switch (w)
        {
            case "SELECT":
                return !((first == "INSERT" && !cur.Any(x => x.Is("VALUES"))) || (first == "CREATE" && Word(cur, 1) == "VIEW")
                    || p == "UNION" || p == "ALL" || p == "EXCEPT" || p == "INTERSECT");
            case "SET":
                return !(first == "UPDATE" && !Significant(cur).Any(x => x.Is("SET")));
            case "UPDATE":
            case "DELETE":
                return p != "ON" && p != "FOR";
            case "DROP":
            case "ALTER":
                return first != "ALTER";
            case "END":
            case "ELSE":
                return true;
        }
        return true;
    }

    public static List<Tok> Significant(List<Tok> s) => s.Where(t => t.Kind != K.Space).ToList();

    public static string Word(List<Tok> s, int n)
    {
        var sig = Significant(s);
        return n < sig.Count && sig[n].Kind == K.Word ? sig[n].Text.ToUpperInvariant() : "";
    }

    public static bool HasWord(List<Tok> s, string w) => s.Any(t => t.Is(w));

    public static int Next(List<Tok> s, int i) { int n = 0; for (int j = 0; j < s.Count; j++) if (s[j].Kind != K.Space && n++ == i + 1) return j; return s.Count - 1; }

    public static string Name(Tok t) => t.Kind == K.Quoted ? t.Text.Substring(1, t.Text.Length - 2).Replace("]]", "]") : t.Kind == K.Str ? Unquote(t.Text) : t.Text;

    public static string Unquote(string s) => s.Substring(1, s.Length - 2).Replace("''", "'");

    static bool IsName(Tok t, string n) => (t.Kind == K.Word || t.Kind == K.Quoted) && Name(t).Equals(n, StringComparison.OrdinalIgnoreCase);

    static string Join(IEnumerable<Tok> t) => string.Join(" ", t.Select(x => x.Text));

    public static string ToSqlite(List<Tok> s, Engine e) => Join(Rewrite(Significant(s), e));

    // ----- the rewriting of one statement's tokens -----

    static List<Tok> Rewrite(List<Tok> t, Engine e)
    {
        t = new List<Tok>(t);
        for (int i = t.Count - 2; i >= 0; i--) if (t[i].Text == "." && t[i + 1].Text == ".") t.RemoveAt(i + 1);
        for (int i = 0; i < t.Count; i++)
        {
            // names: X..Y, dbo., the current database's prefix, master's sysdatabases
            if (i + 1 < t.Count && t[i + 1].Text == "." && (IsName(t[i], "dbo") || (IsName(t[i], e.CurrentDatabase) && !IsName(t[i], "master"))))
            { t.RemoveRange(i, 2); i--; continue; }
            if (IsName(t[i], "sysdatabases"))
            {
                if (!(i >= 2 && t[i - 1].Text == "." && IsName(t[i - 2], "master"))) { t.Insert(i, new Tok(K.Word, "master")); t.Insert(i + 1, new Tok(K.Sym, ".")); i += 2; }
                continue;
            }
            if (t[i].Kind == K.Str) { t[i] = BitLiteral(t, i, e) ?? DateLiteral(t[i]); continue; }
            if (t[i].Kind == K.Param && t[i].Text.Equals("@@IDENTITY", StringComparison.OrdinalIgnoreCase)) { t[i] = new Tok(K.Word, "last_insert_rowid()"); continue; }
            bool call = t[i].Kind == K.Word && i + 1 < t.Count && t[i + 1].Text == "(";
            if (!call) continue;
            string f = t[i].Text.ToUpperInvariant();
            switch (f)
            {
                case "ISNULL": t[i] = new Tok(K.Word, "IFNULL"); break;
                case "LEN": t[i] = new Tok(K.Word, "tsql_len"); break;
                case "SUBSTRING": t[i] = new Tok(K.Word, "substr"); break;
                case "LEFT": t[i] = new Tok(K.Word, "tsql_left"); break;
                case "RIGHT": t[i] = new Tok(K.Word, "tsql_right"); break;
                case "CHARINDEX": t[i] = new Tok(K.Word, "tsql_charindex"); break;
                case "YEAR": case "MONTH": case "DAY": t[i] = new Tok(K.Word, "tsql_" + f.ToLowerInvariant()); break;
                case "GETDATE":
                case "SCOPE_IDENTITY":
                    if (i + 2 < t.Count && t[i + 2].Text == ")")
                    {
                        t.RemoveRange(i + 1, 2);
                        t[i] = new Tok(K.Word, f == "GETDATE" ? "strftime('%Y-%m-%d %H:%M:%f','now','localtime')" : "last_insert_rowid()");
                    }
                    break;
                case "DATEADD": case "DATEDIFF": case "DATEPART": case "DATENAME":
                    t[i] = new Tok(K.Word, "tsql_" + f.ToLowerInvariant());
                    if (i + 2 < t.Count && t[i + 2].Kind == K.Word) t[i + 2] = new Tok(K.Str, "'" + t[i + 2].Text + "'");
                    break;
                case "CONVERT":
                    {
                        t[i] = new Tok(K.Word, "tsql_convert");
                        int j = i + 2, d = 0;
                        var type = new StringBuilder();
                        while (j < t.Count && !(d == 0 && t[j].Text == ",")) { if (t[j].Text == "(") d++; if (t[j].Text == ")") d--; type.Append(t[j].Text); j++; }
                        t.RemoveRange(i + 2, j - (i + 2));
                        t.Insert(i + 2, new Tok(K.Str, "'" + type + "'"));
                        break;
                    }
                case "CAST":
                    {
                        int j = i + 2, d = 0;
                        while (j < t.Count && !(d == 0 && t[j].Is("AS"))) { if (t[j].Text == "(") d++; if (t[j].Text == ")") d--; j++; }
                        int k = j + 1; d = 0;
                        var type = new StringBuilder();
                        while (k < t.Count && !(d == 0 && t[k].Text == ")")) { if (t[k].Text == "(") d++; if (t[k].Text == ")") d--; type.Append(t[k].Text); k++; }
                        if (j < t.Count && k < t.Count)
                        {
                            // CAST(x AS type) -> tsql_convert('type', x)
                            var val = t.GetRange(i + 2, j - (i + 2));
                            t.RemoveRange(i + 2, k - (i + 2));
                            t.InsertRange(i + 2, new[] { new Tok(K.Str, "'" + type + "'"), new Tok(K.Sym, ",") }.Concat(val));
                            t[i] = new Tok(K.Word, "tsql_convert");
                        }
                        break;
                    }
            }
        }
        Top(t);
        Plus(t, e);
        return t;
    }

    static readonly System.Text.RegularExpressions.Regex dateLike = new(@"^(\d{1,2}/\d{1,2}/\d{4}|\d{4}-\d{2}-\d{2})([ T]\d{1,2}:\d{2}(:\d{2}(\.\d{1,7})?)?( ?[AaPp][Mm])?)?$");

    static Tok DateLiteral(Tok t)
    {
        string v = Unquote(t.Text);
        if (!dateLike.IsMatch(v)) return t;
        if (Values.TryDate(v, out var d) || DateTime.TryParse(v, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, out d))
            return new Tok(K.Str, "'" + Values.Canon(d) + "'");
        return t;
    }

    // 'True'/'False' set to or compared with a bit column is 1/0, as SQL Server converts it.
    static Tok BitLiteral(List<Tok> t, int i, Engine e)
    {
        string v = Unquote(t[i].Text).ToUpperInvariant();
        if (v != "TRUE" && v != "FALSE") return null;
        // A literal is converted only when it sits directly beside =, <> or != next to a bit
        // column. In an INSERT ... VALUES list, 'True' therefore stays text, whereas SQL Server
        // converts it to 1 for a bit column.
        bool Bit(int op, int col) => op >= 0 && col >= 0 && col < t.Count && t[op].Text is "=" or "<>" or "!="
            && t[col].Kind is K.Word or K.Quoted && e.IsColumn(Name(t[col]), T.Bit);
        return Bit(i - 1, i - 2) || Bit(i + 1, i + 2) ? new Tok(K.Num, v == "TRUE" ? "1" : "0") : null;
    }

    // SELECT [DISTINCT] TOP n ... -> SELECT [DISTINCT] ... LIMIT n, at the end of that SELECT.
    static void Top(List<Tok> t)
    {
        for (int i = 0; i < t.Count; i++)
        {
            if (!t[i].Is("SELECT")) continue;
            int j = i + 1;
            if (j < t.Count && (t[j].Is("DISTINCT") || t[j].Is("ALL"))) j++;
            if (!(j + 1 < t.Count && t[j].Is("TOP"))) continue;
            int len = 2;
            string n = t[j + 1].Text;
            if (n == "(" && j + 3 < t.Count) { n = t[j + 2].Text; len = 4; }
            // PERCENT is dropped and n is kept as a row count, so TOP 10 PERCENT becomes LIMIT 10,
            // whereas SQL Server returns a tenth of the rows.
            if (j + len < t.Count && t[j + len].Is("PERCENT")) len++;
            t.RemoveRange(j, len);
            int d = 0, k = j;
            for (; k < t.Count; k++)
            {
                if (t[k].Text == "(") d++;
                else if (t[k].Text == ")") { if (d == 0) break; d--; }
                else if (d == 0 && (t[k].Is("UNION") || t[k].Is("EXCEPT") || t[k].Is("INTERSECT"))) break;
            }
            t.Insert(k, new Tok(K.Word, "LIMIT " + n));
        }
    }

    // + between strings is || in SQLite: when an operand is a string literal or a text column.
    static void Plus(List<Tok> t, Engine e)
    {
        if (!t.Any(x => x.Text == "+")) return;
        bool IsText(int i)
        {
            if (i < 0 || i >= t.Count) return false;
            var x = t[i];
            if (x.Kind == K.Str) return true;
            if (x.Kind == K.Word && x.Text.StartsWith("tsql_", StringComparison.OrdinalIgnoreCase)) return false;
            if (x.Kind == K.Word || x.Kind == K.Quoted)
            {
                if (i + 1 < t.Count && t[i + 1].Text == "(") return false;
                return e.IsColumn(Name(x), T.NVarChar);
            }
            return false;
        }
        for (int i = 0; i < t.Count; i++)
            if (t[i].Text == "+" && t[i].Kind == K.Sym && (IsText(i - 1) || IsText(i + 1) || (i > 0 && t[i - 1].Text == ")" && IsTextCall(t, i - 1))))
                t[i] = new Tok(K.Sym, "||");
    }

    static bool IsTextCall(List<Tok> t, int close)
    {
        int d = 0;
        for (int k = close; k >= 0; k--)
        {
            if (t[k].Text == ")") d++;
            else if (t[k].Text == "(" && --d == 0)
                return k > 0 && t[k - 1].Kind == K.Word && new[] { "tsql_left", "tsql_right", "substr", "upper", "lower", "ltrim", "rtrim", "replace" }.Contains(t[k - 1].Text.ToLowerInvariant())
                    || k > 0 && t[k - 1].Text.Equals("tsql_convert", StringComparison.OrdinalIgnoreCase) && t[k + 1].Text.ToUpperInvariant().Contains("CHAR");
        }
        return false;
    }

    // ----- DDL -----

    static readonly string[] textTypes = { "CHAR", "VARCHAR", "NCHAR", "NVARCHAR", "TEXT", "NTEXT", "SYSNAME" };

    public static List<string> Ddl(List<Tok> s, Engine e)
    {
        var t = Rewrite(Significant(s), e);
        string k = t[0].Text.ToUpperInvariant(), k2 = t.Count > 1 ? t[1].Text.ToUpperInvariant() : "";
        if (k == "CREATE" && k2 == "TABLE") return new List<string> { CreateTable(t) };
        if (k == "ALTER" && k2 == "TABLE")
        {
            int a = t.FindIndex(x => x.Is("ADD") || x.Is("ALTER") && x != t[0] || x.Is("DROP"));
            if (a < 0) throw new SqlError(102, "Incorrect syntax near 'ALTER'.");
            string head = Join(t.GetRange(0, a));
            // ALTER TABLE ... ALTER COLUMN yields no statement at all, so the column keeps its old
            // type and nullability, whereas SQL Server changes them.
            if (t[a].Is("ALTER")) return new List<string>();
            if (t[a].Is("DROP")) return new List<string> { head + " " + Join(t.Skip(a)) };
            return Items(t.Skip(a + 1).ToList()).Select(c => head + " ADD COLUMN " + Column(c)).ToList();
        }
        if (k == "CREATE" && (k2 == "INDEX" || k2 == "UNIQUE" || k2 == "CLUSTERED" || k2 == "NONCLUSTERED"))
        {
            // Everything after the first closing parenthesis is dropped, so INCLUDE columns and a
            // WHERE filter are lost: a filtered UNIQUE index here constrains every row of the
            // table, whereas SQL Server constrains only the rows the filter selects.
            t = t.Where(x => !x.Is("CLUSTERED") && !x.Is("NONCLUSTERED")).ToList();
            int close = t.FindIndex(x => x.Text == ")");
            return new List<string> { Join(t.Take(close + 1)) };
        }
        if (k == "DROP" && k2 == "INDEX")
        {
            var name = t.Count > 4 && t[3].Text == "." ? t[4] : t[2];
            return new List<string> { "DROP INDEX " + name.Text };
        }
        if (k == "CREATE" && (k2 == "PROCEDURE" || k2 == "PROC" || k2 == "FUNCTION" || k2 == "TRIGGER"))
            throw new SqlError(50000, $"CREATE {k2} is not supported by the SQL Server stand-in.");
        return new List<string> { Join(t) };
    }

    // Items of a parenthesized list (or of the rest of ALTER TABLE ADD), split on top-level commas.
    static List<List<Tok>> Items(List<Tok> t)
    {
        var items = new List<List<Tok>>();
        var cur = new List<Tok>();
        int d = 0;
        foreach (var x in t)
        {
            if (x.Text == "(") d++;
            if (x.Text == ")") d--;
            if (x.Text == "," && d == 0) { items.Add(cur); cur = new List<Tok>(); continue; }
            cur.Add(x);
        }
        if (cur.Count > 0) items.Add(cur);
        return items;
    }

    static string CreateTable(List<Tok> t)
    {
        int open = t.FindIndex(x => x.Text == "(");
        int d = 0, close = open;
        for (int i = open; i < t.Count; i++) { if (t[i].Text == "(") d++; if (t[i].Text == ")" && --d == 0) { close = i; break; } }
        var items = Items(t.GetRange(open + 1, close - open - 1));
        string identity = null;
        foreach (var it in items) if (it.Any(x => x.Is("IDENTITY"))) identity = Name(it[0]);
        var outItems = new List<string>();
        foreach (var it in items)
        {
            var first = it[0].Kind == K.Word ? it[0].Text.ToUpperInvariant() : "";
            if (first == "CONSTRAINT" || first == "PRIMARY" || first == "UNIQUE" || first == "FOREIGN" || first == "CHECK")
            {
                var c = Clean(it);
                int pk = c.FindIndex(x => x.Is("PRIMARY"));
                if (pk >= 0 && identity != null)
                {
                    var cols = c.Skip(pk).Where(x => x.Kind == K.Word || x.Kind == K.Quoted).Select(Name).Where(n => !n.Equals("PRIMARY", StringComparison.OrdinalIgnoreCase) && !n.Equals("KEY", StringComparison.OrdinalIgnoreCase) && !n.Equals("ASC", StringComparison.OrdinalIgnoreCase) && !n.Equals("DESC", StringComparison.OrdinalIgnoreCase)).ToList();
                    if (cols.Count == 1 && cols[0].Equals(identity, StringComparison.OrdinalIgnoreCase)) continue;
                }
                outItems.Add(Join(c));
            }
            else outItems.Add(Column(it));
        }
        return Join(t.Take(open)) + " (" + string.Join(", ", outItems) + ")";
    }

    // One column definition in SQLite's form.
    static string Column(List<Tok> it)
    {
        var c = Clean(it);
        int idn = c.FindIndex(x => x.Is("IDENTITY"));
        if (idn >= 0)
        {
            var rest = new List<Tok>();
            for (int i = idn + 1; i < c.Count; i++)
            {
                if (i == idn + 1 && c[i].Text == "(") { while (c[i].Text != ")") i++; continue; }
                if (c[i].Is("PRIMARY") || c[i].Is("KEY")) continue;
                rest.Add(c[i]);
            }
            var before = c.Take(idn).Skip(1).SkipWhile(x => !(x.Is("NOT") || x.Is("NULL") || x.Is("CONSTRAINT") || x.Is("DEFAULT"))).Where(x => !x.Is("PRIMARY") && !x.Is("KEY"));
            return c[0].Text + " INTEGER PRIMARY KEY AUTOINCREMENT " + Join(before.Concat(rest));
        }
        string type = c.Count > 1 && c[1].Kind == K.Word ? c[1].Text.ToUpperInvariant() : "";
        int after = 2;
        if (c.Count > 2 && c[2].Text == "(") { while (after < c.Count && c[after].Text != ")") after++; after++; }
        var head = c.Take(after).ToList();
        var tail = c.Skip(after).ToList();
        // DEFAULT getdate() needs parentheses in SQLite
        for (int i = 0; i + 1 < tail.Count; i++)
            if (tail[i].Is("DEFAULT") && tail[i + 1].Text != "(" && tail[i + 1].Text.Contains('('))
            { tail.Insert(i + 1, new Tok(K.Sym, "(")); tail.Insert(i + 3, new Tok(K.Sym, ")")); }
        string sql = Join(head);
        if (textTypes.Contains(type)) sql += " COLLATE NOCASE";
        return sql + (tail.Count > 0 ? " " + Join(tail) : "");
    }

    // Drops what only SQL Server's storage knows: CLUSTERED, (MAX), WITH (...), ON [PRIMARY], COLLATE x, ROWGUIDCOL.
    static List<Tok> Clean(List<Tok> it)
    {
        var c = new List<Tok>();
        for (int i = 0; i < it.Count; i++)
        {
            var x = it[i];
            if (x.Is("CLUSTERED") || x.Is("NONCLUSTERED") || x.Is("ROWGUIDCOL")) continue;
            if (x.Text == "(" && i + 2 < it.Count && it[i + 1].Is("MAX") && it[i + 2].Text == ")") { i += 2; continue; }
            if (x.Is("COLLATE") && i + 1 < it.Count) { i++; continue; }
            if (x.Is("ON") && i + 1 < it.Count && (it[i + 1].Kind == K.Quoted || it[i + 1].Is("PRIMARY"))) { i++; continue; }
            if (x.Is("WITH") && i + 1 < it.Count && it[i + 1].Text == "(") { int d = 0; for (i++; i < it.Count; i++) { if (it[i].Text == "(") d++; if (it[i].Text == ")" && --d == 0) break; } continue; }
            c.Add(x);
        }
        return c;
    }
}

// T-SQL functions that SQLite lacks, as SQLite functions.
static class Functions
{
    static bool Nul(object o) => o == null || o is DBNull;
    static string S(object o) => Values.ToText(o);
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;

    public static void Register(SqliteConnection c)
    {
        c.CreateFunction("tsql_len", (object s) => Nul(s) ? (object)DBNull.Value : (long)S(s).TrimEnd(' ').Length);
        // A negative length is clamped to 0 and gives an empty string, whereas SQL Server's LEFT
        // and RIGHT raise an invalid-length error.
        c.CreateFunction("tsql_left", (object s, object n) => Nul(s) || Nul(n) ? (object)DBNull.Value : S(s).Substring(0, (int)Math.Clamp(Convert.ToInt64(n), 0, S(s).Length)));
        c.CreateFunction("tsql_right", (object s, object n) => Nul(s) || Nul(n) ? (object)DBNull.Value : S(s).Substring(S(s).Length - (int)Math.Clamp(Convert.ToInt64(n), 0, S(s).Length)));
        c.CreateFunction("tsql_charindex", (object a, object b) => Nul(a) || Nul(b) ? (object)DBNull.Value : (long)(S(b).IndexOf(S(a), StringComparison.OrdinalIgnoreCase) + 1));
        c.CreateFunction("tsql_charindex", (object a, object b, object st) => Nul(a) || Nul(b) ? (object)DBNull.Value : (long)(S(b).IndexOf(S(a), Math.Clamp((int)Convert.ToInt64(st) - 1, 0, S(b).Length), StringComparison.OrdinalIgnoreCase) + 1));
        c.CreateFunction("tsql_year", (object d) => Nul(d) ? (object)DBNull.Value : (long)Values.ToDate(d).Year);
        c.CreateFunction("tsql_month", (object d) => Nul(d) ? (object)DBNull.Value : (long)Values.ToDate(d).Month);
        c.CreateFunction("tsql_day", (object d) => Nul(d) ? (object)DBNull.Value : (long)Values.ToDate(d).Day);
        c.CreateFunction("tsql_datepart", (object p, object d) => Nul(d) ? (object)DBNull.Value : Part(S(p), Values.ToDate(d)));
        c.CreateFunction("tsql_dateadd", (object p, object n, object d) => Nul(d) || Nul(n) ? (object)DBNull.Value : Values.Canon(Add(S(p), Convert.ToInt32(n), Values.ToDate(d))));
        c.CreateFunction("tsql_datediff", (object p, object a, object b) => Nul(a) || Nul(b) ? (object)DBNull.Value : Diff(S(p), Values.ToDate(a), Values.ToDate(b)));
        c.CreateFunction("tsql_convert", (object t, object v) => Conv(S(t), v, null));
        c.CreateFunction("tsql_convert", (object t, object v, object style) => Conv(S(t), v, style));
    }

    /// <summary>
    /// Any datepart this switch does not name, including a misspelt one, falls through to
    /// milliseconds, whereas SQL Server rejects an unrecognized datepart with an error.
    /// </summary>
    static string Unit(string p) => p.ToLowerInvariant() switch
    {
        "yy" or "yyyy" or "year" => "year", "mm" or "m" or "month" => "month", "dd" or "d" or "day" or "dy" or "y" or "dayofyear" => "day",
        "hh" or "hour" => "hour", "mi" or "n" or "minute" => "minute", "ss" or "s" or "second" => "second", "wk" or "ww" or "week" => "week",
        "dw" or "weekday" => "weekday", "qq" or "q" or "quarter" => "quarter", _ => "millisecond"
    };

    static object Part(string p, DateTime d) => Unit(p) switch
    {
        "year" => (long)d.Year, "month" => (long)d.Month, "day" => (long)(p.ToLowerInvariant() is "dy" or "y" or "dayofyear" ? d.DayOfYear : d.Day),
        "hour" => (long)d.Hour, "minute" => (long)d.Minute, "second" => (long)d.Second, "weekday" => (long)d.DayOfWeek + 1,
        "week" => (long)Inv.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstDay, DayOfWeek.Sunday), "quarter" => (long)(d.Month - 1) / 3 + 1,
        _ => (long)d.Millisecond
    };

    static DateTime Add(string p, int n, DateTime d) => Unit(p) switch
    {
        "year" => d.AddYears(n), "month" => d.AddMonths(n), "quarter" => d.AddMonths(3 * n), "week" => d.AddDays(7 * n),
        "day" or "weekday" => d.AddDays(n), "hour" => d.AddHours(n), "minute" => d.AddMinutes(n), "second" => d.AddSeconds(n), _ => d.AddMilliseconds(n)
    };

    /// <summary>
    /// Minute, second and millisecond differences are taken from elapsed time, whereas SQL Server
    /// counts the boundaries crossed. For example, from 10:00:59 to 10:01:00 this gives 0 minutes,
    /// while SQL Server gives 1.
    /// </summary>
    static object Diff(string p, DateTime a, DateTime b) => Unit(p) switch
    {
        "year" => (long)(b.Year - a.Year), "month" => (long)((b.Year - a.Year) * 12 + b.Month - a.Month), "quarter" => (long)((b.Year - a.Year) * 4 + (b.Month - 1) / 3 - (a.Month - 1) / 3),
        "week" => (long)Math.Floor((b.Date.AddDays(-(int)b.DayOfWeek) - a.Date.AddDays(-(int)a.DayOfWeek)).TotalDays / 7),
        "day" or "weekday" => (long)(b.Date - a.Date).TotalDays, "hour" => (long)(b.Date.AddHours(b.Hour) - a.Date.AddHours(a.Hour)).TotalHours,
        "minute" => (long)Math.Floor((b - a).TotalMinutes), "second" => (long)Math.Floor((b - a).TotalSeconds), _ => (long)(b - a).TotalMilliseconds
    };

    static object Conv(string type, object v, object style)
    {
        if (Nul(v)) return DBNull.Value;
        string t = type.ToUpperInvariant();
        var m = System.Text.RegularExpressions.Regex.Match(t, @"\((\d+)");
        int len = m.Success ? int.Parse(m.Groups[1].Value) : 30;
        if (t.Contains("INT")) return v is string s0 ? long.Parse(s0.Trim(), Inv) : Convert.ToInt64(Math.Truncate(Convert.ToDouble(v, Inv)));
        if (t.StartsWith("BIT")) return Values.ToBool(v) ? 1L : 0L;
        // DECIMAL, NUMERIC and MONEY become double with no precision or scale applied. So
        // CONVERT(decimal(10,2), 1.005) keeps every digit, whereas SQL Server rounds it to 1.01.
        if (t.StartsWith("FLOAT") || t.StartsWith("REAL") || t.StartsWith("DEC") || t.StartsWith("NUM") || t.Contains("MONEY"))
            return v is string s1 ? double.Parse(s1.Trim(), Inv) : Convert.ToDouble(v, Inv);
        if (t.Contains("DATE") || t.StartsWith("TIME"))
        {
            var d = Values.ToDate(v);
            return t == "DATE" ? Values.Canon(d.Date) : Values.Canon(d);
        }
        string text = S(v);
        if (!Nul(style) && v is string && Values.TryDate(text, out var dt))
        {
            // A style not listed here, such as 102, falls back to the "Mon d yyyy h:mmAM" form,
            // whereas SQL Server gives each style its own format (yyyy.mm.dd for 102).
            string f = Convert.ToInt64(style) switch
            {
                101 => "MM/dd/yyyy", 103 => "dd/MM/yyyy", 104 => "dd.MM.yyyy", 105 => "dd-MM-yyyy", 108 => "HH:mm:ss", 112 => "yyyyMMdd",
                120 => "yyyy-MM-dd HH:mm:ss", 121 => "yyyy-MM-dd HH:mm:ss.fff", 3 => "dd/MM/yy", 1 => "MM/dd/yy", _ => "MMM d yyyy h:mmtt"
            };
            text = dt.ToString(f, Inv);
        }
        return text.Length > len && !t.Contains("MAX") ? text.Substring(0, len) : text;
    }
}
