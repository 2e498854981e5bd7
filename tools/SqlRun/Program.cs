// Install step: runs each T-SQL file given (batches split on GO lines) on a server, as sqlcmd -i does.
// Usage: SqlRun "<connection string>" file.sql [file.sql ...]
using System;
using System.Data.SqlClient;
using System.IO;
using System.Text.RegularExpressions;

using var con = new SqlConnection(args[0]);
con.Open();
for (int i = 1; i < args.Length; i++)
{
    foreach (var batch in Regex.Split(File.ReadAllText(args[i]), @"^\s*GO\s*$", RegexOptions.Multiline | RegexOptions.IgnoreCase))
    {
        if (batch.Trim().Length == 0) continue;
        try { new SqlCommand(batch, con) { CommandTimeout = 0 }.ExecuteNonQuery(); }
        catch (SqlException ex) { Console.Error.WriteLine($"{args[i]}: {ex.Message}\n{batch}"); Environment.Exit(1); }
    }
}
