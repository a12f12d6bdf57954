// Stand-in for Microsoft SQL Server: rewrites the few T-SQL forms the school code sends that PostgreSQL does not
// take as they are: [bracket] names, N'' literals, TOP n, + between strings, CONVERT(type, x), @name parameters.
// Functions PostgreSQL can be given (isnull, getdate, len) live in the school schema instead.
using System.Text;
using System.Text.RegularExpressions;

namespace SqlServerStandIn;

static class Rewriter
{
    enum TokenType { Space, Word, Quoted, Str, Num, Param, Op }

    sealed class Tok
    {
        public TokenType Type;
        public string Text;
        public Tok(TokenType type, string text) { Type = type; Text = text; }
        public bool Is(string word) => Type == TokenType.Word && Text.Equals(word, StringComparison.OrdinalIgnoreCase);
        public override string ToString() => Text;
    }

    static readonly Regex Lexer = new Regex(
        @"(?<Space>\s+|--[^\n]*|/\*.*?\*/)|(?<Str>'(?:[^']|'')*'|\$(\w*)\$.*?\$\1\$)|(?<Quoted>\[[^\]]*\]|""[^""]*"")|(?<Param>@@?\w+)|" +
        @"(?<Num>\d+(?:\.\d*)?)|(?<Word>[\p{L}_#][\p{L}\p{N}_$#]*)|(?<Op><>|<=|>=|!=|\|\||.)",
        RegexOptions.Singleline | RegexOptions.Compiled);

    static readonly HashSet<string> Clause = new(StringComparer.OrdinalIgnoreCase)
    {
        "select", "from", "where", "and", "or", "as", "like", "on", "then", "else", "when", "set", "by", "having", "not",
        "in", "is", "between", "case", "end", "distinct", "values", "union", "join", "order", "group", "into", "limit",
    };

    static readonly HashSet<string> TextFunctions = new(StringComparer.OrdinalIgnoreCase)
        { "isnull", "coalesce", "upper", "lower", "ltrim", "rtrim", "substring", "replace", "left", "right" };

    static List<Tok> Lex(string sql)
    {
        var list = new List<Tok>();
        foreach (Match m in Lexer.Matches(sql))
            foreach (TokenType t in Enum.GetValues<TokenType>())
                if (m.Groups[t.ToString()].Success) { list.Add(new Tok(t, m.Value)); break; }
        return list;
    }

    /// <summary>
    /// Splits a batch into its statements and rewrites each. The parameters given (lower case, without @) become
    /// $1, $2... in the order each statement first names them, which the statement's list gives;
    /// <paramref name="textParams"/> are those of a character type.
    /// </summary>
    public static List<(string Sql, List<string> Params)> Rewrite(string batch, ISet<string> names = null, ISet<string> textParams = null)
    {
        var result = new List<(string, List<string>)>();
        var tokens = Lex(batch);
        int start = 0;
        for (int i = 0; i <= tokens.Count; i++)
        {
            if (i < tokens.Count && tokens[i].Text != ";") continue;
            var statement = tokens.GetRange(start, i - start);
            start = i + 1;
            if (statement.All(t => t.Type == TokenType.Space)) continue;
            result.Add(RewriteStatement(statement, names, textParams));
        }
        return result;
    }

    static (string, List<string>) RewriteStatement(List<Tok> all, ISet<string> names, ISet<string> textParams)
    {
        // Keep the spaces only where they separate tokens; the rules below look at neighbours.
        var t = new List<Tok>();
        foreach (var tok in all)
        {
            if (tok.Type == TokenType.Space) { if (t.Count > 0 && t[^1].Text != " ") t.Add(new Tok(TokenType.Space, " ")); continue; }
            if (tok.Type == TokenType.Str && t.Count > 0 && t[^1].Type == TokenType.Word && t[^1].Text is "N" or "n") t.RemoveAt(t.Count - 1);
            t.Add(tok);
        }
        for (int i = 0; i < t.Count; i++)
        {
            if (t[i].Type == TokenType.Quoted)
                t[i].Text = "\"" + t[i].Text[1..^1].ToLowerInvariant().Replace("\"", "\"\"") + "\"";
            else if (t[i].Is("dbo") && Next(t, i) is int dot && dot > 0 && t[dot].Text == ".")
                t[i].Text = "public";
        }
        Top(t);
        Convert(t);
        Concatenation(t, textParams);
        var used = new List<string>();
        foreach (var tok in t)
        {
            string name = tok.Type == TokenType.Param ? tok.Text[1..].ToLowerInvariant() : null;
            if (name == null || names == null || !names.Contains(name)) continue;
            if (!used.Contains(name)) used.Add(name);
            tok.Text = "$" + (used.IndexOf(name) + 1);
        }
        return (string.Concat(t).Trim(), used);
    }

    static int Next(List<Tok> t, int i)
    {
        for (i++; i < t.Count; i++) if (t[i].Type != TokenType.Space) return i;
        return -1;
    }

    static int Prev(List<Tok> t, int i)
    {
        for (i--; i >= 0; i--) if (t[i].Type != TokenType.Space) return i;
        return -1;
    }

    /// <summary>Index of the parenthesis that closes the one at <paramref name="open"/>, or -1.</summary>
    static int Close(List<Tok> t, int open)
    {
        for (int i = open, depth = 0; i < t.Count; i++)
        {
            if (t[i].Text == "(") depth++;
            else if (t[i].Text == ")" && --depth == 0) return i;
        }
        return -1;
    }

    /// <summary>End of the query that holds token i: the unmatched ")" after it, or the end.</summary>
    static int QueryEnd(List<Tok> t, int i)
    {
        for (int depth = 0; i < t.Count; i++)
        {
            if (t[i].Text == "(") depth++;
            else if (t[i].Text == ")" && --depth < 0) return i;
        }
        return t.Count;
    }

    /// <summary>SELECT [DISTINCT] TOP n ... becomes SELECT [DISTINCT] ... LIMIT n.</summary>
    static void Top(List<Tok> t)
    {
        for (int i = 0; i < t.Count; i++)
        {
            if (!t[i].Is("top")) continue;
            int before = Prev(t, i);
            if (before < 0 || !(t[before].Is("select") || t[before].Is("distinct") || t[before].Is("all"))) continue;
            int n = Next(t, i), last = n;
            if (n < 0) continue;
            string count;
            if (t[n].Text == "(") { last = Close(t, n); if (last < 0) continue; count = string.Concat(t.GetRange(n + 1, last - n - 1)); }
            else if (t[n].Type == TokenType.Num || t[n].Type == TokenType.Param) count = t[n].Text;
            else continue;
            int end = QueryEnd(t, last + 1);
            t.Insert(end, new Tok(TokenType.Op, " LIMIT " + count));
            t.RemoveRange(i, last - i + 1);
            t.Insert(i, new Tok(TokenType.Space, " "));
        }
    }

    static readonly Dictionary<string, string> Types = new(StringComparer.OrdinalIgnoreCase)
    {
        ["int"] = "int", ["integer"] = "int", ["bigint"] = "bigint", ["smallint"] = "smallint", ["tinyint"] = "smallint",
        ["bit"] = "boolean", ["float"] = "float8", ["real"] = "real", ["money"] = "numeric(19,4)",
        ["decimal"] = "numeric", ["numeric"] = "numeric", ["datetime"] = "timestamp", ["smalldatetime"] = "timestamp",
        ["datetime2"] = "timestamp", ["date"] = "date", ["uniqueidentifier"] = "uuid", ["varbinary"] = "bytea",
        ["nvarchar"] = "varchar", ["varchar"] = "varchar", ["nchar"] = "char", ["char"] = "char",
    };

    /// <summary>
    /// CONVERT(type, x [, style]) becomes CAST(x AS type). SQL Server converts '' to 0 where PostgreSQL fails on it,
    /// so an empty text becomes NULL before a cast to an integer type.
    /// </summary>
    static void Convert(List<Tok> t)
    {
        for (int i = 0; i < t.Count; i++)
        {
            int open = Next(t, i);
            if (!t[i].Is("convert") || open < 0 || t[open].Text != "(") continue;
            int close = Close(t, open);
            var commas = new List<int>();
            for (int j = open + 1, depth = 0; j < close; j++)
            {
                if (t[j].Text == "(") depth++;
                else if (t[j].Text == ")") depth--;
                else if (t[j].Text == "," && depth == 0) commas.Add(j);
            }
            if (close < 0 || commas.Count == 0) continue;
            var typeTokens = t.GetRange(open + 1, commas[0] - open - 1).Where(x => x.Type != TokenType.Space).ToList();
            string name = typeTokens.Count > 0 && Types.TryGetValue(typeTokens[0].Text, out var pg) ? pg : string.Concat(typeTokens);
            string size = string.Concat(typeTokens.Skip(1));
            if (name is "bytea" or "numeric(19,4)" || size.Contains("max", StringComparison.OrdinalIgnoreCase))
            {
                if (name == "varchar") name = "text";
                size = "";
            }
            string type = name + size;
            bool integer = name is "int" or "bigint" or "smallint";
            int expressionEnd = commas.Count > 1 ? commas[1] : close;
            t.Insert(close, new Tok(TokenType.Op, (integer ? " AS text), '')" : "") + " AS " + type));
            t.RemoveRange(expressionEnd, close - expressionEnd);
            t.RemoveRange(open + 1, commas[0] - open);
            if (integer) t.Insert(open + 1, new Tok(TokenType.Op, "NULLIF(CAST("));
            t[i].Text = "CAST";
        }
    }

    /// <summary>
    /// a + b becomes a || b where an operand of the same sum is a string literal, a parameter of a character type, or
    /// a text function with a string literal among its arguments.
    /// </summary>
    static void Concatenation(List<Tok> t, ISet<string> textParams)
    {
        for (int i = 0; i < t.Count; i++)
        {
            if (t[i].Text != "+") continue;
            var plus = new List<int>();
            bool text = false;
            foreach (int direction in new[] { -1, 1 })
                for (int j = i + direction, depth = 0; j >= 0 && j < t.Count; j += direction)
                {
                    var tok = t[j];
                    bool opens = tok.Text == (direction > 0 ? "(" : ")"), closes = tok.Text == (direction > 0 ? ")" : "(");
                    if (opens) { depth++; continue; }
                    if (closes && --depth < 0) break;
                    if (depth > 0) continue;
                    if (tok.Text is "," or "=" or "<" or ">" or "<=" or ">=" or "<>" or "!=" || tok.Type == TokenType.Word && Clause.Contains(tok.Text)) break;
                    if (tok.Text == "+") plus.Add(j);
                    if (tok.Type == TokenType.Str || tok.Type == TokenType.Param && textParams != null && textParams.Contains(tok.Text[1..].ToLowerInvariant())
                        || tok.Type == TokenType.Word && TextFunctions.Contains(tok.Text) && HasLiteral(t, Next(t, j)))
                        text = true;
                }
            if (!text) continue;
            t[i].Text = "||";
            foreach (int j in plus) t[j].Text = "||";
        }
    }

    static bool HasLiteral(List<Tok> t, int open)
    {
        if (open < 0 || t[open].Text != "(") return false;
        int close = Close(t, open);
        for (int j = open + 1; j < close; j++) if (t[j].Type == TokenType.Str) return true;
        return false;
    }
}
