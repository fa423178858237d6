// Stand-in for ADODB.Recordset, Fields and Field (Microsoft ActiveX Data Objects) over SQLite.
// Every Recordset behaves as a client-side cursor: Open reads all rows, so RecordCount is exact and the rows stay
// readable after ActiveConnection = Nothing. Field names match without regard to case; NULL reads as DBNull.
// AddNew/Update write to the one table or view named in "SELECT ... FROM t [WHERE ...] [ORDER BY ...]"
// (a view takes the write through its INSTEAD OF trigger); after Update of a new row its AutoNumber key
// is in the key field. Moving to another row or calling AddNew saves a pending edit first, as ADO does.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ADODB
{
    [ProgId("ADODB.Recordset")]
    public class Recordset
    {
        private Connection connection;
        internal List<string> Names;
        internal List<string> Types;
        private List<object[]> rows;
        private int position;
        private string table;
        private bool adding;
        private object[] original;
        private readonly SortedSet<int> changed = new SortedSet<int>();
        private readonly Fields fields;

        public Recordset()
        {
            fields = new Fields(this);
            // These defaults match ADO's, but here they change nothing: every cursor loads all
            // rows and can return to the first row with MoveFirst.
            CursorLocation = CursorLocationEnum.adUseServer;
            CursorType = CursorTypeEnum.adOpenForwardOnly;
            LockType = LockTypeEnum.adLockReadOnly;
        }

        public CursorLocationEnum CursorLocation { get; set; }
        public CursorTypeEnum CursorType { get; set; }
        public LockTypeEnum LockType { get; set; }

        public Fields Fields
        {
            get { return fields; }
        }

        [IndexerName("Item")]
        public Field this[object Index]
        {
            get { return fields[Index]; }
        }

        public ObjectStateEnum State
        {
            get { return rows != null ? ObjectStateEnum.adStateOpen : ObjectStateEnum.adStateClosed; }
        }

        // A Connection, a connection string (opens a new Connection) or Nothing (keeps the rows, disconnected).
        public object ActiveConnection
        {
            get { return connection; }
            set
            {
                string text = value as string;
                if (text != null)
                {
                    var c = new Connection();
                    c.Open(text);
                    connection = c;
                }
                else
                {
                    connection = value as Connection;
                }
            }
        }

        public void Open(object Source = null, object ActiveConnection = null, CursorTypeEnum CursorType = CursorTypeEnum.adOpenUnspecified,
                         LockTypeEnum LockType = LockTypeEnum.adLockUnspecified, int Options = -1)
        {
            if (rows != null) throw Connection.Error("Operation is not allowed when the object is open.");
            if (CursorType != CursorTypeEnum.adOpenUnspecified) this.CursorType = CursorType;
            if (LockType != LockTypeEnum.adLockUnspecified) this.LockType = LockType;
            object[] values = null;
            string sql;
            var command = Source as Command;
            if (command != null)
            {
                sql = command.CommandText;
                values = command.Parameters.Values();
                if (ActiveConnection == null || ActiveConnection is Missing) ActiveConnection = command.Connection();
            }
            else
            {
                sql = Convert.ToString(Source);
            }
            if (ActiveConnection != null && !(ActiveConnection is Missing)) this.ActiveConnection = ActiveConnection;
            if (connection == null) throw Connection.Error("The connection cannot be used to perform this operation.");
            Load(connection, sql, values);
        }

        internal void Load(Connection c, string sql, object[] values)
        {
            connection = c;
            var names = new List<string>();
            var types = new List<string>();
            var data = new List<object[]>();
            using (var cmd = c.NewCommand(sql, values))
            using (var reader = cmd.ExecuteReader())
            {
                for (int i = 0; i < reader.FieldCount; i++)
                {
                    names.Add(reader.GetName(i));
                    types.Add(reader.GetDataTypeName(i));
                }
                while (reader.Read())
                {
                    var row = new object[reader.FieldCount];
                    for (int i = 0; i < row.Length; i++) row[i] = JetSql.FromDb(reader.GetValue(i));
                    data.Add(row);
                }
            }
            Names = names;
            Types = types;
            rows = data;
            table = JetSql.SingleTable(sql);
            position = 0;
            adding = false;
            original = null;
            changed.Clear();
        }

        public void Close()
        {
            // A pending edit or new row is dropped without an error, whereas ADO raises an error
            // when a Recordset is closed while an edit is in progress.
            if (rows == null) throw Connection.Error("Operation is not allowed when the object is closed.");
            rows = null;
            Names = null;
            Types = null;
            adding = false;
            original = null;
            changed.Clear();
        }

        public bool EOF
        {
            get { return Rows.Count == 0 || position >= rows.Count; }
        }

        public bool BOF
        {
            get { return Rows.Count == 0 || position < 0; }
        }

        public int RecordCount
        {
            // ADO gives -1 for a forward-only server-side cursor, but here the count of loaded
            // rows, including rows added with AddNew, is returned.
            get { return Rows.Count; }
        }

        public void MoveNext()
        {
            SavePending();
            if (EOF) throw Connection.Error("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.");
            position++;
        }

        public void MoveFirst()
        {
            SavePending();
            position = 0;
        }

        /// <summary>
        /// AddNew and Update go ahead even when LockType is adLockReadOnly, whereas ADO refuses
        /// changes to a read-only Recordset with an error.
        /// </summary>
        public void AddNew()
        {
            SavePending();
            var row = new object[Names.Count];
            for (int i = 0; i < row.Length; i++) row[i] = DBNull.Value;
            Rows.Add(row);
            position = rows.Count - 1;
            adding = true;
        }

        /// <summary>
        /// Unlike ADO's Update, this takes no Fields or Values arguments.
        /// </summary>
        public void Update()
        {
            if (Rows == null || (!adding && changed.Count == 0)) return;
            if (connection == null) throw Connection.Error("The connection cannot be used to perform this operation.");
            if (table == null) throw Connection.Error("Current Recordset does not support updating.");
            object[] row = rows[position];
            var values = new List<object>();
            var names = new List<string>();
            foreach (int i in changed)
            {
                names.Add("[" + Names[i] + "]");
                values.Add(row[i]);
            }
            int key = KeyColumn();
            if (adding)
            {
                string sql = names.Count == 0
                    ? "INSERT INTO [" + table + "] DEFAULT VALUES"
                    : "INSERT INTO [" + table + "] (" + string.Join(", ", names) + ") VALUES (" + string.Join(", ", names.ConvertAll(n => "?")) + ")";
                using (var cmd = connection.NewCommand(sql, values.ToArray())) cmd.ExecuteNonQuery();
                if (key >= 0 && row[key] is DBNull)
                {
                    using (var cmd = connection.NewCommand("SELECT last_insert_rowid()", null))
                        row[key] = JetSql.FromDb(cmd.ExecuteScalar());
                }
            }
            else
            {
                if (key < 0) throw Connection.Error("Insufficient key column information for updating or refreshing.");
                values.Add((original ?? row)[key]);
                string sql = "UPDATE [" + table + "] SET " + string.Join(", ", names.ConvertAll(n => n + " = ?")) + " WHERE [" + Names[key] + "] = ?";
                using (var cmd = connection.NewCommand(sql, values.ToArray())) cmd.ExecuteNonQuery();
            }
            adding = false;
            original = null;
            changed.Clear();
        }

        private void SavePending()
        {
            if (adding || changed.Count > 0) Update();
        }

        private List<object[]> Rows
        {
            get
            {
                if (rows == null) throw Connection.Error("Operation is not allowed when the object is closed.");
                return rows;
            }
        }

        // The table's primary key column in this recordset; for a view the column named id.
        private int KeyColumn()
        {
            string keyName = null;
            using (var cmd = connection.NewCommand("SELECT name FROM pragma_table_info(?) WHERE pk > 0", new object[] { table }))
                keyName = cmd.ExecuteScalar() as string;
            int index = IndexOf(keyName ?? "id");
            return index;
        }

        internal int IndexOf(string name)
        {
            for (int i = 0; i < Names.Count; i++)
                if (string.Equals(Names[i], name, StringComparison.OrdinalIgnoreCase)) return i;
            return -1;
        }

        internal object GetValue(int column)
        {
            if (EOF || BOF) throw Connection.Error("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.");
            return rows[position][column];
        }

        internal void SetValue(int column, object value)
        {
            if (EOF || BOF) throw Connection.Error("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.");
            object[] row = rows[position];
            if (!adding && original == null) original = (object[])row.Clone();
            row[column] = JetSql.ForColumn(Types[column], value);
            changed.Add(column);
        }
    }

    public class Fields : IEnumerable
    {
        private readonly Recordset recordset;

        internal Fields(Recordset recordset)
        {
            this.recordset = recordset;
        }

        public int Count
        {
            get { return recordset.Names == null ? 0 : recordset.Names.Count; }
        }

        // By name (without regard to case) or by ordinal.
        [IndexerName("Item")]
        public Field this[object Index]
        {
            get
            {
                if (recordset.Names == null) throw Connection.Error("Operation is not allowed when the object is closed.");
                int i;
                string name = Index as string;
                if (name != null) i = recordset.IndexOf(name);
                else i = Convert.ToInt32(Index);
                if (i < 0 || i >= recordset.Names.Count)
                    throw Connection.Error("Item cannot be found in the collection corresponding to the requested name or ordinal.");
                return new Field(recordset, i);
            }
        }

        public IEnumerator GetEnumerator()
        {
            for (int i = 0; i < Count; i++) yield return new Field(recordset, i);
        }
    }

    public class Field
    {
        private readonly Recordset recordset;
        private readonly int column;

        internal Field(Recordset recordset, int column)
        {
            this.recordset = recordset;
            this.column = column;
        }

        public string Name
        {
            get { return recordset.Names[column]; }
        }

        public object Value
        {
            get { return recordset.GetValue(column); }
            set { recordset.SetValue(column, value); }
        }
    }
}
