// ActiveReports stand-in: the report designer's OLE DB data source
// (DataDynamics.ActiveReports.DataSources.OleDBDataSource) and the plain text of RTF for the
// RichTextBox control.
using System;
using System.Data;
using System.Linq;
using System.Text;

namespace DataDynamics.ActiveReports.DataSources
{
    /// <summary>A connection string and a query; the records are read when the report runs.</summary>
    public class OleDBDataSource
    {
        public string ConnectionString { get; set; } = "";
        public string SQL { get; set; } = "";

        /// <summary>
        /// Opens an OleDbConnection: the program's own System.Data.OleDb.OleDbConnection when it declares
        /// one (the Jet stand-in linked into the program), else the framework's.
        /// </summary>
        internal static IDbConnection OpenConnection(string connectionString)
        {
            Type t = AppDomain.CurrentDomain.GetAssemblies()
                .Where(a => a.GetName().Name != "System.Data")
                .Select(a => a.GetType("System.Data.OleDb.OleDbConnection", false))
                .FirstOrDefault(x => x != null)
                ?? typeof(System.Data.OleDb.OleDbConnection);
            var cn = (IDbConnection)Activator.CreateInstance(t);
            cn.ConnectionString = connectionString;
            cn.Open();
            return cn;
        }
    }
}

namespace DataDynamics.ActiveReports
{
    internal static class RtfText
    {
        /// <summary>The text of an RTF document: paragraphs, tabs and characters, without fonts, colours, tables of styles and pictures.</summary>
        public static string ToPlain(string rtf)
        {
            // ActiveReports' RichTextBox prints the RTF with its own formatting. This stub keeps
            // only the characters, so the whole text comes out in the control's single font,
            // colour and alignment.
            if (string.IsNullOrEmpty(rtf)) return "";
            if (!rtf.TrimStart().StartsWith("{\\rtf", StringComparison.Ordinal)) return rtf;
            var sb = new StringBuilder();
            var skip = new System.Collections.Generic.Stack<bool>();
            bool skipping = false;
            int ucSkip = 1, pendingSkip = 0;
            // Every \'hh byte is decoded as Windows-1252. An \ansicpg word or a font charset,
            // which RTF readers use to pick the code page, changes nothing here.
            var enc = Encoding.GetEncoding(1252);
            for (int i = 0; i < rtf.Length; i++)
            {
                char ch = rtf[i];
                if (ch == '{') { skip.Push(skipping); continue; }
                if (ch == '}') { skipping = skip.Count > 0 && skip.Pop(); continue; }
                if (ch == '\\')
                {
                    if (i + 1 >= rtf.Length) break;
                    char n = rtf[i + 1];
                    if (n == '\\' || n == '{' || n == '}') { if (!skipping) sb.Append(n); i++; continue; }
                    if (n == '*') { skipping = true; i++; continue; }
                    if (n == '\'')
                    {
                        if (i + 3 < rtf.Length && !skipping)
                        {
                            if (pendingSkip > 0) pendingSkip--;
                            else sb.Append(enc.GetString(new[] { Convert.ToByte(rtf.Substring(i + 2, 2), 16) }));
                        }
                        i += 3; continue;
                    }
                    if (n == '\r' || n == '\n') { if (!skipping) sb.Append('\n'); i++; continue; }
                    int j = i + 1;
                    while (j < rtf.Length && char.IsLetter(rtf[j])) j++;
                    string word = rtf.Substring(i + 1, j - i - 1);
                    int k = j;
                    if (k < rtf.Length && (rtf[k] == '-' || char.IsDigit(rtf[k]))) { k++; while (k < rtf.Length && char.IsDigit(rtf[k])) k++; }
                    string num = rtf.Substring(j, k - j);
                    if (k < rtf.Length && rtf[k] == ' ') k++;
                    i = k - 1;
                    if (word.Length == 0) { if (!skipping && n == '~') sb.Append(' '); continue; }
                    switch (word)
                    {
                        case "fonttbl": case "colortbl": case "stylesheet": case "info": case "pict": case "header": case "footer":
                        case "listtable": case "listoverridetable": case "rsidtbl": case "generator": case "xmlnstbl": case "themedata":
                            skipping = true; break;
                        case "par": case "line": case "row": if (!skipping) sb.Append('\n'); break;
                        case "tab": case "cell": if (!skipping) sb.Append('\t'); break;
                        case "uc": int.TryParse(num, out ucSkip); break;
                        case "u":
                            if (!skipping && int.TryParse(num, out int code)) { sb.Append((char)(code < 0 ? code + 65536 : code)); pendingSkip = ucSkip; }
                            break;
                    }
                    continue;
                }
                if (ch == '\r' || ch == '\n') continue;
                if (skipping) continue;
                if (pendingSkip > 0) { pendingSkip--; continue; }
                sb.Append(ch);
            }
            return sb.ToString().TrimEnd('\n');
        }
    }
}
