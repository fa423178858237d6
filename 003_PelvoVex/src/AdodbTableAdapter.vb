''' <summary>
''' What the table adapters share: the connection (to the library named by My.Settings.QuavaLiaDB1) and a
''' Fill that runs the adapter's query through ADODB (Mono has no OleDb provider) and copies each record
''' into the typed DataTable, field by field into the column of the same name (fields without such a column
''' are skipped, a Null field gives DBNull).
''' </summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Public MustInherit Class AdodbTableAdapter
    Inherits Global.System.ComponentModel.Component

    Private _connection As ADODB.Connection

    Private _clearBeforeFill As Boolean = True

    Friend ReadOnly Property Connection() As ADODB.Connection
        Get
            If (Me._connection Is Nothing) Then
                Me._connection = New ADODB.Connection
                Me._connection.ConnectionString = Global.PelvoVex.My.MySettings.Default.QuavaLiaDB1
            End If
            Return Me._connection
        End Get
    End Property

    Public Property ClearBeforeFill() As Boolean
        Get
            Return Me._clearBeforeFill
        End Get
        Set(value As Boolean)
            Me._clearBeforeFill = value
        End Set
    End Property

    Protected Function FillFromQuery(ByVal Query As String, ByVal Table As DataTable) As Integer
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
                    If Column IsNot Nothing Then
                        Dim Value As Object = rs.Fields(i).Value
                        If Value Is Nothing OrElse TypeOf Value Is DBNull Then
                            Row(Column) = DBNull.Value
                        Else
                            Row(Column) = Convert.ChangeType(Value, Column.DataType, Globalization.CultureInfo.InvariantCulture)
                        End If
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

End Class
