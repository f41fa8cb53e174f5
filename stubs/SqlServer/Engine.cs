// Stand-in for SQL Server (not the real server): runs the T-SQL a client sends on SQLite files,
// one per database, rewriting what SQLite does not take (TOP, DATEPART, positional INSERT with
// IDENTITY, TRUNCATE, USE, CREATE/DROP/BACKUP/RESTORE DATABASE, ...). Dates are stored as ISO text.
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.Data.Sqlite;
using SQLitePCL;

namespace SqlServerStandIn
{
    class SqlError : Exception
    {
        public readonly int Number;
        public SqlError(int number, string message) : base(message) { Number = number; }
    }

    enum T { Word, Ident, Str, Num, Var, Punct }

    class Tok
    {
        public T Type; public string Text;
        public Tok(T type, string text) { Type = type; Text = text; }
        public bool Is(string s) => (Type == T.Word || Type == T.Punct) && string.Equals(Text, s, StringComparison.OrdinalIgnoreCase);
        public bool IsName => Type == T.Word || Type == T.Ident;
    }

    class Engine : IDisposable
    {
        SqliteConnection con;
        string db;
        bool noCount;
        public string LastError;
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;

        public void Dispose() => con?.Dispose();

        static string FileOf(string name) => Path.Combine(Program.DataDir, name.ToLowerInvariant() + ".db");
        static bool ValidName(string name) => Regex.IsMatch(name, @"^[A-Za-z_][A-Za-z0-9_]*$");
        static bool Exists(string name) => name.Equals("master", StringComparison.OrdinalIgnoreCase) || (ValidName(name) && File.Exists(FileOf(name)));

        static SqliteConnection Open(string file)
        {
            var c = new SqliteConnection("Data Source=" + file + ";Pooling=False");
            c.Open();
            raw.sqlite3_busy_timeout(c.Handle, 10000);
            return c;
        }

        public bool Use(string name, TokenWriter w)
        {
            if (!Exists(name)) return false;
            var old = db;
            con?.Dispose();
            con = Open(name.Equals("master", StringComparison.OrdinalIgnoreCase) ? ":memory:" : FileOf(name));
            db = name;
            if (w != null)
            {
                w.EnvChange(1, name, old ?? "master");
                w.Error(5701, 0, "Changed database context to '" + name + "'.", 1, info: true);
            }
            return true;
        }

        public void Raw(string sql) { try { Exec(sql, null, null); } catch (SqlError) { } }

        // Runs a batch: one DONE (DONEINPROC in an RPC) per statement, errors end the batch.
        public void Execute(string batch, Dictionary<string, object> pars, TokenWriter w, bool rpc)
        {
            var stmts = new List<List<Tok>>();
            foreach (var chunk in Regex.Split(batch, @"^\s*GO\s*$", RegexOptions.Multiline | RegexOptions.IgnoreCase))
            {
                var cur = new List<Tok>();
                int depth = 0;
                foreach (var t in Tokenize(chunk))
                {
                    if (t.Is("(")) depth++; else if (t.Is(")")) depth--;
                    if (t.Is(";") || (depth == 0 && StartsStatement(cur, t))) { if (cur.Count > 0) stmts.Add(cur); cur = new List<Tok>(); }
                    if (!t.Is(";")) cur.Add(t);
                }
                if (cur.Count > 0) stmts.Add(cur);
            }
            int done = rpc ? 0xFF : 0xFD;
            for (int i = 0; i < stmts.Count; i++)
            {
                bool last = i == stmts.Count - 1 && !rpc;
                try
                {
                    var (cmd, count) = Statement(stmts[i], pars, w);
                    int status = (last ? 0 : 1) | (count >= 0 && !noCount ? 0x10 : 0);
                    w.Done(status, cmd, Math.Max(count, 0), done);
                }
                catch (Exception e)
                {
                    var err = e as SqlError ?? new SqlError(50000, e.Message);
                    LastError = err.Message;
                    w.Error(err.Number, 16, err.Message, 1);
                    if (rpc) { w.ReturnStatus(-6); w.Done(2, 0, 0, 0xFE); } else w.Done(2, 0, 0);
                    return;
                }
            }
            if (rpc) { w.ReturnStatus(0); w.Done(0, 0, 0, 0xFE); }
            else if (stmts.Count == 0) w.Done(0, 0, 0);
        }

        // T-SQL needs no ';' between statements: a statement keyword at depth 0 starts the next one.
        static bool StartsStatement(List<Tok> cur, Tok t)
        {
            if (cur.Count == 0 || t.Type != T.Word) return false;
            string first = cur[0].Text.ToUpperInvariant(), prev = cur[^1].Text.ToUpperInvariant();
            switch (t.Text.ToUpperInvariant())
            {
                case "INSERT": case "CREATE": case "DROP": case "TRUNCATE": case "USE": case "BACKUP": case "RESTORE": case "PRINT": case "COMMIT": case "ROLLBACK":
                    return true;
                case "ALTER": case "BEGIN": return prev != "END";
                case "UPDATE": case "DELETE": return prev != "ON" && prev != "FOR";
                case "SET": return first != "UPDATE" && first != "ALTER";
                case "SELECT":
                    return prev != "UNION" && prev != "ALL" && prev != "EXCEPT" && prev != "INTERSECT"
                        && !(first == "INSERT" && !cur.Any(x => x.Is("VALUES") || x.Is("SELECT")));
            }
            return false;
        }

        // ---- tokens ----
        static List<Tok> Tokenize(string s)
        {
            var r = new List<Tok>();
            int i = 0;
            while (i < s.Length)
            {
                char c = s[i];
                if (char.IsWhiteSpace(c)) { i++; continue; }
                if (c == '-' && i + 1 < s.Length && s[i + 1] == '-') { while (i < s.Length && s[i] != '\n') i++; continue; }
                if (c == '/' && i + 1 < s.Length && s[i + 1] == '*') { int e = s.IndexOf("*/", i + 2); i = e < 0 ? s.Length : e + 2; continue; }
                if (c == '\'' || ((c == 'N' || c == 'n') && i + 1 < s.Length && s[i + 1] == '\''))
                {
                    if (c != '\'') i++;
                    var sb = new StringBuilder();
                    i++;
                    while (i < s.Length)
                    {
                        if (s[i] == '\'') { if (i + 1 < s.Length && s[i + 1] == '\'') { sb.Append('\''); i += 2; continue; } i++; break; }
                        sb.Append(s[i++]);
                    }
                    r.Add(new Tok(T.Str, sb.ToString()));
                    continue;
                }
                if (c == '[' || c == '"')
                {
                    char close = c == '[' ? ']' : '"';
                    int e = s.IndexOf(close, i + 1);
                    if (e < 0) e = s.Length;
                    r.Add(new Tok(T.Ident, s.Substring(i + 1, e - i - 1)));
                    i = e + 1;
                    continue;
                }
                int st = i;
                if (char.IsDigit(c) || (c == '.' && i + 1 < s.Length && char.IsDigit(s[i + 1])))
                {
                    while (i < s.Length && (char.IsDigit(s[i]) || s[i] == '.')) i++;
                    if (i + 1 < s.Length && (s[i] == 'e' || s[i] == 'E') && (char.IsDigit(s[i + 1]) || s[i + 1] == '-' || s[i + 1] == '+')) { i += 2; while (i < s.Length && char.IsDigit(s[i])) i++; }
                    r.Add(new Tok(T.Num, s.Substring(st, i - st)));
                    continue;
                }
                if (char.IsLetter(c) || c == '_' || c == '#' || c == '@')
                {
                    i++;
                    while (i < s.Length && (char.IsLetterOrDigit(s[i]) || s[i] == '_' || s[i] == '@' || s[i] == '#' || s[i] == '$')) i++;
                    r.Add(new Tok(c == '@' ? T.Var : T.Word, s.Substring(st, i - st)));
                    continue;
                }
                string two = i + 1 < s.Length ? s.Substring(i, 2) : "";
                if (two == "<>" || two == "<=" || two == ">=" || two == "!=" || two == "||")
                {
                    r.Add(new Tok(T.Punct, two));
                    i += 2;
                    continue;
                }
                r.Add(new Tok(T.Punct, c.ToString()));
                i++;
            }
            return r;
        }

        static int Close(List<Tok> t, int open)
        {
            int depth = 0;
            for (int i = open; i < t.Count; i++)
            {
                if (t[i].Is("(")) depth++;
                else if (t[i].Is(")") && --depth == 0) return i;
            }
            throw new SqlError(102, "Incorrect syntax near '('.");
        }

        static string Name(Tok t) => t.Text;

        // ---- statements ----
        (int cmd, long count) Statement(List<Tok> t, Dictionary<string, object> pars, TokenWriter w)
        {
            string k0 = t[0].Text.ToUpperInvariant(), k1 = t.Count > 1 ? t[1].Text.ToUpperInvariant() : "";
            if (k0 == "USE")
            {
                if (!Use(Name(t[1]), w)) throw new SqlError(911, "Database '" + Name(t[1]) + "' does not exist. Make sure that the name is entered correctly.");
                return (0, -1);
            }
            if (k1 == "DATABASE" && (k0 == "CREATE" || k0 == "DROP" || k0 == "BACKUP" || k0 == "RESTORE"))
                return Database(k0, Name(t[2]), t.Count > 6 ? t[6].Text : null);
            if (k0 == "ALTER" && (k1 == "DATABASE" || k1 == "LOGIN" || k1 == "USER") || k0 == "SET" || k0 == "PRINT" || (k0 == "CREATE" && (k1 == "LOGIN" || k1 == "USER")))
            {
                if (k0 == "SET" && k1 == "NOCOUNT") noCount = t[2].Is("ON");
                return (0, -1);
            }
            if (k0 == "BEGIN" || k0 == "COMMIT" || k0 == "ROLLBACK")
            {
                Exec(k0 == "BEGIN" ? "BEGIN" : k0, null, null);
                return (0, -1);
            }
            if (k0 == "TRUNCATE")
            {
                string table = Name(t[2]);
                Exec("DELETE FROM [" + table + "]", null, null);
                try { Exec("DELETE FROM sqlite_sequence WHERE name = '" + table.Replace("'", "''") + "'", null, null); } catch (SqlError) { }
                return (0, -1);
            }
            t = Prepare(t);
            var sb = new StringBuilder();
            Emit(t, 0, t.Count, sb);
            int cmd = k0 == "SELECT" ? 0xC1 : k0 == "INSERT" ? 0xC3 : k0 == "DELETE" ? 0xC4 : k0 == "UPDATE" ? 0xC5 : 0;
            long n = Exec(sb.ToString(), pars, w);
            return (cmd, cmd == 0 ? -1 : n);
        }

        // A Windows path such as C:\GALNOTIA\Data\Backup\x.bak names a file of that literal name in the data
        // folder, as Mono names it for the programs started there (so they find the backups this writes). A drive
        // letter is of any case on Windows: it is named in lower case, as the POS looks for c:\GALNOTIA\...\x.bak.
        static string MapPath(string p)
        {
            if (p.Length > 1 && p[1] == ':') p = char.ToLowerInvariant(p[0]) + p.Substring(1);
            return p.StartsWith("/") && !p.Contains('\\') ? p : Path.Combine(Program.DataDir, p);
        }

        (int, long) Database(string verb, string name, string disk)
        {
            if (!ValidName(name) || name.Equals("master", StringComparison.OrdinalIgnoreCase)) throw new SqlError(15151, "Cannot use database '" + name + "'.");
            string file = FileOf(name);
            switch (verb)
            {
                case "CREATE":
                    if (File.Exists(file)) throw new SqlError(1801, "Database '" + name + "' already exists. Choose a different database name.");
                    Open(file).Dispose();
                    break;
                case "DROP":
                    if (!File.Exists(file)) throw new SqlError(3701, "Cannot drop the database '" + name + "', because it does not exist or you do not have permission.");
                    File.Delete(file);
                    break;
                case "BACKUP":
                case "RESTORE":
                    if (disk == null) throw new SqlError(102, "Incorrect syntax near '" + verb + "'.");
                    string path = MapPath(disk);
                    if (verb == "BACKUP" && !File.Exists(file)) throw new SqlError(911, "Database '" + name + "' does not exist. Make sure that the name is entered correctly.");
                    if (verb == "RESTORE" && !File.Exists(path)) throw new SqlError(3201, "Cannot open backup device '" + disk + "'. Operating system error 2(The system cannot find the file specified.).");
                    if (verb == "BACKUP") { Directory.CreateDirectory(Path.GetDirectoryName(path)); File.Delete(path); }
                    using (var src = Open(verb == "BACKUP" ? file : path))
                    using (var dst = Open(verb == "BACKUP" ? path : file))
                        src.BackupDatabase(dst);
                    break;
            }
            return (0, -1);
        }

        // Token-level rewrites: dbo. prefixes, TOP n -> LIMIT n, CREATE TABLE, positional INSERT.
        List<Tok> Prepare(List<Tok> t)
        {
            t = new List<Tok>(t);
            for (int i = 0; i + 1 < t.Count; i++)
                if (t[i].IsName && t[i].Text.Equals("dbo", StringComparison.OrdinalIgnoreCase) && t[i + 1].Is(".")) { t.RemoveRange(i, 2); i--; }
            for (int i = 1; i < t.Count; i++)
            {
                if (!t[i].Is("TOP") || !(t[i - 1].Is("SELECT") || t[i - 1].Is("DISTINCT") || t[i - 1].Is("ALL"))) continue;
                int endTop = t[i + 1].Is("(") ? Close(t, i + 1) : i + 1;
                var n = t.GetRange(i + 1, endTop - i);
                t.RemoveRange(i, endTop - i + 1);
                int depth = 0, end = i;
                for (; end < t.Count; end++)
                {
                    if (t[end].Is("(")) depth++;
                    else if (t[end].Is(")") && depth-- == 0) break;
                }
                t.Insert(end, new Tok(T.Word, "LIMIT"));
                t.InsertRange(end + 1, n);
            }
            if (t.Count > 3 && t[0].Is("CREATE") && t[1].Is("TABLE")) return CreateTable(t);
            if (t.Count > 3 && t[0].Is("INSERT"))
            {
                int at = t[1].Is("INTO") ? 2 : 1;
                if (at + 1 < t.Count && (t[at + 1].Is("VALUES") || t[at + 1].Is("SELECT")))
                {
                    var cols = InsertColumns(t[at].Text);
                    int values = 1;
                    if (cols != null && t[at + 1].Is("VALUES") && t[at + 2].Is("("))
                        for (int i = at + 3, depth = 0, end = Close(t, at + 2); i < end; i++)
                            if (t[i].Is("(")) depth++; else if (t[i].Is(")")) depth--; else if (depth == 0 && t[i].Is(",")) values++;
                    if (cols != null && values != cols.Count + 1)   // all values given: the identity too
                    {
                        var list = new List<Tok> { new Tok(T.Punct, "(") };
                        foreach (var c in cols) { if (list.Count > 1) list.Add(new Tok(T.Punct, ",")); list.Add(new Tok(T.Ident, c)); }
                        list.Add(new Tok(T.Punct, ")"));
                        t.InsertRange(at + 1, list);
                    }
                }
            }
            return t;
        }

        // The columns of a table less its IDENTITY (AUTOINCREMENT) column, or null when it has none.
        List<string> InsertColumns(string table)
        {
            using var cmd = con.CreateCommand();
            cmd.CommandText = "SELECT sql FROM sqlite_master WHERE type = 'table' AND name = $n COLLATE NOCASE";
            cmd.Parameters.AddWithValue("$n", table);
            var sql = cmd.ExecuteScalar() as string;
            if (sql == null || sql.IndexOf("AUTOINCREMENT", StringComparison.OrdinalIgnoreCase) < 0) return null;
            cmd.CommandText = "SELECT name, pk FROM pragma_table_info($n)";
            var cols = new List<string>();
            using var r = cmd.ExecuteReader();
            while (r.Read()) if (r.GetInt32(1) == 0) cols.Add(r.GetString(0));
            return cols;
        }

        static List<Tok> CreateTable(List<Tok> t)
        {
            int open = 3;
            while (open < t.Count && !t[open].Is("(")) open++;
            int close = Close(t, open);
            var r = t.GetRange(0, open + 1);
            var elems = new List<List<Tok>>();
            var cur = new List<Tok>();
            for (int i = open + 1, depth = 0; i < close; i++)
            {
                if (t[i].Is("(")) depth++;
                if (t[i].Is(")")) depth--;
                if (depth == 0 && t[i].Is(",")) { elems.Add(cur); cur = new List<Tok>(); } else cur.Add(t[i]);
            }
            elems.Add(cur);
            foreach (var e0 in elems)
            {
                var e = new List<Tok>();
                for (int i = 0; i < e0.Count; i++)
                {
                    var x = e0[i];
                    if (x.Is("CLUSTERED") || x.Is("NONCLUSTERED") || x.Is("ROWGUIDCOL") || x.Is("SPARSE")) continue;
                    if (x.Is("WITH") && i + 1 < e0.Count && e0[i + 1].Is("(")) { i = Close(e0, i + 1); continue; }
                    if (x.Is("ON") && i + 1 < e0.Count && e0[i + 1].Text.Equals("PRIMARY", StringComparison.OrdinalIgnoreCase)) { i++; continue; }
                    if (x.Is("COLLATE") && i + 1 < e0.Count) { i++; continue; }
                    e.Add(x);
                }
                if (r.Count > open + 1) r.Add(new Tok(T.Punct, ","));
                string first = e[0].Text.ToUpperInvariant();
                if (e[0].Type == T.Word && (first == "CONSTRAINT" || first == "PRIMARY" || first == "UNIQUE" || first == "FOREIGN" || first == "CHECK"))
                {
                    r.AddRange(e);
                    continue;
                }
                int typeEnd = e.Count > 2 && e[2].Is("(") ? Close(e, 2) : 1;
                var type = new StringBuilder();
                for (int i = 1; i <= typeEnd; i++) type.Append(e[i].Text.Equals("max", StringComparison.OrdinalIgnoreCase) ? "-1" : e[i].Text);
                int ident = e.FindIndex(x => x.Is("IDENTITY"));
                r.Add(e[0]);
                if (ident >= 0)
                {
                    r.Add(new Tok(T.Word, "INTEGER PRIMARY KEY AUTOINCREMENT"));
                    int after = ident + 1 < e.Count && e[ident + 1].Is("(") ? Close(e, ident + 1) + 1 : ident + 1;
                    for (int i = after; i < e.Count; i++)
                        if (e[i].Is("PRIMARY")) i++; else if (i > typeEnd) r.Add(e[i]);
                    continue;
                }
                r.Add(new Tok(T.Word, type.ToString()));
                string up = type.ToString().ToUpperInvariant();
                if (up.Contains("CHAR") || up.Contains("TEXT")) r.Add(new Tok(T.Word, "COLLATE NOCASE"));
                r.AddRange(e.GetRange(typeEnd + 1, e.Count - typeEnd - 1));
            }
            r.Add(new Tok(T.Punct, ")"));
            return r;
        }

        // Writes tokens as SQLite text, rewriting DATEPART and date literals.
        void Emit(List<Tok> t, int from, int to, StringBuilder sb)
        {
            for (int i = from; i < to; i++)
            {
                var x = t[i];
                string u = x.Text.ToUpperInvariant();
                bool call = i + 1 < to && t[i + 1].Is("(") && x.Type == T.Word;
                if (call && u == "DATEPART")
                {
                    int c = Close(t, i + 1);
                    string part = t[i + 2].Text.ToUpperInvariant();
                    var arg = new StringBuilder();
                    Emit(t, i + 4, c, arg);
                    sb.Append(DatePart(part, arg.ToString())).Append(' ');
                    i = c;
                    continue;
                }
                switch (x.Type)
                {
                    case T.Str: sb.Append('\'').Append(NormalizeDate(x.Text).Replace("'", "''")).Append('\''); break;
                    case T.Ident: sb.Append('[').Append(x.Text).Append(']'); break;
                    default: sb.Append(x.Text); break;
                }
                sb.Append(' ');
            }
        }

        static string DatePart(string part, string arg)
        {
            string f(string fmt) => "CAST(strftime('" + fmt + "', " + arg + ") AS INTEGER)";
            switch (part)
            {
                case "YEAR": return f("%Y");
                case "MONTH": return f("%m");
            }
            throw new SqlError(155, "'" + part + "' is not a recognized datepart option.");
        }

        // ---- dates ----
        static readonly Regex UsDate = new(@"^\s*(\d{1,2})/(\d{1,2})/(\d{4})(?:\s+(\d{1,2}):(\d{1,2})(?::(\d{1,2})(?:\.(\d{1,7}))?)?\s*([AaPp][Mm])?)?\s*$");
        static readonly Regex IsoDate = new(@"^\s*(\d{4})-(\d{2})-(\d{2})(?:[ T](\d{1,2}):(\d{2})(?::(\d{2})(?:\.(\d{1,7}))?)?)?Z?\s*$");
        static readonly Regex StoredDate = new(@"^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}(\.\d{3})?$");

        public static bool TryDate(string s, out DateTime d)
        {
            d = default;
            var m = UsDate.Match(s);
            bool us = m.Success;
            if (!us) m = IsoDate.Match(s);
            if (!m.Success) return false;
            int g(int n) => m.Groups[n].Success ? int.Parse(m.Groups[n].Value, Inv) : 0;
            int year = us ? g(3) : g(1), month = us ? g(1) : g(2), day = us ? g(2) : g(3), hour = g(4);
            if (us && m.Groups[8].Success)
            {
                bool pm = char.ToUpperInvariant(m.Groups[8].Value[0]) == 'P';
                if (hour == 12) hour = pm ? 12 : 0; else if (pm) hour += 12;
            }
            if (month < 1 || month > 12 || day < 1 || day > DateTime.DaysInMonth(year, month) || hour > 23 || g(5) > 59 || g(6) > 59) return false;
            double frac = m.Groups[7].Success ? double.Parse("0." + m.Groups[7].Value, Inv) : 0;
            d = new DateTime(year, month, day, hour, g(5), g(6)).AddMilliseconds(Math.Round(frac * 1000));
            return true;
        }

        static string Iso(DateTime d) => d.ToString(d.Millisecond == 0 ? "yyyy-MM-dd HH:mm:ss" : "yyyy-MM-dd HH:mm:ss.fff", Inv);
        static string NormalizeDate(string s) => s.Length >= 8 && s.Length <= 30 && TryDate(s, out var d) ? Iso(d) : s;

        // ---- execution ----
        long Exec(string sql, Dictionary<string, object> pars, TokenWriter w)
        {
            var h = con.Handle;
            if (raw.sqlite3_prepare_v2(h, sql, out sqlite3_stmt st) != raw.SQLITE_OK) throw Fail(h);
            using (st)
            {
                int np = raw.sqlite3_bind_parameter_count(st);
                for (int p = 1; p <= np; p++)
                {
                    string name = raw.sqlite3_bind_parameter_name(st, p).utf8_to_string();
                    if (pars == null || !pars.TryGetValue(name.Substring(1), out var v)) throw new SqlError(137, "Must declare the scalar variable \"" + name + "\".");
                    Bind(st, p, v);
                }
                int n = raw.sqlite3_column_count(st);
                var rows = new List<object[]>();
                int rc;
                while ((rc = raw.sqlite3_step(st)) == raw.SQLITE_ROW)
                {
                    var row = new object[n];
                    for (int c = 0; c < n; c++)
                    {
                        switch (raw.sqlite3_column_type(st, c))
                        {
                            case raw.SQLITE_INTEGER: row[c] = raw.sqlite3_column_int64(st, c); break;
                            case raw.SQLITE_FLOAT: row[c] = raw.sqlite3_column_double(st, c); break;
                            case raw.SQLITE_TEXT: row[c] = raw.sqlite3_column_text(st, c).utf8_to_string(); break;
                            case raw.SQLITE_BLOB: row[c] = raw.sqlite3_column_blob(st, c).ToArray(); break;
                        }
                    }
                    rows.Add(row);
                }
                if (rc != raw.SQLITE_DONE) throw Fail(h);
                if (n == 0 || w == null) return raw.sqlite3_changes(h);
                var cols = new List<Column>();
                for (int c = 0; c < n; c++)   // an expression without alias has no name
                    cols.Add(ColumnFor(Regex.Replace(raw.sqlite3_column_name(st, c).utf8_to_string(), @"^.*[ (].*$", ""),
                        raw.sqlite3_column_decltype(st, c).utf8_to_string(), rows, c));
                w.ColMetadata(cols);
                foreach (var row in rows)
                {
                    for (int c = 0; c < n; c++) row[c] = Convert(row[c], cols[c]);
                    w.Row(cols, row);
                }
                return rows.Count;
            }
        }

        static SqlError Fail(sqlite3 h)
        {
            string msg = raw.sqlite3_errmsg(h).utf8_to_string();
            int number = msg.StartsWith("no such table") ? 208 : msg.StartsWith("no such column") ? 207 : msg.Contains("UNIQUE constraint") ? 2627
                : msg.Contains("syntax error") ? 102 : msg.StartsWith("table") && msg.Contains("already exists") ? 2714 : 50000;
            return new SqlError(number, msg);
        }

        static void Bind(sqlite3_stmt st, int p, object v)
        {
            switch (v)
            {
                case null: raw.sqlite3_bind_null(st, p); break;
                case long l: raw.sqlite3_bind_int64(st, p, l); break;
                case double d: raw.sqlite3_bind_double(st, p, d); break;
                case decimal m: raw.sqlite3_bind_double(st, p, (double)m); break;
                case DateTime dt: raw.sqlite3_bind_text(st, p, Iso(dt)); break;
                case Guid g: raw.sqlite3_bind_text(st, p, g.ToString().ToUpperInvariant()); break;
                case byte[] b: raw.sqlite3_bind_blob(st, p, b); break;
                default: raw.sqlite3_bind_text(st, p, NormalizeDate(v.ToString())); break;
            }
        }

        // ---- result types ----
        static Column ColumnFor(string name, string decl, List<object[]> rows, int i)
        {
            var c = new Column { Name = name };
            var values = rows.Select(r => r[i]).Where(v => v != null).ToList();
            string d = decl?.ToUpperInvariant();
            if (d == null)
            {
                if (values.Count > 0 && values.All(v => v is long)) d = "INT";
                else if (values.Count > 0 && values.All(v => v is long || v is double))
                {
                    int scale = values.Max(v => { decimal m = Math.Round(System.Convert.ToDecimal(v), 4); int k = 0; while (Math.Round(m, k) != m) k++; return k; });
                    c.Kind = Kind.Decimal; c.Scale = (byte)Math.Max(2, scale);
                    return c;
                }
                else if (values.Count > 0 && values.All(v => v is string s && StoredDate.IsMatch(s))) d = "DATETIME";
                else if (values.Count > 0 && values.All(v => v is byte[])) d = "VARBINARY";
                else d = "NVARCHAR";
            }
            var size = Regex.Match(d, @"\((-?\d+)(?:,\s*(\d+))?\)");
            int n1 = size.Success ? int.Parse(size.Groups[1].Value) : 0;
            if (d.Contains("UNIQUEIDENTIFIER")) c.Kind = Kind.Guid;
            else if (d.Contains("INT"))
            {
                c.Kind = Kind.Int;
                c.Size = d.Contains("BIGINT") ? 8 : d.Contains("SMALLINT") ? 2 : d.Contains("TINYINT") ? 1 : 4;
                if (c.Size == 4 && values.Any(v => v is long l && (l > int.MaxValue || l < int.MinValue))) c.Size = 8;
            }
            else if (d.Contains("BIT")) c.Kind = Kind.Bit;
            else if (d.Contains("MONEY")) c.Kind = Kind.Money;
            else if (d.Contains("DECIMAL") || d.Contains("NUMERIC"))
            {
                c.Kind = Kind.Decimal;
                c.Precision = (byte)(size.Success ? n1 : 18);
                c.Scale = (byte)(size.Groups[2].Success ? int.Parse(size.Groups[2].Value) : 0);
            }
            else if (d.Contains("FLOAT") || d.Contains("REAL") || d.Contains("DOUBLE")) c.Kind = Kind.Float;
            else if (d.Contains("DATE")) c.Kind = Kind.DateTime;
            else if (d.Contains("BINARY") || d.Contains("IMAGE") || d.Contains("BLOB"))
            {
                c.Kind = Kind.Binary;
                c.Max = n1 < 0 || d.Contains("IMAGE") || values.Any(v => v is byte[] b && b.Length > 8000);
            }
            else
            {
                c.Kind = Kind.Text;
                if (Regex.IsMatch(d, @"^N?CHAR\(") && n1 > 0) c.Pad = n1;
                c.Max = n1 < 0 || d.Contains("TEXT") || values.Any(v => v is string s && s.Length > 4000);
            }
            return c;
        }

        static object Convert(object v, Column c)
        {
            if (v == null) return null;
            string s = v as string;
            switch (c.Kind)
            {
                case Kind.Int:
                    if (v is long) return v;
                    if (v is double dbl) return (long)Math.Round(dbl);
                    if (long.TryParse(s, out var l)) return l;
                    return bool.TryParse(s, out var b0) ? (b0 ? 1L : 0L) : null;
                case Kind.Bit:
                    if (s != null) return bool.TryParse(s, out var b) ? b : s.Trim() != "0";
                    return System.Convert.ToDouble(v) != 0;
                case Kind.Float:
                    return s != null ? (double.TryParse(s, NumberStyles.Float, Inv, out var f) ? f : null) : System.Convert.ToDouble(v);
                case Kind.Money:
                case Kind.Decimal:
                    if (s != null) return decimal.TryParse(s, NumberStyles.Float, Inv, out var m) ? m : null;
                    return v is byte[] ? null : Math.Round(System.Convert.ToDecimal(v), 4);
                case Kind.DateTime:
                    return s != null && TryDate(s, out var dt) ? dt : null;
                case Kind.Guid:
                    return v is byte[] g && g.Length == 16 ? new Guid(g) : Guid.TryParse(s, out var gs) ? gs : null;
                case Kind.Binary:
                    return v as byte[] ?? Encoding.UTF8.GetBytes(System.Convert.ToString(v, Inv));
                default:
                    return v is byte[] bytes ? Encoding.UTF8.GetString(bytes) : v is double x ? x.ToString(Inv) : System.Convert.ToString(v, Inv);
            }
        }
    }
}
