''' <summary>
''' The Fill of the table adapters: runs the adapter's query through ADODB and copies each record
''' into the typed DataTable, field by field into the column of the same name (fields without such
''' a column are skipped, a Null field gives DBNull).
''' </summary>
Friend Module TableAdapterFill

    Friend Function FillFromRecordset(ByVal Connection As ADODB.Connection, ByVal Query As String, ByVal Table As DataTable, ByVal ClearBeforeFill As Boolean) As Integer
        If ClearBeforeFill Then Table.Clear()
        Dim Count As Integer = 0
        Connection.Open()
        Try
            Dim rs As New ADODB.Recordset
            rs.Open(Query, Connection, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
            Table.BeginLoadData()
            Do Until rs.EOF
                Dim Row As DataRow = Table.NewRow()
                For i As Integer = 0 To rs.Fields.Count - 1
                    Dim Column As DataColumn = Table.Columns(rs.Fields(i).Name)
                    If Column Is Nothing Then Continue For
                    Dim Value As Object = rs.Fields(i).Value
                    If Value Is Nothing OrElse TypeOf Value Is DBNull Then
                        Row(Column) = DBNull.Value
                    Else
                        Row(Column) = Convert.ChangeType(Value, Column.DataType, Globalization.CultureInfo.InvariantCulture)
                    End If
                Next
                Table.Rows.Add(Row)
                Count += 1
                rs.MoveNext()
            Loop
            Table.EndLoadData()
            Table.AcceptChanges()
            rs.Close()
        Finally
            Connection.Close()
        End Try
        Return Count
    End Function

End Module
