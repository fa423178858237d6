// Stand-in for ADODB.Connection (Microsoft ActiveX Data Objects) over SQLite (Mono.Data.Sqlite on libsqlite3).
// The program's Access files are SQLite files under the same names. Of an ACE connection string
// ("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=<file>;...") only Data Source counts: the file must exist
// (as given, else with '\' read as '/', else matched without regard to case, as Windows does), like ACE.
using System;
using System.IO;
using System.Runtime.InteropServices;
using Mono.Data.Sqlite;

namespace ADODB
{
    [ProgId("ADODB.Connection")]
    public class Connection
    {
        private string connectionString = "";
        internal SqliteConnection Db;

        public string ConnectionString
        {
            get { return connectionString; }
            set { connectionString = value ?? ""; }
        }

        public ObjectStateEnum State
        {
            get { return Db != null ? ObjectStateEnum.adStateOpen : ObjectStateEnum.adStateClosed; }
        }

        /// <summary>
        /// UserID, Password and Options are ignored, whereas ADO passes the user and password to
        /// the provider.
        /// </summary>
        public void Open(string ConnectionString = "", string UserID = "", string Password = "", int Options = -1)
        {
            if (Db != null) throw Error("Operation is not allowed when the object is open.");
            if (!string.IsNullOrEmpty(ConnectionString)) this.ConnectionString = ConnectionString;
            var builder = new SqliteConnectionStringBuilder();
            builder.DataSource = FindFile(DataSource(connectionString));
            builder.FailIfMissing = true;
            builder.DefaultTimeout = 30;
            var db = new SqliteConnection(builder.ToString());
            try
            {
                db.Open();
                using (var probe = db.CreateCommand())
                {
                    // Fails on a file that is not a database, as ACE does.
                    probe.CommandText = "PRAGMA schema_version";
                    probe.ExecuteScalar();
                }
            }
            catch (Exception ex)
            {
                db.Dispose();
                throw Error(ex.Message);
            }
            Db = db;
        }

        public void Close()
        {
            if (Db == null) throw Error("Operation is not allowed when the object is closed.");
            Db.Dispose();
            Db = null;
        }

        public Recordset Execute(string CommandText, object RecordsAffected = null, int Options = -1)
        {
            // RecordsAffected and Options are ignored, so unlike ADO no count of affected rows
            // comes back.
            return Run(CommandText, null);
        }

        // Runs one statement; a SELECT gives an open client-side Recordset, anything else Nothing.
        internal Recordset Run(string sql, object[] values)
        {
            if (Db == null) throw Error("Operation is not allowed when the object is closed.");
            if (JetSql.IsSelect(sql))
            {
                var rs = new Recordset();
                rs.Load(this, sql, values);
                return rs;
            }
            using (var cmd = NewCommand(sql, values)) cmd.ExecuteNonQuery();
            return null;
        }

        internal SqliteCommand NewCommand(string sql, object[] values)
        {
            if (Db == null) throw Error("Operation is not allowed when the object is closed.");
            var cmd = Db.CreateCommand();
            cmd.CommandText = JetSql.Translate(sql);
            if (values != null)
            {
                foreach (object v in values)
                {
                    var p = cmd.CreateParameter();
                    p.Value = JetSql.ToDb(v);
                    cmd.Parameters.Add(p);
                }
            }
            return cmd;
        }

        internal static COMException Error(string message)
        {
            // Every error carries this one HRESULT, whereas ADO raises a distinct number for each
            // error, so code that tests Err.Number sees the same value for all of them.
            return new COMException(message, unchecked((int)0x80004005));
        }

        private static string DataSource(string connection)
        {
            foreach (string part in connection.Split(';'))
            {
                int eq = part.IndexOf('=');
                if (eq > 0 && string.Equals(part.Substring(0, eq).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase))
                    return part.Substring(eq + 1).Trim().Trim('"');
            }
            return "";
        }

        private static string FindFile(string path)
        {
            if (path.Length > 0)
            {
                if (File.Exists(path)) return path;
                string slashed = path.Replace('\\', '/');
                if (File.Exists(slashed)) return slashed;
                string found = slashed.StartsWith("/") ? "/" : ".";
                foreach (string name in slashed.Split(new[] { '/' }, StringSplitOptions.RemoveEmptyEntries))
                {
                    string next = Path.Combine(found, name);
                    if (!File.Exists(next) && !Directory.Exists(next))
                    {
                        next = null;
                        if (Directory.Exists(found))
                            foreach (string entry in Directory.GetFileSystemEntries(found))
                                if (string.Equals(Path.GetFileName(entry), name, StringComparison.OrdinalIgnoreCase)) { next = entry; break; }
                        if (next == null) break;
                    }
                    found = next;
                }
                if (found != null && File.Exists(found)) return found;
            }
            throw Error("Could not find file '" + path + "'.");
        }
    }
}
