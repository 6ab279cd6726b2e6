// Stand-in for SQL Server that hands the work to PostgreSQL: this file turns the T-SQL that the
// program composes (SqlFilterComposer, SqlUpdateUtil, SqlSelectBuilder) and holds in its strings
// into PostgreSQL's SQL. It works on tokens and changes only what PostgreSQL reads otherwise:
// [brackets], N'..' strings, dbo., TOP n, ISNULL, CONVERT/CAST types, DATEADD/DATEDIFF/DATEPART
// date parts, WITH (NOLOCK), EXEC, @@IDENTITY/SCOPE_IDENTITY, #temp names. Functions named as in
// SQL Server (GETDATE, NEWID, LEN, ...) exist in the databases (db/common/00_compat.sql).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;

namespace Cyrinex.Expertis.Stubs.SqlServerOnPostgres
{
    internal enum TokenKind
    {
        Word,
        Bracketed,
        Quoted,
        String,
        Number,
        Parameter,
        Symbol,
        Space,
        Comment
    }

    internal sealed class Token
    {
        public TokenKind Kind;
        public string Text;

        public Token(TokenKind kind, string text)
        {
            Kind = kind;
            Text = text;
        }

        public bool IsWord(string word)
        {
            return Kind == TokenKind.Word && string.Equals(Text, word, StringComparison.OrdinalIgnoreCase);
        }

        public bool IsSymbol(string symbol)
        {
            return Kind == TokenKind.Symbol && Text == symbol;
        }

        public override string ToString()
        {
            return Text;
        }
    }

    /// <summary>
    /// Turns one T-SQL command text into PostgreSQL's SQL.
    /// </summary>
    internal static class TSqlTranslator
    {
        // Words PostgreSQL reserves but SQL Server does not: as column names they are quoted.
        private static readonly HashSet<string> s_pgOnlyReserved = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        {
            "limit", "analyse", "analyze", "array", "do", "lateral", "returning", "window", "verbose",
            "variadic", "placing", "leading", "trailing", "both", "symmetric", "asymmetric", "concurrently",
            "freeze", "ilike", "similar", "natural", "overlaps", "notnull", "isnull", "only"
        };

        private static readonly Dictionary<string, string> s_typeNames = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase)
        {
            { "nvarchar", "varchar" }, { "nchar", "char" }, { "ntext", "text" }, { "datetime", "timestamp" },
            { "smalldatetime", "timestamp" }, { "datetime2", "timestamp" }, { "bit", "boolean" },
            { "uniqueidentifier", "uuid" }, { "money", "numeric" }, { "smallmoney", "numeric" },
            { "tinyint", "smallint" }, { "float", "double precision" }, { "image", "bytea" },
            { "varbinary", "bytea" }, { "binary", "bytea" }, { "sysname", "varchar" }, { "int", "integer" }
        };

        private static readonly HashSet<string> s_dateFunctions = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        {
            "dateadd", "datediff", "datepart", "datename"
        };

        public static List<Token> Tokenize(string sql)
        {
            List<Token> tokens = new List<Token>();
            int i = 0;
            int n = sql.Length;
            while (i < n)
            {
                char c = sql[i];
                int start = i;
                if (char.IsWhiteSpace(c))
                {
                    while (i < n && char.IsWhiteSpace(sql[i])) i++;
                    tokens.Add(new Token(TokenKind.Space, sql.Substring(start, i - start)));
                }
                else if (c == '-' && i + 1 < n && sql[i + 1] == '-')
                {
                    while (i < n && sql[i] != '\n') i++;
                    tokens.Add(new Token(TokenKind.Comment, sql.Substring(start, i - start)));
                }
                else if (c == '/' && i + 1 < n && sql[i + 1] == '*')
                {
                    int end = sql.IndexOf("*/", i + 2, StringComparison.Ordinal);
                    i = end < 0 ? n : end + 2;
                    tokens.Add(new Token(TokenKind.Comment, sql.Substring(start, i - start)));
                }
                else if (c == '\'' || ((c == 'N' || c == 'n') && i + 1 < n && sql[i + 1] == '\''))
                {
                    if (c != '\'') i++;
                    int s = i;
                    i++;
                    while (i < n)
                    {
                        if (sql[i] == '\'')
                        {
                            if (i + 1 < n && sql[i + 1] == '\'') { i += 2; continue; }
                            i++;
                            break;
                        }
                        i++;
                    }
                    // N'..' is a plain string here: PostgreSQL keeps every string in Unicode.
                    tokens.Add(new Token(TokenKind.String, sql.Substring(s, i - s)));
                }
                else if (c == '[')
                {
                    // The first ] ends the name, where SQL Server reads ]] inside brackets as one
                    // ]. So [a]]b] gives the name a, then ] as a symbol, b as a word and ] again.
                    int end = sql.IndexOf(']', i + 1);
                    if (end < 0) end = n - 1;
                    tokens.Add(new Token(TokenKind.Bracketed, sql.Substring(i + 1, end - i - 1)));
                    i = end + 1;
                }
                else if (c == '"')
                {
                    int end = sql.IndexOf('"', i + 1);
                    if (end < 0) end = n - 1;
                    tokens.Add(new Token(TokenKind.Quoted, sql.Substring(i + 1, end - i - 1)));
                    i = end + 1;
                }
                else if (c == '@')
                {
                    i++;
                    if (i < n && sql[i] == '@') i++;
                    while (i < n && (char.IsLetterOrDigit(sql[i]) || sql[i] == '_' || sql[i] == '#' || sql[i] == '$')) i++;
                    tokens.Add(new Token(TokenKind.Parameter, sql.Substring(start, i - start)));
                }
                else if (char.IsDigit(c) || (c == '.' && i + 1 < n && char.IsDigit(sql[i + 1])))
                {
                    while (i < n && (char.IsDigit(sql[i]) || sql[i] == '.')) i++;
                    if (i < n && (sql[i] == 'e' || sql[i] == 'E'))
                    {
                        int j = i + 1;
                        if (j < n && (sql[j] == '+' || sql[j] == '-')) j++;
                        if (j < n && char.IsDigit(sql[j]))
                        {
                            i = j;
                            while (i < n && char.IsDigit(sql[i])) i++;
                        }
                    }
                    tokens.Add(new Token(TokenKind.Number, sql.Substring(start, i - start)));
                }
                else if (char.IsLetter(c) || c == '_' || c == '#')
                {
                    i++;
                    while (i < n && (char.IsLetterOrDigit(sql[i]) || sql[i] == '_' || sql[i] == '$' || sql[i] == '#')) i++;
                    tokens.Add(new Token(TokenKind.Word, sql.Substring(start, i - start)));
                }
                else
                {
                    i++;
                    if (i < n)
                    {
                        string two = sql.Substring(start, 2);
                        if (two == "<>" || two == "<=" || two == ">=" || two == "!=" || two == "::" || two == "||")
                        {
                            i++;
                        }
                    }
                    tokens.Add(new Token(TokenKind.Symbol, sql.Substring(start, i - start)));
                }
            }
            return tokens;
        }

        /// <summary>
        /// The names the text writes (words and bracketed names), by lower case, in the case first
        /// written: result columns are given back under them.
        /// </summary>
        public static Dictionary<string, string> CollectNames(string sql)
        {
            Dictionary<string, string> names = new Dictionary<string, string>(StringComparer.Ordinal);
            foreach (Token token in Tokenize(sql))
            {
                if (token.Kind == TokenKind.Word || token.Kind == TokenKind.Bracketed || token.Kind == TokenKind.Quoted)
                {
                    string lower = token.Text.ToLowerInvariant();
                    if (!names.ContainsKey(lower))
                    {
                        names.Add(lower, token.Text);
                    }
                }
            }
            return names;
        }

        public static string Translate(string sql)
        {
            List<Token> tokens = Tokenize(sql);
            tokens = RewriteNames(tokens);
            tokens = RewriteFunctions(tokens);
            tokens = RewriteTop(tokens);
            tokens = RewriteOrderBy(tokens);
            tokens = RewriteExec(tokens);
            tokens = RewriteDelete(tokens);
            tokens = RewriteEmptyStrings(tokens);
            return Join(tokens);
        }

        public static string Join(IEnumerable<Token> tokens)
        {
            StringBuilder sb = new StringBuilder();
            foreach (Token token in tokens)
            {
                switch (token.Kind)
                {
                    case TokenKind.Quoted:
                        sb.Append('"').Append(token.Text.Replace("\"", "\"\"")).Append('"');
                        break;
                    default:
                        sb.Append(token.Text);
                        break;
                }
            }
            return sb.ToString();
        }

        private static int NextSignificant(List<Token> tokens, int index)
        {
            for (int i = index + 1; i < tokens.Count; i++)
            {
                if (tokens[i].Kind != TokenKind.Space && tokens[i].Kind != TokenKind.Comment) return i;
            }
            return -1;
        }

        private static int PreviousSignificant(List<Token> tokens, int index)
        {
            for (int i = index - 1; i >= 0; i--)
            {
                if (tokens[i].Kind != TokenKind.Space && tokens[i].Kind != TokenKind.Comment) return i;
            }
            return -1;
        }

        /// <summary>
        /// [Name] becomes "name" (every name is kept in lower case in PostgreSQL), dbo. goes, names
        /// PostgreSQL reserves are quoted, #temp becomes temp_, WITH (NOLOCK) goes.
        /// </summary>
        private static List<Token> RewriteNames(List<Token> tokens)
        {
            List<Token> result = new List<Token>(tokens.Count);
            for (int i = 0; i < tokens.Count; i++)
            {
                Token token = tokens[i];
                if ((token.Kind == TokenKind.Word || token.Kind == TokenKind.Bracketed) &&
                    string.Equals(token.Text, "dbo", StringComparison.OrdinalIgnoreCase))
                {
                    int next = NextSignificant(tokens, i);
                    if (next > 0 && tokens[next].IsSymbol("."))
                    {
                        i = next;
                        continue;
                    }
                }
                if (token.Kind == TokenKind.Bracketed)
                {
                    result.Add(new Token(TokenKind.Quoted, token.Text.ToLowerInvariant()));
                    continue;
                }
                if (token.Kind == TokenKind.Word)
                {
                    if (token.Text.StartsWith("#", StringComparison.Ordinal))
                    {
                        // #Work and ##Work both become temp_Work, where SQL Server keeps them
                        // apart as a local and a global temporary table. Nothing here makes the
                        // table temporary.
                        result.Add(new Token(TokenKind.Word, "temp_" + token.Text.TrimStart('#')));
                        continue;
                    }
                    if (token.IsWord("with") || token.IsWord("nolock"))
                    {
                        // WITH (NOLOCK) / (NOLOCK)
                        int open = token.IsWord("with") ? NextSignificant(tokens, i) : PreviousSignificant(tokens, i);
                        if (token.IsWord("with") && open > 0 && tokens[open].IsSymbol("("))
                        {
                            int hint = NextSignificant(tokens, open);
                            int close = hint > 0 ? NextSignificant(tokens, hint) : -1;
                            // Only WITH (NOLOCK) and a lone (NOLOCK) are removed. WITH (ROWLOCK)
                            // or WITH (NOLOCK, INDEX(ix)) is left as written.
                            if (hint > 0 && tokens[hint].IsWord("nolock") && close > 0 && tokens[close].IsSymbol(")"))
                            {
                                i = close;
                                continue;
                            }
                        }
                        if (token.IsWord("nolock") && open >= 0 && tokens[open].IsSymbol("("))
                        {
                            int close = NextSignificant(tokens, i);
                            if (close > 0 && tokens[close].IsSymbol(")"))
                            {
                                // drop "(" already emitted
                                for (int r = result.Count - 1; r >= 0; r--)
                                {
                                    if (result[r].IsSymbol("(")) { result.RemoveRange(r, result.Count - r); break; }
                                }
                                i = close;
                                continue;
                            }
                        }
                    }
                    if (s_pgOnlyReserved.Contains(token.Text))
                    {
                        int next = NextSignificant(tokens, i);
                        int previous = PreviousSignificant(tokens, i);
                        bool isCall = next > 0 && tokens[next].IsSymbol("(");
                        bool isKeywordUse = token.IsWord("only") && previous >= 0 && tokens[previous].IsWord("rows");
                        if (!isCall && !isKeywordUse)
                        {
                            result.Add(new Token(TokenKind.Quoted, token.Text.ToLowerInvariant()));
                            continue;
                        }
                    }
                }
                if (token.Kind == TokenKind.Parameter)
                {
                    if (string.Equals(token.Text, "@@IDENTITY", StringComparison.OrdinalIgnoreCase))
                    {
                        // @@IDENTITY becomes lastval(), the value most recently drawn from any
                        // sequence in this session. SQL Server instead gives the last identity
                        // value the session inserted.
                        result.Add(new Token(TokenKind.Word, "lastval()"));
                        continue;
                    }
                }
                result.Add(token);
            }
            return result;
        }

        /// <summary>
        /// Finds the closing parenthesis of the one at index open, and the top-level commas between.
        /// </summary>
        private static int FindClose(List<Token> tokens, int open, List<int> commas)
        {
            int depth = 0;
            for (int i = open; i < tokens.Count; i++)
            {
                if (tokens[i].IsSymbol("(")) depth++;
                else if (tokens[i].IsSymbol(")"))
                {
                    depth--;
                    if (depth == 0) return i;
                }
                else if (depth == 1 && commas != null && tokens[i].IsSymbol(",")) commas.Add(i);
            }
            return -1;
        }

        private static List<Token> Slice(List<Token> tokens, int from, int to)
        {
            List<Token> list = new List<Token>();
            for (int i = from; i < to; i++) list.Add(tokens[i]);
            return list;
        }

        private static List<Token> MapTypeTokens(List<Token> type)
        {
            List<Token> result = new List<Token>();
            for (int i = 0; i < type.Count; i++)
            {
                Token t = type[i];
                if (t.Kind == TokenKind.Word || t.Kind == TokenKind.Quoted)
                {
                    string mapped;
                    if (s_typeNames.TryGetValue(t.Text, out mapped))
                    {
                        // Lengths are dropped for the types PostgreSQL takes without one, so
                        // varbinary(50) becomes bytea and datetime2(3) becomes timestamp with no
                        // precision. Money becomes numeric with no fixed scale, where SQL Server
                        // keeps four decimals. float(24), a real in SQL Server, becomes double
                        // precision. Smalldatetime, which SQL Server rounds to the minute, keeps
                        // its seconds.
                        bool dropLength = mapped == "bytea" || mapped == "text" || mapped == "timestamp" || mapped == "double precision";
                        result.Add(new Token(TokenKind.Word, mapped));
                        if (dropLength)
                        {
                            int open = NextSignificant(type, i);
                            if (open > 0 && type[open].IsSymbol("("))
                            {
                                int close = FindClose(type, open, null);
                                if (close > 0) i = close;
                            }
                        }
                        continue;
                    }
                    if (t.IsWord("max"))
                    {
                        // varchar(max) -> varchar
                        int prev = result.Count - 1;
                        while (prev >= 0 && result[prev].Kind == TokenKind.Space) prev--;
                        if (prev >= 0 && result[prev].IsSymbol("("))
                        {
                            // In nvarchar(max), nvarchar first maps to varchar. Then max removes
                            // the ( already emitted and skips the ), leaving varchar, which
                            // PostgreSQL takes with no length limit.
                            result.RemoveRange(prev, result.Count - prev);
                            int close = NextSignificant(type, i);
                            if (close > 0 && type[close].IsSymbol(")")) i = close;
                            continue;
                        }
                    }
                }
                result.Add(t);
            }
            return result;
        }

        /// <summary>
        /// ISNULL -> COALESCE, CONVERT(type, x[, style]) -> CAST(x AS type), CAST(x AS sqltype),
        /// DATEADD(day, ..) -> dateadd('day', ..), SCOPE_IDENTITY().
        /// </summary>
        private static List<Token> RewriteFunctions(List<Token> tokens)
        {
            for (int i = 0; i < tokens.Count; i++)
            {
                Token token = tokens[i];
                if (token.Kind != TokenKind.Word) continue;
                int open = NextSignificant(tokens, i);
                if (open < 0 || !tokens[open].IsSymbol("(")) continue;

                if (token.IsWord("count"))
                {
                    // COUNT is an int in SQL Server (COUNT_BIG the bigint)
                    int close = FindClose(tokens, open, null);
                    int after = close > 0 ? NextSignificant(tokens, close) : -1;
                    // A COUNT followed by OVER is not cast and stays PostgreSQL's bigint, where
                    // SQL Server's windowed COUNT is still an int.
                    if (close > 0 && (after < 0 || !tokens[after].IsWord("over")))
                    {
                        tokens.Insert(close + 1, new Token(TokenKind.Word, " AS integer)"));
                        tokens.Insert(i, new Token(TokenKind.Word, "CAST("));
                        i++;
                    }
                }
                else if (token.IsWord("count_big"))
                {
                    tokens[i] = new Token(TokenKind.Word, "count");
                }
                else if (token.IsWord("isnull") || token.IsWord("coalesce"))
                {
                    // SQL Server gives ISNULL the type of its first argument, so ISNULL(c,
                    // 'abcdef') on a varchar(3) column c yields 'abc'. COALESCE instead takes a
                    // type common to all its arguments.
                    tokens[i] = new Token(TokenKind.Word, "COALESCE");
                    // ISNULL(Flag, 0) = 0: a bit column is boolean here, so the 0 or 1 it falls back
                    // to when compared is written untyped, as the column's own value.
                    List<int> commas = new List<int>();
                    int close = FindClose(tokens, open, commas);
                    int last = commas.Count > 0 ? NextSignificant(tokens, commas[commas.Count - 1]) : -1;
                    int after = close > 0 ? NextSignificant(tokens, close) : -1;
                    if (last > 0 && NextSignificant(tokens, last) == close && tokens[last].Kind == TokenKind.Number &&
                        (tokens[last].Text == "0" || tokens[last].Text == "1") && after > 0 && s_comparisons.Contains(tokens[after].Text))
                        tokens[last] = new Token(TokenKind.String, "'" + tokens[last].Text + "'");
                }
                else if (token.IsWord("scope_identity") || token.IsWord("ident_current"))
                {
                    int close = FindClose(tokens, open, null);
                    if (close > 0)
                    {
                        // SCOPE_IDENTITY() and IDENT_CURRENT('t') both become lastval(), and the
                        // table argument is dropped. Neither SQL Server's scope limit nor
                        // IDENT_CURRENT's reach across sessions carries over.
                        tokens.RemoveRange(i, close - i + 1);
                        tokens.Insert(i, new Token(TokenKind.Word, "lastval()"));
                    }
                }
                else if (token.IsWord("convert"))
                {
                    List<int> commas = new List<int>();
                    int close = FindClose(tokens, open, commas);
                    if (close > 0 && commas.Count >= 1)
                    {
                        List<Token> type = MapTypeTokens(Slice(tokens, open + 1, commas[0]));
                        // A style argument is dropped: CONVERT(varchar(10), d, 103) becomes CAST(
                        // d AS varchar(10)), so the format SQL Server's style would give is not
                        // applied.
                        int exprEnd = commas.Count > 1 ? commas[1] : close;
                        List<Token> expr = RewriteFunctions(Slice(tokens, commas[0] + 1, exprEnd));
                        List<Token> replacement = new List<Token>();
                        replacement.Add(new Token(TokenKind.Word, "CAST"));
                        replacement.Add(new Token(TokenKind.Symbol, "("));
                        replacement.AddRange(expr);
                        replacement.Add(new Token(TokenKind.Space, " "));
                        replacement.Add(new Token(TokenKind.Word, "AS"));
                        replacement.Add(new Token(TokenKind.Space, " "));
                        replacement.AddRange(type);
                        replacement.Add(new Token(TokenKind.Symbol, ")"));
                        tokens.RemoveRange(i, close - i + 1);
                        tokens.InsertRange(i, replacement);
                    }
                }
                else if (token.IsWord("cast"))
                {
                    int close = FindClose(tokens, open, null);
                    if (close > 0)
                    {
                        int depth = 0;
                        for (int j = open; j < close; j++)
                        {
                            if (tokens[j].IsSymbol("(")) depth++;
                            else if (tokens[j].IsSymbol(")")) depth--;
                            else if (depth == 1 && tokens[j].IsWord("as"))
                            {
                                List<Token> type = MapTypeTokens(Slice(tokens, j + 1, close));
                                tokens.RemoveRange(j + 1, close - j - 1);
                                tokens.InsertRange(j + 1, type);
                                break;
                            }
                        }
                    }
                }
                else if (s_dateFunctions.Contains(token.Text))
                {
                    int part = NextSignificant(tokens, open);
                    if (part > 0 && (tokens[part].Kind == TokenKind.Word || tokens[part].Kind == TokenKind.Quoted))
                    {
                        tokens[part] = new Token(TokenKind.String, "'" + tokens[part].Text.ToLowerInvariant() + "'");
                    }
                    if (token.IsWord("datename"))
                    {
                        // DATENAME is run as datepart, where SQL Server's DATENAME gives text,
                        // such as the name of a month.
                        tokens[i] = new Token(TokenKind.Word, "datepart");
                    }
                }
            }
            return tokens;
        }

        /// <summary>
        /// SELECT [DISTINCT] TOP n ... -> SELECT [DISTINCT] ... LIMIT n, the LIMIT written where that
        /// select ends (its closing parenthesis, a ';' or the end). TOP 100 PERCENT goes.
        /// </summary>
        private static List<Token> RewriteTop(List<Token> tokens)
        {
            for (int i = 0; i < tokens.Count; i++)
            {
                if (!tokens[i].IsWord("top")) continue;
                int previous = PreviousSignificant(tokens, i);
                if (previous < 0) continue;
                if (!(tokens[previous].IsWord("select") || tokens[previous].IsWord("distinct") || tokens[previous].IsWord("all"))) continue;

                int valueStart = NextSignificant(tokens, i);
                if (valueStart < 0) continue;
                int valueEnd;
                List<Token> value;
                if (tokens[valueStart].IsSymbol("("))
                {
                    valueEnd = FindClose(tokens, valueStart, null);
                    if (valueEnd < 0) continue;
                    value = Slice(tokens, valueStart, valueEnd + 1);
                }
                else
                {
                    valueEnd = valueStart;
                    value = Slice(tokens, valueStart, valueStart + 1);
                }
                bool percent = false;
                int after = NextSignificant(tokens, valueEnd);
                if (after > 0 && tokens[after].IsWord("percent"))
                {
                    percent = true;
                    // With PERCENT no LIMIT is written, so TOP 10 PERCENT returns every row, where
                    // SQL Server returns the first tenth. Only TOP 100 PERCENT means the same in
                    // both.
                    valueEnd = after;
                }
                int withTies = NextSignificant(tokens, valueEnd);
                if (withTies > 0 && tokens[withTies].IsWord("with"))
                {
                    int ties = NextSignificant(tokens, withTies);
                    // WITH TIES is removed along with TOP, so LIMIT n stops at n rows. SQL Server
                    // would also return the rows that tie with the last one on the ORDER BY.
                    if (ties > 0 && tokens[ties].IsWord("ties")) valueEnd = ties;
                }

                // where does this select end?
                int depth = 0;
                int end = tokens.Count;
                for (int j = valueEnd + 1; j < tokens.Count; j++)
                {
                    if (tokens[j].IsSymbol("(")) depth++;
                    else if (tokens[j].IsSymbol(")"))
                    {
                        if (depth == 0) { end = j; break; }
                        depth--;
                    }
                    else if (depth == 0 && (tokens[j].IsSymbol(";") || tokens[j].IsWord("union") || tokens[j].IsWord("except") || tokens[j].IsWord("intersect")))
                    {
                        end = j;
                        break;
                    }
                }
                if (!percent)
                {
                    List<Token> limit = new List<Token>();
                    limit.Add(new Token(TokenKind.Space, " "));
                    limit.Add(new Token(TokenKind.Word, "LIMIT"));
                    limit.Add(new Token(TokenKind.Space, " "));
                    limit.AddRange(value);
                    limit.Add(new Token(TokenKind.Space, " "));
                    tokens.InsertRange(end, limit);
                }
                tokens.RemoveRange(i, valueEnd - i + 1);
                i--;
            }
            return tokens;
        }

        /// <summary>
        /// SQL Server sorts nulls first going up and last going down; PostgreSQL the other way:
        /// each ORDER BY item says it, unless it says NULLS FIRST/LAST itself.
        /// </summary>
        private static List<Token> RewriteOrderBy(List<Token> tokens)
        {
            for (int i = 0; i < tokens.Count; i++)
            {
                if (!tokens[i].IsWord("order")) continue;
                int by = NextSignificant(tokens, i);
                if (by < 0 || !tokens[by].IsWord("by")) continue;
                int depth = 0;
                bool descending = false;
                bool hasNulls = false;
                int j = by + 1;
                for (; j <= tokens.Count; j++)
                {
                    bool end = j == tokens.Count;
                    Token t = end ? null : tokens[j];
                    if (!end && t.IsSymbol("(")) { depth++; continue; }
                    if (!end && t.IsSymbol(")") && depth > 0) { depth--; continue; }
                    if (depth > 0) continue;
                    bool itemEnd = end || t.IsSymbol(",") || t.IsSymbol(")") || t.IsSymbol(";") || t.IsWord("limit") ||
                                   t.IsWord("offset") || t.IsWord("for") || t.IsWord("union") || t.IsWord("option") ||
                                   t.IsWord("except") || t.IsWord("intersect") || t.IsWord("fetch");
                    if (itemEnd)
                    {
                        if (!hasNulls)
                        {
                            int last = PreviousSignificant(tokens, j);
                            tokens.Insert(last + 1, new Token(TokenKind.Word, descending ? " NULLS LAST" : " NULLS FIRST"));
                            j++;
                        }
                        descending = false;
                        hasNulls = false;
                        if (end || !tokens[j].IsSymbol(",")) break;
                        continue;
                    }
                    if (t.IsWord("desc")) descending = true;
                    if (t.IsWord("nulls")) hasNulls = true;
                }
                i = j;
            }
            return tokens;
        }

        /// <summary>
        /// EXEC name a, b / EXEC name @p = a -> SELECT * FROM name(a, b) / name(p => a); EXEC @r = name ...
        /// as EXEC name ....
        /// </summary>
        private static List<Token> RewriteExec(List<Token> tokens)
        {
            for (int i = 0; i < tokens.Count; i++)
            {
                if (!(tokens[i].IsWord("exec") || tokens[i].IsWord("execute"))) continue;
                int previous = PreviousSignificant(tokens, i);
                // Only an EXEC at the start of the text or after a ';' is rewritten. One after IF,
                // or right after BEGIN, is left as T-SQL.
                if (previous >= 0 && !tokens[previous].IsSymbol(";")) continue;
                int nameIndex = NextSignificant(tokens, i);
                if (nameIndex < 0) continue;
                // LINQ to SQL's call of a procedure: EXEC @RETURN_VALUE = name @p = a, ... (the return
                // value is not given back).
                if (tokens[nameIndex].Kind == TokenKind.Parameter)
                {
                    int eq = NextSignificant(tokens, nameIndex);
                    if (eq < 0 || !tokens[eq].IsSymbol("=")) continue;
                    nameIndex = NextSignificant(tokens, eq);
                    if (nameIndex < 0) continue;
                }
                Token name = tokens[nameIndex];
                if (name.Kind != TokenKind.Word && name.Kind != TokenKind.Quoted) continue;
                int end = tokens.Count;
                for (int j = nameIndex + 1; j < tokens.Count; j++)
                {
                    if (tokens[j].IsSymbol(";")) { end = j; break; }
                }
                List<Token> args = new List<Token>();
                for (int j = nameIndex + 1; j < end; j++)
                {
                    Token t = tokens[j];
                    if (t.Kind == TokenKind.Parameter)
                    {
                        int eq = NextSignificant(tokens, j);
                        if (eq > 0 && eq < end && tokens[eq].IsSymbol("="))
                        {
                            args.Add(new Token(TokenKind.Word, t.Text.TrimStart('@').ToLowerInvariant()));
                            args.Add(new Token(TokenKind.Symbol, " =>"));
                            j = eq;
                            continue;
                        }
                    }
                    // OUTPUT and OUT are dropped and the argument is passed like any other, so
                    // @Total = @t OUTPUT becomes total => @t.
                    if (t.IsWord("output") || t.IsWord("out")) continue;
                    args.Add(t);
                }
                List<Token> call = new List<Token>();
                call.Add(new Token(TokenKind.Word, "SELECT * FROM "));
                call.Add(new Token(TokenKind.Quoted, name.Text.ToLowerInvariant()));
                call.Add(new Token(TokenKind.Symbol, "("));
                call.AddRange(args);
                call.Add(new Token(TokenKind.Symbol, ")"));
                tokens.RemoveRange(i, end - i);
                tokens.InsertRange(i, call);
            }
            return tokens;
        }

        /// <summary>
        /// DELETE name WHERE ... (SQL Server's FROM left out) at the start of a statement -> DELETE FROM
        /// name WHERE ....
        /// </summary>
        private static List<Token> RewriteDelete(List<Token> tokens)
        {
            for (int i = 0; i < tokens.Count; i++)
            {
                if (!tokens[i].IsWord("delete")) continue;
                int previous = PreviousSignificant(tokens, i);
                if (previous >= 0 && !tokens[previous].IsSymbol(";")) continue;
                int next = NextSignificant(tokens, i);
                if (next < 0 || tokens[next].IsWord("from")) continue;
                if (tokens[next].Kind != TokenKind.Word && tokens[next].Kind != TokenKind.Quoted && tokens[next].Kind != TokenKind.Bracketed) continue;
                tokens.Insert(next, new Token(TokenKind.Word, "FROM "));
            }
            return tokens;
        }

        private static readonly HashSet<string> s_comparisons = new HashSet<string> { "=", "<>", "!=", "<", ">", "<=", ">=" };

        /// <summary>
        /// A column compared with '' (col = '', col &lt;&gt; N'', ...) -> col = standin.empty_as(col):
        /// SQL Server converts the empty string to the column's type, an int or float column taking
        /// it as 0, where PostgreSQL refuses '' as a number.
        /// </summary>
        private static List<Token> RewriteEmptyStrings(List<Token> tokens)
        {
            for (int i = 0; i < tokens.Count; i++)
            {
                if (tokens[i].Kind != TokenKind.String || tokens[i].Text != "''") continue;
                int op = PreviousSignificant(tokens, i);
                if (op < 0 || tokens[op].Kind != TokenKind.Symbol || !s_comparisons.Contains(tokens[op].Text)) continue;
                int start = PreviousSignificant(tokens, op);
                // t.Qty = '' becomes t.Qty = standin.empty_as(t.Qty), and the walk back over '.'
                // takes in the whole dotted name. A comparison that follows END or NULL is left as
                // written.
                if (start < 0 || (tokens[start].Kind != TokenKind.Word && tokens[start].Kind != TokenKind.Quoted) || tokens[start].IsWord("end") || tokens[start].IsWord("null")) continue;
                int end = start;
                while (start >= 2 && tokens[start - 1].IsSymbol(".") && (tokens[start - 2].Kind == TokenKind.Word || tokens[start - 2].Kind == TokenKind.Quoted)) start -= 2;
                tokens[i] = new Token(TokenKind.Word, "standin.empty_as(" + Join(tokens.GetRange(start, end - start + 1)) + ")");
            }
            return tokens;
        }

        /// <summary>
        /// True when the text is one bare name: SQL Server runs it as a procedure.
        /// </summary>
        public static bool IsBareProcedureName(string sql)
        {
            List<Token> significant = new List<Token>();
            foreach (Token token in Tokenize(sql ?? string.Empty))
            {
                if (token.Kind != TokenKind.Space && token.Kind != TokenKind.Comment && !token.IsSymbol(";")) significant.Add(token);
            }
            // A single word or bracketed name counts, or dbo. before a name. Any other schema, as
            // in sales.Name, is not taken for a procedure, though SQL Server would run it as one.
            if (significant.Count == 1 && (significant[0].Kind == TokenKind.Word || significant[0].Kind == TokenKind.Bracketed))
            {
                return true;
            }
            // dbo.Name
            return significant.Count == 3 && significant[1].IsSymbol(".") &&
                   string.Equals(significant[0].Text, "dbo", StringComparison.OrdinalIgnoreCase);
        }

        /// <summary>
        /// The name of a procedure as PostgreSQL keeps it: no brackets, no dbo., lower case.
        /// </summary>
        public static string ProcedureName(string name)
        {
            string result = (name ?? string.Empty).Trim().Trim(';').Trim();
            if (result.StartsWith("dbo.", StringComparison.OrdinalIgnoreCase) || result.StartsWith("[dbo].", StringComparison.OrdinalIgnoreCase))
            {
                result = result.Substring(result.IndexOf('.') + 1);
            }
            return result.Trim('[', ']').ToLowerInvariant();
        }

        /// <summary>
        /// Splits "update ...; if @@ROWCOUNT = 0 insert ..." (SqlUpdateUtil's upsert) into the update
        /// and the insert. Returns false for any other text.
        /// </summary>
        public static bool SplitUpsert(string sql, out string update, out string insert)
        {
            update = null;
            insert = null;
            int index = sql.IndexOf("@@ROWCOUNT", StringComparison.OrdinalIgnoreCase);
            if (index < 0) return false;
            int ifIndex = sql.LastIndexOf("if", index, StringComparison.OrdinalIgnoreCase);
            if (ifIndex < 0) return false;
            string head = sql.Substring(0, ifIndex).TrimEnd();
            if (head.EndsWith(";", StringComparison.Ordinal)) head = head.Substring(0, head.Length - 1);
            string tail = sql.Substring(index + "@@ROWCOUNT".Length).TrimStart();
            if (!tail.StartsWith("=", StringComparison.Ordinal)) return false;
            tail = tail.Substring(1).TrimStart();
            if (!tail.StartsWith("0", StringComparison.Ordinal)) return false;
            update = head;
            insert = tail.Substring(1).Trim();
            return true;
        }

        internal static string FormatInvariant(object value)
        {
            return Convert.ToString(value, CultureInfo.InvariantCulture);
        }
    }
}
