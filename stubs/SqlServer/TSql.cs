// Stands in for Microsoft SQL Server: turns the T-SQL the program sends into PostgreSQL.
// Only the rewrites that a statement of 001_IXVOLIN/src needs (the rest is in compat.sql):
//  - [x] -> x: GL08.vb:28/217/226 ([YEAR]).
//  - dbo.X -> X (the login's database is the search_path's schema): GL00.vb:19 dbo.GET_CURRENT_MONTH(),
//    GL02A.4.vb:124 dbo.IS_YEARMONTH_LOCKED_GL, GL07A.vb:414/508 dbo.GL_CHART_DATA.
//  - SELECT TOP n ... -> SELECT ... LIMIT n: GL02A.3.vb:153, GL02D.vb:32/46, GL02E.vb:52/66.
//  - DELETE T ... -> DELETE FROM T ...: GL07A.vb:494, GL08.vb:217, GL17A-F/GL18A-F "delete GL05x".
//  - ") month" / ") year" as a bare column alias -> ") AS month" (PostgreSQL wants AS before these keywords): GL00.vb:19.
//  - @name -> $n, one PostgreSQL parameter per occurrence, so that each takes its type from where it stands:
//    GL02A.6.vb:382 compares @BOOK_DATE with '' and with the BOOK_DATE column in one statement.
// Stored procedures, called by name ([P], or DB.DBO.[P] in GL17A-F), become function calls in ProcCall.
using System.Globalization;
using System.Text;

static class TSql
{
    enum K { Word, Str, Sym, Param }

    sealed class Tok
    {
        public K Kind;
        public string Text;
        public string Pre = "";
    }

    static bool IsWordChar(char c) => char.IsLetterOrDigit(c) || c == '_';

    static List<Tok> Lex(string s)
    {
        var list = new List<Tok>();
        string pre = "";
        int i = 0;
        while (i < s.Length)
        {
            char c = s[i];
            int j = i + 1;
            Tok t;
            if (char.IsWhiteSpace(c))
            {
                while (j < s.Length && char.IsWhiteSpace(s[j])) j++;
                pre += s.Substring(i, j - i);
                i = j;
                continue;
            }
            if (c == '\'')
            {
                while (j < s.Length)
                {
                    if (s[j] == '\'' && j + 1 < s.Length && s[j + 1] == '\'') j += 2;
                    else if (s[j] == '\'') break;
                    else j++;
                }
                j = Math.Min(j + 1, s.Length);
                t = new Tok { Kind = K.Str, Text = s.Substring(i, j - i) };
            }
            else if (c == '[')
            {
                j = s.IndexOf(']', i);
                if (j < 0) j = s.Length;
                t = new Tok { Kind = K.Word, Text = s.Substring(i + 1, j - i - 1) };
                j++;
            }
            else if (c == '@' && j < s.Length && IsWordChar(s[j]))
            {
                while (j < s.Length && IsWordChar(s[j])) j++;
                t = new Tok { Kind = K.Param, Text = s.Substring(i, j - i) };
            }
            else if (IsWordChar(c))
            {
                while (j < s.Length && IsWordChar(s[j])) j++;
                t = new Tok { Kind = K.Word, Text = s.Substring(i, j - i) };
            }
            else
            {
                t = new Tok { Kind = K.Sym, Text = c.ToString() };
            }
            t.Pre = pre;
            pre = "";
            list.Add(t);
            i = Math.Min(j, s.Length);
        }
        return list;
    }

    static bool Is(List<Tok> l, int i, string text) =>
        i >= 0 && i < l.Count && l[i].Kind != K.Str && string.Equals(l[i].Text, text, StringComparison.OrdinalIgnoreCase);

    static bool IsWord(List<Tok> l, int i) => i >= 0 && i < l.Count && l[i].Kind == K.Word;

    // Translates one statement; values are looked up by @name (case-insensitive) in `values`.
    public static string Translate(string tsql, IDictionary<string, string> values, List<string> args)
    {
        var l = Lex(tsql);

        for (int i = 0; i < l.Count; i++)
        {
            if (Is(l, i, "dbo") && Is(l, i + 1, ".") && IsWord(l, i + 2))
            {
                l[i + 2].Pre = l[i].Pre;                       // dbo.X -> X
                l.RemoveRange(i, 2);
            }
        }

        if (Is(l, 0, "delete") && IsWord(l, 1) && !Is(l, 1, "from"))
            l.Insert(1, new Tok { Kind = K.Word, Text = "FROM", Pre = " " });

        if (Is(l, 0, "select") && Is(l, 1, "top") && IsWord(l, 2) && int.TryParse(l[2].Text, out int top))
        {
            l.RemoveRange(1, 2);
            l.Add(new Tok { Kind = K.Word, Text = "LIMIT " + top.ToString(CultureInfo.InvariantCulture), Pre = " " });
        }

        for (int i = 1; i < l.Count; i++)
            if (Is(l, i - 1, ")") && (Is(l, i, "month") || Is(l, i, "year")) && l[i].Kind == K.Word)
                l.Insert(i, new Tok { Kind = K.Word, Text = "AS", Pre = " " });

        var sb = new StringBuilder();
        foreach (var t in l)
        {
            sb.Append(t.Pre);
            if (t.Kind == K.Param)
            {
                string v = null;
                if (values == null || !values.TryGetValue(t.Text, out v))
                    throw new ApplicationException($"Must declare the scalar variable \"{t.Text}\".");
                args.Add(v);
                sb.Append('$').Append(args.Count.ToString(CultureInfo.InvariantCulture));
            }
            else sb.Append(t.Text);
        }
        return sb.ToString();
    }

    // A stored procedure called by name: [P] -> SELECT * FROM p(p_x => $1, ...), DB.DBO.[P] -> db.p(...)
    public static string ProcCall(string name, IList<string> paramNames)
    {
        var parts = name.Replace("[", "").Replace("]", "").Trim().Split('.');
        string fn = parts.Length == 3 ? parts[0] + "." + parts[2] : parts[0];
        var sb = new StringBuilder("SELECT * FROM ").Append(fn).Append('(');
        for (int i = 0; i < paramNames.Count; i++)
        {
            if (i > 0) sb.Append(", ");
            string p = paramNames[i].TrimStart('@').ToLowerInvariant();
            sb.Append('"').Append(p.Replace("\"", "\"\"")).Append("\" => ");
            sb.Append('$').Append((i + 1).ToString(CultureInfo.InvariantCulture));
        }
        return sb.Append(')').ToString();
    }
}
