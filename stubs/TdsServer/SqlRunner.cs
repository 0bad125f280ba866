// Part of the SQL Server stand-in (stubs/TdsServer): runs the statements of a T-SQL batch on SQLite.
// The Northwind file is attached as schema "dbo" beside an empty main database, so both
// [dbo].[Order Details] and [Order Details] name its tables; SQLite reads the brackets and @names itself.
using System;
using System.Collections.Generic;
using System.Data.SQLite;
using System.Text;

namespace TdsServer
{
    /// <summary>
    /// Run splits a batch into statements and runs each one on its own on a SQLite connection whose
    /// main database is in memory, with the file attached as dbo. Every parameter is bound to every
    /// statement. For each statement it yields the column names, declared and value types and all
    /// rows, or the count of changed rows.
    /// </summary>
    sealed class StatementResult
    {
        public string[] Names;          // null when the statement returns no result set
        public string[] DeclaredTypes;
        public Type[] FieldTypes;
        public List<object[]> Rows;
        public string Verb;             // first word of the statement: SELECT, INSERT, UPDATE, DELETE, ...
        public long Count;              // rows returned or changed
    }

    sealed class SqlRunner : IDisposable
    {
        readonly SQLiteConnection connection;

        public SqlRunner(string database)
        {
            connection = new SQLiteConnection("Data Source=:memory:");
            connection.Open();
            using (var attach = new SQLiteCommand("ATTACH DATABASE @file AS dbo", connection))
            {
                attach.Parameters.AddWithValue("@file", database);
                attach.ExecuteNonQuery();
            }
        }

        public IEnumerable<StatementResult> Run(string batch, IDictionary<string, object> parameters)
        {
            foreach (string text in Split(batch))
            {
                // Each statement runs as SQLite SQL, so T-SQL that SQLite does not parse, such as
                // TOP or GETDATE(), fails here where SQL Server would run it.
                using (var command = new SQLiteCommand(text, connection))
                {
                    foreach (var parameter in parameters)
                        command.Parameters.AddWithValue(parameter.Key, parameter.Value);
                    var result = new StatementResult { Verb = text.Split(new[] { ' ', '\t', '\r', '\n', '(' }, 2)[0].ToUpperInvariant() };
                    using (var reader = command.ExecuteReader())
                    {
                        if (reader.FieldCount > 0)
                        {
                            int n = reader.FieldCount;
                            result.Names = new string[n];
                            result.DeclaredTypes = new string[n];
                            result.FieldTypes = new Type[n];
                            for (int i = 0; i < n; i++)
                            {
                                result.Names[i] = reader.GetName(i);
                                result.DeclaredTypes[i] = reader.GetDataTypeName(i);
                                result.FieldTypes[i] = reader.GetFieldType(i);
                            }
                            result.Rows = new List<object[]>();
                            while (reader.Read())
                            {
                                var values = new object[n];
                                reader.GetValues(values);
                                result.Rows.Add(values);
                            }
                            result.Count = result.Rows.Count;
                        }
                        else
                        {
                            result.Count = Math.Max(0, reader.RecordsAffected);
                        }
                    }
                    yield return result;
                }
            }
        }

        // Splits a batch at the semicolons that stand outside quotes, brackets and comments.
        static IEnumerable<string> Split(string batch)
        {
            var current = new StringBuilder();
            char close = '\0';
            for (int i = 0; i < batch.Length; i++)
            {
                char c = batch[i];
                if (close != '\0')
                {
                    if (c == close) close = '\0';
                }
                else if (c == '\'' || c == '"') close = c;
                else if (c == '[') close = ']';
                else if (c == '-' && i + 1 < batch.Length && batch[i + 1] == '-') close = '\n';
                else if (c == ';')
                {
                    if (current.ToString().Trim().Length > 0) yield return current.ToString().Trim();
                    current.Clear();
                    continue;
                }
                current.Append(c);
            }
            if (current.ToString().Trim().Length > 0) yield return current.ToString().Trim();
        }

        public void Dispose()
        {
            connection.Dispose();
        }
    }
}
