// Stand-in for SQL Server used to run the product here: splits T-SQL text into tokens for the
// translator (Translator.cs) that turns the product's T-SQL into MariaDB's.
using System.Text;

namespace SqlServerStandIn;

public enum TK { Word, QIdent, Str, Num, Var, SysVar, Op, Comma, LP, RP, Dot, Semi, Raw }

public sealed class Tok
{
    public TK Kind;
    public string Text;      // word text, identifier name (unquoted), string value, operator...
    public bool National;    // N'..'
    public Tok(TK k, string t) { Kind = k; Text = t; }
    public string Up => Text.ToUpperInvariant();
    public bool Is(string word) => (Kind == TK.Word) && string.Equals(Text, word, StringComparison.OrdinalIgnoreCase);
    public bool IsOp(string op) => Kind == TK.Op && Text == op;
    public bool IsName => Kind == TK.Word || Kind == TK.QIdent;
    public override string ToString() => Kind + ":" + Text;
    public Tok Clone() => new Tok(Kind, Text) { National = National };
}

public static class Lexer
{
    public static List<Tok> Lex(string s)
    {
        var r = new List<Tok>();
        int i = 0, n = s.Length;
        while (i < n)
        {
            char c = s[i];
            if (char.IsWhiteSpace(c)) { i++; continue; }
            if (c == '-' && i + 1 < n && s[i + 1] == '-') { while (i < n && s[i] != '\n') i++; continue; }
            if (c == '/' && i + 1 < n && s[i + 1] == '*')
            {
                int depth = 0;
                while (i < n)
                {
                    if (s[i] == '/' && i + 1 < n && s[i + 1] == '*') { depth++; i += 2; }
                    else if (s[i] == '*' && i + 1 < n && s[i + 1] == '/') { depth--; i += 2; if (depth == 0) break; }
                    else i++;
                }
                continue;
            }
            if ((c == 'N' || c == 'n') && i + 1 < n && s[i + 1] == '\'')
            {
                i++;
                var t = ReadQuoted(s, ref i, '\'', '\'');
                r.Add(new Tok(TK.Str, t) { National = true });
                continue;
            }
            if (c == '\'') { r.Add(new Tok(TK.Str, ReadQuoted(s, ref i, '\'', '\''))); continue; }
            if (c == '[') { r.Add(new Tok(TK.QIdent, ReadQuoted(s, ref i, '[', ']'))); continue; }
            if (c == '"') { r.Add(new Tok(TK.QIdent, ReadQuoted(s, ref i, '"', '"'))); continue; }
            if (c == '`') { r.Add(new Tok(TK.QIdent, ReadQuoted(s, ref i, '`', '`'))); continue; }
            if (c == '@')
            {
                int st = i; i++;
                bool sys = i < n && s[i] == '@';
                if (sys) i++;
                while (i < n && IsIdentChar(s[i])) i++;
                r.Add(new Tok(sys ? TK.SysVar : TK.Var, s.Substring(st, i - st)));
                continue;
            }
            if (char.IsDigit(c) || (c == '.' && i + 1 < n && char.IsDigit(s[i + 1])))
            {
                int st = i;
                if (c == '0' && i + 1 < n && (s[i + 1] == 'x' || s[i + 1] == 'X'))
                {
                    i += 2; while (i < n && Uri.IsHexDigit(s[i])) i++;
                }
                else
                {
                    while (i < n && (char.IsDigit(s[i]) || s[i] == '.')) i++;
                    if (i < n && (s[i] == 'e' || s[i] == 'E') && i + 1 < n && (char.IsDigit(s[i + 1]) || ((s[i + 1] == '-' || s[i + 1] == '+') && i + 2 < n && char.IsDigit(s[i + 2]))))
                    {
                        i += 2; while (i < n && char.IsDigit(s[i])) i++;
                    }
                }
                r.Add(new Tok(TK.Num, s.Substring(st, i - st)));
                continue;
            }
            if (IsIdentStart(c))
            {
                int st = i; i++;
                while (i < n && IsIdentChar(s[i])) i++;
                r.Add(new Tok(TK.Word, s.Substring(st, i - st)));
                continue;
            }
            switch (c)
            {
                case ',': r.Add(new Tok(TK.Comma, ",")); i++; continue;
                case '(': r.Add(new Tok(TK.LP, "(")); i++; continue;
                case ')': r.Add(new Tok(TK.RP, ")")); i++; continue;
                case '.': r.Add(new Tok(TK.Dot, ".")); i++; continue;
                case ';': r.Add(new Tok(TK.Semi, ";")); i++; continue;
            }
            if (i + 1 < n)
            {
                string two = s.Substring(i, 2);
                if (two is "<>" or "!=" or "<=" or ">=" or "!<" or "!>" or "+=" or "-=" or "*=" or "/=" or "%=" or "::")
                {
                    r.Add(new Tok(TK.Op, two)); i += 2; continue;
                }
            }
            r.Add(new Tok(TK.Op, c.ToString()));
            i++;
        }
        return r;
    }

    static bool IsIdentStart(char c) => char.IsLetter(c) || c == '_' || c == '#' || c > 127;
    static bool IsIdentChar(char c) => char.IsLetterOrDigit(c) || c == '_' || c == '#' || c == '$' || c == '@' || (c > 127 && !char.IsWhiteSpace(c) && c != '\u060C');

    static string ReadQuoted(string s, ref int i, char open, char close)
    {
        var sb = new StringBuilder();
        i++; // opening
        while (i < s.Length)
        {
            char c = s[i];
            if (c == close)
            {
                if (i + 1 < s.Length && s[i + 1] == close) { sb.Append(close); i += 2; continue; }
                i++;
                return sb.ToString();
            }
            sb.Append(c); i++;
        }
        return sb.ToString();
    }

    /// <summary>Tokens back to T-SQL text (for stored inline functions).</summary>
    public static string ToText(List<Tok> toks)
    {
        var sb = new StringBuilder();
        foreach (var t in toks)
        {
            if (sb.Length > 0) sb.Append(' ');
            switch (t.Kind)
            {
                case TK.Str: sb.Append(t.National ? "N'" : "'").Append(t.Text.Replace("'", "''")).Append('\''); break;
                case TK.QIdent: sb.Append('[').Append(t.Text.Replace("]", "]]")).Append(']'); break;
                default: sb.Append(t.Text); break;
            }
        }
        return sb.ToString();
    }

    /// <summary>Splits a script into batches at lines holding only GO.</summary>
    public static List<string> SplitGo(string script)
    {
        var batches = new List<string>();
        var sb = new StringBuilder();
        foreach (var raw in script.Split('\n'))   // a line keeps its CR: a view's text stays as written
        {
            var t = raw.Trim();
            if (t.Equals("GO", StringComparison.OrdinalIgnoreCase) || t.StartsWith("GO ", StringComparison.OrdinalIgnoreCase) && t.Substring(3).Trim().All(char.IsDigit))
            {
                if (sb.ToString().Trim().Length > 0) batches.Add(sb.ToString());
                sb.Clear();
            }
            else sb.Append(raw).Append('\n');
        }
        if (sb.ToString().Trim().Length > 0) batches.Add(sb.ToString());
        return batches;
    }
}
