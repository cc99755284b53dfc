// Stand-in for Microsoft SQL Server's query engine: runs the T-SQL that part 002 and its Mall API
// scripts send (batches, IF/ELSE, BEGIN/END, SET NOCOUNT, stored procedures kept in the database,
// EXEC) by translating each statement to SQLite; each database is one SQLite file in the data folder.
using System;
using System.Collections.Generic;
using System.Data.SQLite;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;

namespace SqlServer
{
    /// <summary>An error reported to the client as SQL Server would (number, message).</summary>
    public class SqlError : Exception
    {
        public int Number;
        public SqlError(string message, int number = 50000) : base(message) { Number = number; }
    }

    /// <summary>One statement's outcome: a result set (Names not null) or a row count.</summary>
    public class Result
    {
        public string[] Names, Types;
        public List<object[]> Rows = new List<object[]>();
        public long Count;
    }

    class Tok
    {
        public char K; // w word, v @variable, s string, n number, p punctuation, b [bracketed] identifier
        public string T;
        public int Pos;
        public bool W(string w) => K == 'w' && string.Equals(T, w, StringComparison.OrdinalIgnoreCase);
    }

    class Stmt
    {
        public string Kind; // simple, block, IF
        public List<Tok> T;
        public List<Stmt> Body;
        public Stmt A, B;
        public string Src;
    }


    static class Lexer
    {
        static char At(string s, int i) => i < s.Length ? s[i] : '\0';

        public static List<Tok> Lex(string s)
        {
            var r = new List<Tok>();
            int i = 0;
            while (i < s.Length)
            {
                char c = s[i];
                int st = i;
                if (char.IsWhiteSpace(c)) { i++; continue; }
                if (c == '-' && At(s, i + 1) == '-') { while (i < s.Length && s[i] != '\n') i++; continue; }
                if (c == '/' && At(s, i + 1) == '*') { int e = s.IndexOf("*/", i + 2); i = e < 0 ? s.Length : e + 2; continue; }
                if (c == '\'' || ((c == 'N' || c == 'n') && At(s, i + 1) == '\'') || c == '[' || c == '"')
                {
                    char close = c == '[' ? ']' : c == '"' ? '"' : '\'';
                    if (c == 'N' || c == 'n') i++;
                    i++;
                    var sb = new StringBuilder();
                    while (i < s.Length)
                    {
                        if (s[i] == close) { if (At(s, i + 1) == close) { sb.Append(close); i += 2; continue; } i++; break; }
                        sb.Append(s[i++]);
                    }
                    r.Add(new Tok { K = close == '\'' ? 's' : 'b', T = sb.ToString(), Pos = st });
                    continue;
                }
                if (char.IsLetter(c) || c == '_' || c == '#' || c == '@')
                {
                    i++;
                    while (i < s.Length && (char.IsLetterOrDigit(s[i]) || s[i] == '_' || s[i] == '#' || s[i] == '@' || s[i] == '$')) i++;
                    r.Add(new Tok { K = c == '@' ? 'v' : 'w', T = s.Substring(st, i - st), Pos = st });
                    continue;
                }
                if (char.IsDigit(c) || (c == '.' && char.IsDigit(At(s, i + 1))))
                {
                    var m = Regex.Match(s.Substring(i), @"^\d*\.?\d+([eE][+-]?\d+)?|^\d+\.");
                    i += m.Length;
                    r.Add(new Tok { K = 'n', T = m.Value, Pos = st });
                    continue;
                }
                string two = i + 1 < s.Length ? s.Substring(i, 2) : "";
                bool isTwo = two == "<=" || two == ">=" || two == "<>" || two == "!=" || two == "||" || two == "!<" || two == "!>";
                i += isTwo ? 2 : 1;
                r.Add(new Tok { K = 'p', T = isTwo ? two : c.ToString(), Pos = st });
            }
            return r;
        }
    }

    /// <summary>Cuts a batch into statements: T-SQL needs no semicolons, so a statement ends where the next one's keyword begins.</summary>
    class Parser
    {
        static readonly HashSet<string> Starts = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        {
            "SELECT", "INSERT", "UPDATE", "DELETE", "IF", "BEGIN", "END", "ELSE", "CREATE", "DROP", "SET", "EXEC", "EXECUTE", "WITH"
        };
        readonly List<Tok> t;
        readonly string src;
        int p;

        public Parser(string sql) { src = sql; t = Lexer.Lex(sql); }

        bool Is(int i, string w) => i < t.Count && t[i].W(w);

        public List<Stmt> All()
        {
            var l = new List<Stmt>();
            while (p < t.Count) { var s = One(); if (s != null) l.Add(s); }
            return l;
        }

        Stmt One()
        {
            if (t[p].K == 'p' && t[p].T == ";") { p++; return null; }
            if (Is(p, "BEGIN"))
            {
                p++;
                var b = new Stmt { Kind = "block", Body = new List<Stmt>() };
                while (p < t.Count && !Is(p, "END")) { var s = One(); if (s != null) b.Body.Add(s); }
                p++;
                return b;
            }
            if (Is(p, "IF"))
            {
                var s = new Stmt { Kind = "IF" };
                p++;
                s.T = Take(true);
                s.A = Next();
                if (Is(p, "ELSE")) { p++; s.B = Next(); }
                return s;
            }
            if (Is(p, "CREATE") && (Is(p + 1, "PROC") || Is(p + 1, "PROCEDURE")))
            {
                var s = new Stmt { Kind = "simple", T = t.GetRange(p, t.Count - p), Src = src };
                p = t.Count;
                return s;
            }
            return new Stmt { Kind = "simple", T = Take(false), Src = src };
        }

        Stmt Next()
        {
            Stmt s = null;
            while (s == null && p < t.Count) s = One();
            return s;
        }

        List<Tok> Take(bool cond)
        {
            int st = p, depth = 0, cases = 0;
            string first = cond ? "" : t[p].T.ToUpperInvariant();
            bool sawSelect = first == "SELECT", sawSet = false;
            if (!cond) p++;
            for (; p < t.Count; p++)
            {
                var k = t[p];
                if (k.K == 'p')
                {
                    if (k.T == "(") depth++;
                    else if (k.T == ")") depth--;
                    else if (k.T == ";" && depth == 0) break;
                    continue;
                }
                if (k.K != 'w' || depth > 0) continue;
                var w = k.T.ToUpperInvariant();
                if (w == "CASE") { cases++; continue; }
                if (w == "END") { if (cases > 0) { cases--; continue; } break; }
                if (w == "ELSE" && cases > 0) continue;
                if (w == "VALUES") sawSelect = true;
                if (!Starts.Contains(w)) continue;
                if (cond) break;
                var prev = t[p - 1].T.ToUpperInvariant();
                if (w == "SELECT")
                {
                    if (prev == "UNION" || prev == "ALL") continue;
                    if ((first == "INSERT" || first == "WITH") && !sawSelect) { sawSelect = true; continue; }
                }
                else if (w == "SET" && first == "UPDATE" && !sawSet) { sawSet = true; continue; }
                else if (w == "WITH" && p + 1 < t.Count && t[p + 1].T == "(") continue;
                break;
            }
            return t.GetRange(st, p - st);
        }
    }

    /// <summary>One client session's database: a SQLite file, its stored procedures, and the T-SQL runner.</summary>
    public class Engine : IDisposable
    {
        readonly string dir;
        SQLiteConnection c;
        public string Database { get; private set; }

        public Engine(string dataDir, string database) { dir = dataDir; Use(database); }

        public void Dispose() { c?.Dispose(); }

        public void Use(string name)
        {
            if (string.IsNullOrEmpty(name)) name = "master";
            // Unlike SQL Server, which refuses a connection to a database that does not exist,
            // this stub gives an unknown name a new SQLite file of that name, created empty when
            // it is opened.
            name = Path.GetFileName(name);
            var file = Directory.GetFiles(dir, "*.db").FirstOrDefault(f => string.Equals(Path.GetFileNameWithoutExtension(f), name, StringComparison.OrdinalIgnoreCase));
            var conn = new SQLiteConnection("Data Source=" + (file ?? Path.Combine(dir, name + ".db")) + ";Default Timeout=30");
            conn.Open();
            foreach (var sql in new[] {
                "CREATE TABLE IF NOT EXISTS __procs (name TEXT PRIMARY KEY COLLATE NOCASE, params TEXT, body TEXT)",
                "CREATE TEMP TABLE __databases (name TEXT COLLATE NOCASE, database_id INTEGER)",
                "CREATE TEMP VIEW __sysobjects AS SELECT name, name AS id, name AS object_id, t AS type, t AS xtype FROM " +
                "(SELECT name, CASE type WHEN 'table' THEN 'U' WHEN 'view' THEN 'V' ELSE 'TR' END AS t FROM main.sqlite_master " +
                "WHERE type IN ('table', 'view', 'trigger') AND name NOT LIKE '\\_\\_%' ESCAPE '\\' AND name NOT LIKE 'sqlite%' " +
                "UNION ALL SELECT name, 'P' FROM main.__procs)" })
                using (var cmd = new SQLiteCommand(sql, conn)) cmd.ExecuteNonQuery();
            c?.Dispose();
            c = conn;
            Database = file != null ? Path.GetFileNameWithoutExtension(file) : name;
        }

        static Dictionary<string, object> NewVars() => new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);

        /// <summary>Runs a SQL batch; parameters (e.g. of sp_executesql) come in as variables.</summary>
        public void Run(string sql, IEnumerable<KeyValuePair<string, object>> parameters, List<Result> res)
        {
            var vars = NewVars();
            if (parameters != null) foreach (var kv in parameters) vars[kv.Key.StartsWith("@") ? kv.Key : "@" + kv.Key] = kv.Value;
            Exec(new Parser(sql).All(), vars, res);
        }

        /// <summary>Runs an RPC request: sp_executesql, which SqlClient sends for a command with parameters.</summary>
        public void Call(string proc, List<KeyValuePair<string, object>> args, List<Result> res)
        {
            // SQL Server runs any stored procedure sent as an RPC request, but this stub takes
            // only sp_executesql. Its first argument is the batch text; the parameter declaration
            // list is skipped, and the values that follow are bound by name.
            if (!string.Equals(proc, "sp_executesql", StringComparison.OrdinalIgnoreCase))
                throw new SqlError("Could not find stored procedure '" + proc + "'.", 2812);
            Run(Convert.ToString(args[0].Value), args.Skip(2), res);
        }

        void Exec(List<Stmt> list, Dictionary<string, object> vars, List<Result> res)
        {
            foreach (var s in list) Exec(s, vars, res);
        }

        void Exec(Stmt s, Dictionary<string, object> vars, List<Result> res)
        {
            if (s == null) return;
            switch (s.Kind)
            {
                case "block": Exec(s.Body, vars, res); break;
                case "IF": if (Truth(s.T, vars)) Exec(s.A, vars, res); else Exec(s.B, vars, res); break;
                default: Simple(s, vars, res); break;
            }
        }

        static List<Tok> Words(params string[] w) => w.Select(x => new Tok { K = 'w', T = x }).ToList();

        bool Truth(List<Tok> cond, Dictionary<string, object> vars)
        {
            var t = Words("SELECT", "CASE", "WHEN");
            t.AddRange(cond);
            t.AddRange(Words("THEN", "1", "ELSE", "0", "END"));
            return Convert.ToInt64(Scalar(t, vars)) == 1;
        }

        object Scalar(List<Tok> selectTokens, Dictionary<string, object> vars)
        {
            var res = new List<Result>();
            RunSql(selectTokens, vars, res);
            return res[0].Rows.Count > 0 ? res[0].Rows[0][0] : null;
        }

        object Expr(List<Tok> expr, Dictionary<string, object> vars)
        {
            if (expr.Count == 1 && expr[0].K == 'v') return Var(vars, expr[0].T);
            var t = Words("SELECT");
            t.AddRange(expr);
            var v = Scalar(t, vars);
            return v is DBNull ? null : v;
        }

        static object Var(Dictionary<string, object> vars, string name)
        {
            if (!vars.TryGetValue(name, out var v)) throw new SqlError("Must declare the scalar variable \"" + name + "\".", 137);
            return v;
        }

        static string ObjName(List<Tok> t, ref int i)
        {
            string n = t[i].T;
            while (i + 2 < t.Count && t[i + 1].T == "." && t[i + 1].K == 'p') { i += 2; n = t[i].T; }
            i++;
            return n;
        }

        void Simple(Stmt s, Dictionary<string, object> vars, List<Result> res)
        {
            var t = s.T;
            if (t.Count == 0) return;
            var w0 = t[0].T.ToUpperInvariant();
            var w1 = t.Count > 1 ? t[1].T.ToUpperInvariant() : "";
            // Only SET, EXEC, CREATE/DROP PROCEDURE and the statements SQLite itself knows are
            // handled here. DECLARE has no case, so it reaches SQLite and fails, whereas SQL
            // Server declares the variable.
            switch (w0)
            {
                // Every statement that starts with SET is skipped, including SET @variable =
                // value. SQL Server would assign the variable, but here the variable keeps its
                // earlier value or stays undeclared.
                case "SET": return; // SET NOCOUNT ON
                case "EXEC": case "EXECUTE":
                    {
                        int i = 1;
                        var name = ObjName(t, ref i);
                        // Arguments are matched by position only. A named argument such as @p = 5
                        // is evaluated as the comparison SELECT @p = 5, unlike SQL Server, which
                        // binds it to the parameter named @p.
                        var args = Translator.Split(t, i, t.Count).Select(a => a.Count == 1 && a[0].K == 's' ? a[0].T : Expr(a, vars)).ToList();
                        CallProc(name, args, res);
                        return;
                    }
                case "CREATE":
                    if (w1 == "PROC" || w1 == "PROCEDURE") { SaveProc(s); return; }
                    break;
                case "DROP":
                    if (w1 == "PROC" || w1 == "PROCEDURE")
                    {
                        int i = 2;
                        bool ifExists = t[i].W("IF");
                        if (ifExists) i += 2;
                        var name = ObjName(t, ref i);
                        if (NonQuery("DELETE FROM __procs WHERE name = @n", ("@n", name)) == 0 && !ifExists)
                            throw new SqlError("Cannot drop the procedure '" + name + "', because it does not exist or you do not have permission.", 3701);
                        return;
                    }
                    break;
            }
            RunSql(t, vars, res);
        }


        int NonQuery(string sql, params (string, object)[] ps)
        {
            using (var cmd = new SQLiteCommand(sql, c))
            {
                foreach (var p in ps) cmd.Parameters.AddWithValue(p.Item1, p.Item2);
                return cmd.ExecuteNonQuery();
            }
        }

        void SaveProc(Stmt s)
        {
            var t = s.T;
            int i = 2;
            var name = ObjName(t, ref i);
            int asAt = i;
            for (int depth = 0; asAt < t.Count && !(depth == 0 && t[asAt].W("AS")); asAt++)
                if (t[asAt].K == 'p') depth += t[asAt].T == "(" ? 1 : t[asAt].T == ")" ? -1 : 0;
            if (asAt >= t.Count) throw new SqlError("Incorrect syntax near '" + name + "'.", 102);
            string pars = i < asAt ? s.Src.Substring(t[i].Pos, t[asAt].Pos - t[i].Pos).Trim() : "";
            if (pars.StartsWith("(") && pars.EndsWith(")")) pars = pars.Substring(1, pars.Length - 2);
            string body = asAt + 1 < t.Count ? s.Src.Substring(t[asAt + 1].Pos) : "";
            bool exists = Convert.ToInt64(new SQLiteCommand("SELECT count(*) FROM __procs WHERE name = @n", c) { Parameters = { new SQLiteParameter("@n", name) } }.ExecuteScalar()) > 0;
            if (exists) throw new SqlError("There is already an object named '" + name + "' in the database.", 2714);
            NonQuery("INSERT OR REPLACE INTO __procs (name, params, body) VALUES (@n, @p, @b)", ("@n", name), ("@p", pars), ("@b", body));
        }

        void CallProc(string name, List<object> args, List<Result> res)
        {
            string pars = null, body = null;
            using (var cmd = new SQLiteCommand("SELECT params, body FROM __procs WHERE name = @n", c))
            {
                cmd.Parameters.AddWithValue("@n", name);
                using (var r = cmd.ExecuteReader())
                    if (r.Read()) { pars = r.GetString(0); body = r.GetString(1); }
            }
            if (body == null) throw new SqlError("Could not find stored procedure '" + name + "'.", 2812);
            var vars = NewVars();
            var decl = Lexer.Lex(pars);
            var defs = Translator.Split(decl, 0, decl.Count);
            for (int pos = 0; pos < defs.Count; pos++)
            {
                var d = defs[pos];
                int eq = d.FindIndex(k => k.K == 'p' && k.T == "=");
                if (pos >= args.Count && eq < 0) throw new SqlError("Procedure or function '" + name + "' expects parameter '" + d[0].T + "', which was not supplied.", 201);
                vars[d[0].T] = Coerce(pos < args.Count ? args[pos] : Expr(d.Skip(eq + 1).ToList(), vars), d.Skip(1).Where(k => !k.W("AS")).ToList());
            }
            Exec(new Parser(body).All(), vars, res);
        }

        /// <summary>Converts a value to a declared T-SQL type (dates as DateTime, numbers as long/double).</summary>
        static object Coerce(object v, List<Tok> type)
        {
            if (v == null || v is DBNull || type.Count == 0) return v is DBNull ? null : v;
            var n = type[0].T.ToLowerInvariant();
            var inv = CultureInfo.InvariantCulture;
            if (n.Contains("date") || n.Contains("time"))
            {
                var d = v is DateTime dt ? dt : DateTime.Parse(Convert.ToString(v, inv), inv);
                return n == "date" ? d.Date : d;
            }
            if (n.Contains("int") || n == "bit") return Convert.ToInt64(v, inv);
            if (n == "decimal" || n == "numeric" || n == "float" || n == "real" || n.Contains("money")) return Convert.ToDouble(v, inv);
            if (n.Contains("char") || n.Contains("text")) return v is DateTime dt2 ? Canon(dt2) : Convert.ToString(v, inv);
            return v;
        }

        static string Canon(DateTime d) => d.ToString(d.Millisecond == 0 ? "yyyy-MM-dd HH:mm:ss" : "yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture);

        static object Bindable(object v)
        {
            switch (v)
            {
                case null: return DBNull.Value;
                case DateTime d: return Canon(d);
                case decimal m: return (double)m;
                case bool b: return b ? 1L : 0L;
                default: return v;
            }
        }

        void RunSql(List<Tok> t, Dictionary<string, object> vars, List<Result> res)
        {
            var used = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            var sql = Translator.Translate(t, used, out bool databases);
            if (databases) FillDatabases();
            using (var cmd = new SQLiteCommand(sql, c))
            {
                foreach (var v in used) cmd.Parameters.AddWithValue(v, Bindable(Var(vars, v)));
                SQLiteDataReader r;
                try { r = cmd.ExecuteReader(); }
                catch (SQLiteException e) { throw new SqlError(string.Join(": ", e.Message.Split(new[] { '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries)) + " [" + sql.Trim() + "]"); }
                using (r)
                {
                    var result = new Result();
                    if (r.FieldCount > 0)
                    {
                        result.Names = Enumerable.Range(0, r.FieldCount).Select(r.GetName).ToArray();
                        var numerics = NumericItems(t);
                        result.Types = Enumerable.Range(0, r.FieldCount).Select(i => numerics.TryGetValue(r.GetName(i), out var scale) ? "decimal(38," + scale + ")" : r.GetDataTypeName(i) ?? "").ToArray();
                        while (r.Read())
                        {
                            var row = new object[r.FieldCount];
                            for (int i = 0; i < row.Length; i++)
                            {
                                try { row[i] = r.GetValue(i); }
                                catch (Exception) { row[i] = Convert.ToString(r.GetValue(i)); }
                                if (row[i] is DBNull) row[i] = null;
                            }
                            result.Rows.Add(row);
                        }
                        result.Count = result.Rows.Count;
                    }
                    else result.Count = t[0].W("INSERT") || t[0].W("UPDATE") || t[0].W("DELETE") ? Math.Max(0, r.RecordsAffected) : -1;
                    res.Add(result);
                }
            }
            if (t.Count > 2 && t[0].W("CREATE") && t[1].W("TABLE")) { int i = 2; DateTriggers(ObjName(t, ref i)); }
        }

        /// <summary>
        /// The scale SQL Server gives each top-level select item built from numeric columns through ISNULL, COALESCE,
        /// CASE, SUM, MIN, MAX, CAST, CONVERT, + or - (the largest scale among them), by the name SQLite gives its
        /// column: its alias, else its translated text.
        /// </summary>
        Dictionary<string, int> NumericItems(List<Tok> t)
        {
            int sel = -1, from = t.Count, depth = 0;
            var tables = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            for (int i = 0; i < t.Count; i++)
            {
                if (t[i].K == 'p') depth += t[i].T == "(" ? 1 : t[i].T == ")" ? -1 : 0;
                else if (depth == 0 && sel < 0 && t[i].W("SELECT")) sel = i;
                else if (depth == 0 && sel >= 0 && from == t.Count && t[i].W("FROM")) from = i;
                if (i + 1 < t.Count && (t[i].W("FROM") || t[i].W("JOIN")) && (t[i + 1].K == 'w' || t[i + 1].K == 'b'))
                {
                    int j = i + 1;
                    var name = ObjName(t, ref j);
                    tables[name] = name;
                    if (j < t.Count && t[j].W("AS")) j++;
                    if (j < t.Count && (t[j].K == 'w' || t[j].K == 'b') && !Translator.Keyword(t[j].T)) tables[t[j].T] = name;
                }
            }
            var scales = new Dictionary<string, int>(StringComparer.OrdinalIgnoreCase);
            if (sel < 0) return scales;
            var columns = new Dictionary<string, Dictionary<string, string>>(StringComparer.OrdinalIgnoreCase);
            foreach (var name in tables.Values.Distinct(StringComparer.OrdinalIgnoreCase))
                using (var cmd = new SQLiteCommand("SELECT name, type FROM pragma_table_info(@t)", c))
                {
                    cmd.Parameters.AddWithValue("@t", name);
                    var cols = columns[name] = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                    using (var r = cmd.ExecuteReader()) while (r.Read()) cols[r.GetString(0)] = r.GetString(1);
                }
            int Column(string table, string col)
            {
                var types = table != null ? (tables.TryGetValue(table, out var n) ? new[] { columns[n] } : new Dictionary<string, string>[0]) : columns.Values.ToArray();
                var d = types.Select(x => x.TryGetValue(col, out var ty) ? ty.ToLowerInvariant() : null).FirstOrDefault(x => x != null) ?? "";
                if (!d.StartsWith("decimal") && !d.StartsWith("numeric") && !d.Contains("money")) return -1;
                var m = Regex.Match(d, @"\(\s*\d+\s*,\s*(\d+)\s*\)");
                return m.Success ? int.Parse(m.Groups[1].Value) : d.Contains("money") ? 4 : 0;
            }
            int Scale(List<Tok> e)
            {
                while (e.Count > 2 && Translator.P(e, 0, "(") && Translator.Close(e, 0) == e.Count - 1) e = e.GetRange(1, e.Count - 2);
                if (e.Count == 0) return -1;
                // + and - outside parentheses and CASE: the largest scale of the terms; *, / and % change the scale
                var terms = new List<List<Tok>> { new List<Tok>() };
                int d = 0;
                for (int i = 0; i < e.Count; i++)
                {
                    var k = e[i];
                    if (k.K == 'p' && k.T == "(" || k.W("CASE")) d++;
                    if (k.K == 'p' && k.T == ")" || k.W("END")) d--;
                    if (d == 0 && k.K == 'p' && (k.T == "*" || k.T == "/" || k.T == "%")) return -1;
                    if (d == 0 && k.K == 'p' && (k.T == "+" || k.T == "-") && terms.Last().Count > 0) { terms.Add(new List<Tok>()); continue; }
                    terms.Last().Add(k);
                }
                if (terms.Count > 1) return terms.Select(Scale).Max();
                if (e[0].W("CASE") && e.Last().W("END"))
                {
                    var results = new List<int>();
                    d = 0;
                    for (int i = 1, at = -1; i < e.Count; i++)
                    {
                        if (e[i].W("CASE")) { d++; continue; }
                        if (e[i].W("END") && d > 0) { d--; continue; }
                        if (d == 0 && (e[i].W("WHEN") || e[i].W("ELSE") || e[i].W("END")))
                        {
                            if (at >= 0) results.Add(Scale(e.GetRange(at, i - at)));
                            at = e[i].W("ELSE") ? i + 1 : -1;
                        }
                        else if (d == 0 && e[i].W("THEN")) at = i + 1;
                    }
                    return results.DefaultIfEmpty(-1).Max();
                }
                if (e[0].K == 'w' && Translator.P(e, 1, "(") && Translator.Close(e, 1) == e.Count - 1)
                {
                    var args = Translator.Split(e, 2, e.Count - 1);
                    switch (e[0].T.ToUpperInvariant())
                    {
                        case "ISNULL": return Scale(args[0]);
                        case "COALESCE": case "SUM": case "MIN": case "MAX": return args.Select(Scale).Max();
                        case "CAST": case "CONVERT":
                            var type = e[0].W("CAST") ? args[0].Skip(args[0].FindLastIndex(k => k.W("AS")) + 1).ToList() : args[0];
                            if (!Regex.IsMatch(type[0].T, "^(decimal|numeric|money)$", RegexOptions.IgnoreCase)) return -1;
                            var scale = Translator.Scale(type);
                            return scale != null ? int.Parse(scale) : type[0].W("money") ? 4 : 0;
                    }
                    return -1;
                }
                if (e.Count == 3 && Translator.P(e, 1, ".")) return Column(e[0].T, e[2].T);
                return e.Count == 1 && (e[0].K == 'w' || e[0].K == 'b') ? Column(null, e[0].T) : -1;
            }
            var items = Translator.Split(t, sel + 1, from);
            for (int n = 0; n < items.Count; n++)
            {
                var e = items[n];
                if (n == 0 && e.Count > 0 && e[0].W("DISTINCT")) e = e.Skip(1).ToList();
                if (n == 0 && e.Count > 1 && e[0].W("TOP")) e = e.Skip(Translator.P(e, 1, "(") ? Translator.Close(e, 1) + 1 : 2).ToList();
                string name;
                if (e.Count > 2 && e[e.Count - 2].W("AS")) { name = e.Last().T; e = e.Take(e.Count - 2).ToList(); }
                else if (e.Count > 1 && (e.Last().K == 'w' || e.Last().K == 'b') && !Translator.P(e, e.Count - 2, ".") && !e.Last().W("END")) { name = e.Last().T; e = e.Take(e.Count - 1).ToList(); }
                else name = Translator.Translate(e, new HashSet<string>(), out _).Trim();
                int s = Scale(e);
                if (s >= 0) scales[name] = s;
            }
            return scales;
        }

        /// <summary>
        /// SQL Server converts a text assigned to a date or datetime column to that type: triggers store such a
        /// text (e.g. '2026-12-11') in the form a parameter is stored in ('2026-12-11 00:00:00').
        /// </summary>
        void DateTriggers(string table)
        {
            var cols = new List<string>();
            using (var cmd = new SQLiteCommand("SELECT name, lower(type) FROM pragma_table_info(@t)", c))
            {
                cmd.Parameters.AddWithValue("@t", table);
                using (var r = cmd.ExecuteReader())
                    while (r.Read())
                    {
                        string col = Translator.Ident(r.GetString(0)), type = r.GetString(1);
                        if (!type.Contains("date")) continue;
                        string value = type.StartsWith("date") && !type.StartsWith("datetime") ? "date(" + col + ") || ' 00:00:00'" : "datetime(" + col + ")";
                        cols.Add(col + " = CASE WHEN typeof(" + col + ") = 'text' AND " + col + " NOT LIKE '%.%' AND datetime(" + col + ") IS NOT NULL THEN " + value + " ELSE " + col + " END");
                    }
            }
            if (cols.Count == 0) return;
            string q = Translator.Ident(table), update = " BEGIN UPDATE " + q + " SET " + string.Join(", ", cols) + " WHERE rowid = NEW.rowid; END";
            NonQuery("CREATE TRIGGER " + Translator.Ident("__dates_" + table + "_i") + " AFTER INSERT ON " + q + update);
            NonQuery("CREATE TRIGGER " + Translator.Ident("__dates_" + table + "_u") + " AFTER UPDATE ON " + q + update);
        }

        void FillDatabases()
        {
            NonQuery("DELETE FROM temp.__databases");
            var names = Directory.GetFiles(dir, "*.db").Select(Path.GetFileNameWithoutExtension)
                .Where(n => !n.Equals("master", StringComparison.OrdinalIgnoreCase)).OrderBy(n => n, StringComparer.OrdinalIgnoreCase);
            int id = 1;
            foreach (var n in new[] { "master" }.Concat(names))
                NonQuery("INSERT INTO temp.__databases (name, database_id) VALUES (@n, @i)", ("@n", n), ("@i", id++));
        }
    }

    /// <summary>Turns one T-SQL statement into SQLite: names, literals, TOP, IsNull, GETDATE, CAST/CONVERT, DATEADD/DATEDIFF, catalog views.</summary>
    static class Translator
    {
        static readonly HashSet<string> Reserved = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        { "ORDER", "GROUP", "KEY", "INDEX", "TABLE", "SELECT", "FROM", "WHERE", "DEFAULT", "CHECK", "PRIMARY", "REFERENCES", "VALUES", "TRANSACTION", "TO", "AS", "ON", "BY", "IN", "IS", "NOT", "NULL", "AND", "OR", "SET", "ALL", "CASE", "WHEN", "THEN", "ELSE", "END", "LIMIT", "JOIN", "UNION", "GROUP", "COLUMN" };
        static readonly string[] CharTypes = { "NVARCHAR", "VARCHAR", "CHAR", "NCHAR", "NTEXT", "TEXT" };

        internal static bool Keyword(string n) => Reserved.Contains(n) || Regex.IsMatch(n, "^(LEFT|RIGHT|INNER|OUTER|FULL|CROSS|WHERE|HAVING)$", RegexOptions.IgnoreCase);

        internal static string Ident(string n) => Regex.IsMatch(n, @"^[A-Za-z_][A-Za-z0-9_]*$") && !Reserved.Contains(n) ? n : "\"" + n.Replace("\"", "\"\"") + "\"";

        static string Lit(string s) => "'" + s.Replace("'", "''") + "'";

        internal static int Close(List<Tok> t, int open)
        {
            int depth = 0;
            for (int i = open; i < t.Count; i++)
            {
                if (t[i].K != 'p') continue;
                if (t[i].T == "(") depth++;
                else if (t[i].T == ")" && --depth == 0) return i;
            }
            throw new SqlError("Incorrect syntax: missing ')'.", 102);
        }

        /// <summary>The comma-separated parts of t[from..to), commas inside parentheses left alone.</summary>
        internal static List<List<Tok>> Split(List<Tok> t, int from, int to)
        {
            var parts = new List<List<Tok>>();
            var cur = new List<Tok>();
            int depth = 0;
            for (int i = from; i < to; i++)
            {
                var k = t[i];
                if (k.K == 'p' && k.T == "(") depth++;
                if (k.K == 'p' && k.T == ")") depth--;
                if (depth == 0 && k.K == 'p' && k.T == ",") { parts.Add(cur); cur = new List<Tok>(); continue; }
                cur.Add(k);
            }
            if (cur.Count > 0) parts.Add(cur);
            return parts;
        }

        internal static bool P(List<Tok> t, int i, string p) => i < t.Count && t[i].K == 'p' && t[i].T == p;

        /// <summary>Translates a statement.</summary>
        public static string Translate(List<Tok> t, HashSet<string> used, out bool databases)
        {
            databases = false;
            var sb = new StringBuilder();
            var limits = new Stack<(int depth, string n)>();
            int depth = 0;
            bool create = t.Count > 1 && t[0].W("CREATE") && t[1].W("TABLE");
            for (int i = 0; i < t.Count; i++)
            {
                var k = t[i];
                switch (k.K)
                {
                    case 'p':
                        if (k.T == "(" && i + 2 < t.Count && t[i + 1].W("MAX") && P(t, i + 2, ")")) { i += 2; continue; }
                        if (k.T == "(") depth++;
                        else if (k.T == ")")
                        {
                            while (limits.Count > 0 && limits.Peek().depth == depth) sb.Append(" LIMIT ").Append(limits.Pop().n);
                            depth--;
                        }
                        sb.Append(' ').Append(k.T);
                        continue;
                    case 's': sb.Append(' ').Append(Lit(k.T)); continue;
                    case 'n': sb.Append(' ').Append(k.T); continue;
                    case 'v': used.Add(k.T); sb.Append(' ').Append(k.T); continue;
                }
                var w = k.T.ToUpperInvariant();
                if (w == "DBO" && P(t, i + 1, ".")) { i++; continue; }
                if (create && CharTypes.Contains(w) && i > 0 && (t[i - 1].K == 'w' || t[i - 1].K == 'b'))
                {
                    sb.Append(' ').Append(w);
                    if (P(t, i + 1, "(")) { int j = Close(t, i + 1); if (!t[i + 2].W("MAX")) sb.Append('(').Append(t[i + 2].T).Append(')'); i = j; }
                    // The declared length stays in the column type, but SQLite does not enforce
                    // it. SQL Server rejects a value longer than a char or varchar column allows.
                    sb.Append(" COLLATE NOCASE");
                    continue;
                }
                if (create && (w == "DECIMAL" || w == "NUMERIC" || w == "MONEY" || w == "SMALLMONEY") && (t[i - 1].K == 'w' || t[i - 1].K == 'b'))
                {
                    // Decimal and money columns hold floating-point REAL values here, not SQL
                    // Server's exact fixed-scale decimals, so sums can carry binary rounding.
                    sb.Append(' ').Append(w).Append(" REAL"); // REAL affinity: a whole amount stays a number with decimals, as its arithmetic needs
                    continue;
                }
                if (k.K == 'b') { sb.Append(' ').Append(Ident(k.T)); continue; }
                if (w == "SYS" && P(t, i + 1, ".") && i + 2 < t.Count)
                {
                    databases |= t[i + 2].W("databases");
                    // Only sys.databases has its own table. Every other sys. view reads the same
                    // object list, so sys.tables here also lists views, triggers and procedures,
                    // unlike SQL Server.
                    sb.Append(t[i + 2].W("databases") ? " temp.__databases" : " temp.__sysobjects");
                    i += 2;
                    continue;
                }
                bool call = P(t, i + 1, "(");
                switch (w)
                {
                    case "SYSOBJECTS": sb.Append(" temp.__sysobjects"); continue;
                    case "ISNULL": sb.Append(" ifnull"); continue;
                    // SQL Server's LEN ignores trailing spaces, but SQLite's length counts them,
                    // so 'ab  ' gives 2 there and 4 here.
                    case "LEN": sb.Append(" length"); continue;
                    case "CLUSTERED": case "NONCLUSTERED": continue;
                    case "DELETE":
                        sb.Append(" DELETE");
                        if (!(i + 1 < t.Count && t[i + 1].W("FROM"))) sb.Append(" FROM");
                        continue;
                    case "TOP":
                        if (P(t, i + 1, "(")) { limits.Push((depth, t[i + 2].T)); i += 3; }
                        else { limits.Push((depth, t[i + 1].T)); i += 1; }
                        continue;
                    case "ON":
                        if (create && depth == 0 && i + 1 < t.Count && string.Equals(t[i + 1].T, "PRIMARY", StringComparison.OrdinalIgnoreCase)) { i++; continue; }
                        break;
                    case "TEXTIMAGE_ON": i++; continue;
                    case "WITH": case "OPTION":
                        if (call) { i = Close(t, i + 1); continue; }
                        break;
                    case "GETDATE": case "SYSDATETIME":
                        // This gives local time as text with whole seconds, e.g. '2024-01-02
                        // 13:45:07'. SQL Server's GETDATE returns a datetime with fractions of a
                        // second.
                        if (call) { i = Close(t, i + 1); sb.Append(" datetime('now', 'localtime')"); continue; }
                        break;
                    case "OBJECT_ID":
                        if (call)
                        {
                            int j = Close(t, i + 1);
                            var name = t[i + 2].T.Split('.').Last().Trim('[', ']');
                            // OBJECT_ID yields the object's name (the view's id column holds the
                            // name), not an integer as in SQL Server. Tests such as IS NULL or IS
                            // NOT NULL still behave the same.
                            sb.Append(" (SELECT id FROM temp.__sysobjects WHERE name = ").Append(Lit(name)).Append(" COLLATE NOCASE)");
                            i = j;
                            continue;
                        }
                        break;
                    case "CAST": case "CONVERT": case "DATEADD": case "DATEDIFF":
                        if (call)
                        {
                            int j = Close(t, i + 1);
                            sb.Append(' ').Append(Function(w, t, i + 2, j, used, ref databases));
                            i = j;
                            continue;
                        }
                        break;
                }
                sb.Append(' ').Append(k.T);
            }
            while (limits.Count > 0) sb.Append(" LIMIT ").Append(limits.Pop().n);
            return sb.ToString();
        }

        /// <summary>Translates CAST, CONVERT, DATEADD or DATEDIFF.</summary>
        static string Function(string f, List<Tok> t, int from, int to, HashSet<string> used, ref bool databases)
        {
            var args = Split(t, from, to);
            bool db = false;
            string Tr(List<Tok> x) { var s = Translate(x, used, out bool d); db |= d; return s; }
            string result;
            if (f == "CAST")
            {
                var a = args[0];
                int asAt = a.FindLastIndex(k => k.W("AS"));
                result = Conv(a.Skip(asAt + 1).ToList(), Tr(a.Take(asAt).ToList()), null);
            }
            else if (f == "CONVERT") result = Conv(args[0], Tr(args[1]), args.Count > 2 ? args[2][0].T : null);
            else
            {
                var part = args[0][0].T.ToLowerInvariant();
                if (f == "DATEDIFF")
                    result = "CAST(julianday(date(" + Tr(args[2]) + ")) - julianday(date(" + Tr(args[1]) + ")) AS INTEGER)";
                else
                {
                    // Parts outside days, months, years, hours and minutes fall through to
                    // seconds. For example, DATEADD(week, 1, d) adds 1 second here, where SQL
                    // Server adds 7 days.
                    var unit = part.StartsWith("d") ? "days" : part.StartsWith("m") && part != "mi" && part != "minute" ? "months" : part.StartsWith("y") ? "years"
                        : part.StartsWith("h") ? "hours" : part == "mi" || part == "n" || part == "minute" ? "minutes" : "seconds";
                    result = "datetime(" + Tr(args[2]) + ", (" + Tr(args[1]) + ") || ' " + unit + "')";
                }
            }
            databases |= db;
            return result;
        }

        /// <summary>The scale s of a type written decimal(p,s), else null.</summary>
        internal static string Scale(List<Tok> type) => type.Count >= 5 && P(type, 1, "(") ? type[4].T : null;

        static string Conv(List<Tok> type, string e, string style)
        {
            var n = type[0].T.ToLowerInvariant();
            string scale = Scale(type);
            switch (n)
            {
                // A cast to date keeps a midnight time, e.g. '2024-05-06 00:00:00'. SQL Server's
                // date type has no time part.
                case "date": return "datetime(date(" + e + "))";
                case "datetime": case "datetime2": case "smalldatetime": return "datetime(" + e + ")";
                case "int": case "bigint": case "smallint": case "tinyint": case "bit": return "CAST(" + e + " AS INTEGER)";
                case "decimal": case "numeric": case "money":
                    // Decimal casts give a rounded floating-point value, not SQL Server's exact
                    // decimal of that scale.
                    return scale != null ? "round(CAST(" + e + " AS REAL), " + scale + ")" : "CAST(" + e + " AS REAL)";
                case "float": case "real": return "CAST(" + e + " AS REAL)";
            }
            // Only these CONVERT styles are known. Any other style, or none, gives the value's
            // plain text, whereas SQL Server formats dates for many more styles.
            var fmt = style == "112" ? "%Y%m%d" : style == "103" ? "%d/%m/%Y" : style == "120" || style == "20" ? "%Y-%m-%d %H:%M:%S"
                : style == "23" ? "%Y-%m-%d" : style == "108" ? "%H:%M:%S" : style == "121" ? "%Y-%m-%d %H:%M:%f" : null;
            return fmt != null ? "strftime('" + fmt + "', " + e + ")" : "CAST(" + e + " AS TEXT)";
        }
    }
}
