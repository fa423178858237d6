// Stand-in for ADODB.Command, Parameters and Parameter (Microsoft ActiveX Data Objects) over SQLite.
// CommandText runs on ActiveConnection; ? markers take the values passed to Execute, else the Parameters in order.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ADODB
{
    [ProgId("ADODB.Command")]
    public class Command
    {
        private object activeConnection;
        private readonly Parameters parameters = new Parameters();

        public string CommandText { get; set; } = "";

        // A Connection or a connection string (opens a new Connection).
        public object ActiveConnection
        {
            get { return activeConnection; }
            set
            {
                string text = value as string;
                if (text != null)
                {
                    var c = new Connection();
                    c.Open(text);
                    activeConnection = c;
                }
                else
                {
                    activeConnection = value as Connection;
                }
            }
        }

        public Parameters Parameters
        {
            get { return parameters; }
        }

        public Parameter CreateParameter(string Name = "", DataTypeEnum Type = DataTypeEnum.adEmpty,
                                         ParameterDirectionEnum Direction = ParameterDirectionEnum.adParamInput, int Size = 0, object Value = null)
        {
            return new Parameter { Name = Name, Type = Type, Direction = Direction, Size = Size, Value = Value };
        }

        /// <summary>
        /// RecordsAffected and Options are ignored, so unlike ADO no count of affected rows is
        /// passed back, and a statement other than SELECT returns Nothing where ADO returns a
        /// closed Recordset.
        /// </summary>
        public Recordset Execute(object RecordsAffected = null, object Parameters = null, int Options = -1)
        {
            object[] values = Parameters as object[] ?? parameters.Values();
            return Connection().Run(CommandText, values);
        }

        internal Connection Connection()
        {
            var c = activeConnection as Connection;
            if (c == null) throw ADODB.Connection.Error("The connection cannot be used to perform this operation.");
            return c;
        }
    }

    public class Parameters
    {
        private readonly List<Parameter> items = new List<Parameter>();

        public int Count
        {
            get { return items.Count; }
        }

        [IndexerName("Item")]
        public Parameter this[object Index]
        {
            // An ordinal out of range fails with the list's ArgumentOutOfRangeException, not with
            // the COMException for a missing item that ADO raises.
            get { return items[IndexOf(Index)]; }
        }

        public void Append(object Object)
        {
            items.Add((Parameter)Object);
        }

        public void Delete(object Index)
        {
            items.RemoveAt(IndexOf(Index));
        }

        private int IndexOf(object index)
        {
            string name = index as string;
            if (name == null) return Convert.ToInt32(index);
            int i = items.FindIndex(p => string.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase));
            if (i < 0) throw ADODB.Connection.Error("Item cannot be found in the collection corresponding to the requested name or ordinal.");
            return i;
        }

        internal object[] Values()
        {
            return items.ConvertAll(p => p.Converted()).ToArray();
        }
    }

    public class Parameter
    {
        public string Name { get; set; }
        public DataTypeEnum Type { get; set; }
        public ParameterDirectionEnum Direction { get; set; }
        public int Size { get; set; }
        public object Value { get; set; }

        // The value in the parameter's declared type.
        internal object Converted()
        {
            if (Value == null || Value is DBNull) return DBNull.Value;
            if (Type == DataTypeEnum.adInteger) return Convert.ToInt32(Value, CultureInfo.CurrentCulture);
            if (Type == DataTypeEnum.adDouble) return Convert.ToDouble(Value, CultureInfo.CurrentCulture);
            return Value;
        }
    }
}
