''' <summary>
''' Lists the rows of the MS table in a grid and lets the user create, edit or delete them. Each
''' handler opens its own ACE OLE DB connection to the file in DiaColorDatabase and closes it before
''' it returns. Edit and new copy one MS row into the fields of the DiaColorMasterSet form, and edit
''' also fills that form's stone grid from MSStones. Delete removes rows child-first, from MSData
''' through MSStones to MS, and then reloads the grid. Closing this form makes DiaColor reload its
''' selector and data, whether the close comes from Button6 or from the window itself.
''' </summary>
Public Class DiaColorMasterSets

    ''' <summary>
    ''' Rebuilds the grid in ShowOrder order. Clearing it first stops repeated calls, on load and
    ''' after a delete, from duplicating rows. Column 0 receives the ID, which edit and delete later
    ''' read back as the key.
    ''' </summary>
    Sub RefreshMasterSetList()
        MasterSetListGrid.Rows.Clear()

        Dim cn As ADODB.Connection
        Dim rs As ADODB.Recordset
        Dim SQL, tmpActive As String

        cn = New ADODB.Connection
        cn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & DiaColorDatabase & ";OLE DB Services=-1;Persist Security Info=False;"
        cn.Open()
        rs = New ADODB.Recordset
        ' Client-side, read-only cursor, because the rows are only read and walked through once.
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        rs.LockType = ADODB.LockTypeEnum.adLockReadOnly
        SQL = "SELECT * FROM MS ORDER BY ShowOrder"
        rs.Open(SQL, cn)

        While rs.EOF = False
            ' Active is shown as text: True becomes "Yes" and every other value becomes "No".
            If rs.Fields("Active").Value = True Then
                tmpActive = "Yes"
            Else
                tmpActive = "No"
            End If
            MasterSetListGrid.Rows.Add(rs.Fields("ID").Value, rs.Fields("SetName").Value, tmpActive)
            rs.MoveNext()
        End While
        rs.Close()
        cn.Close()
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        ' Brings DiaColor to the front before refreshing it. Close then raises FormClosing, which
        ' refreshes DiaColor a second time.
        DiaColor.TopMost = True
        DiaColor.RefreshMasterSetSelector()
        DiaColor.RefreshMasterSetData()
        Close()
    End Sub

    Private Sub DiaColorMasterSets_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        RefreshMasterSetList()
    End Sub

    Private Sub MasterSetList_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub MasterSetListGrid_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles MasterSetListGrid.SelectionChanged
        ' Any selection change enables all four row actions, and nothing here disables them again.
        ' That is why edit and delete check for a current row themselves.
        btnEdit.Enabled = True
        btnUp.Enabled = True
        btnDown.Enabled = True
        btnDelete.Enabled = True
    End Sub

    Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click

        ' With no current row there is no ID to read from column 0.
        If MasterSetListGrid.CurrentRow Is Nothing Then
            Return
        End If

        ' Drops always-on-top so the DiaColorMasterSet form shown next is not hidden behind this
        ' one.
        TopMost = False

        Dim tmpID As Integer
        ' Cell 0 holds the ID that RefreshMasterSetList wrote.
        tmpID = CInt(MasterSetListGrid.CurrentRow.Cells(0).Value)

        ' The form is shown before its fields are filled, so the values below appear on a form
        ' that is already visible.
        DiaColorMasterSet.Show()
        Dim cn As ADODB.Connection
        Dim rs As ADODB.Recordset
        Dim SQL As String

        cn = New ADODB.Connection
        cn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & DiaColorDatabase & ";OLE DB Services=-1;Persist Security Info=False;"
        cn.Open()
        rs = New ADODB.Recordset
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        rs.LockType = ADODB.LockTypeEnum.adLockReadOnly
        SQL = "SELECT * FROM MS WHERE ID = " & tmpID
        rs.Open(SQL, cn)

        ' The first record is read straight away with no EOF check, so the query must have found
        ' the row.
        DiaColorMasterSet.txtMasterSetID.Text = rs.Fields("ID").Value
        DiaColorMasterSet.txtMasterSetName.Text = rs.Fields("SetName").Value

        ' NumericUpDown.Value throws if a value lies outside the control's Minimum and Maximum, so
        ' the stored defaults must fall within those ranges.
        DiaColorMasterSet.NumericUpDownTrimMin.Value = rs.Fields("DefaultTrimMin").Value
        DiaColorMasterSet.NumericUpDownTrimMax.Value = rs.Fields("DefaultTrimMax").Value
        DiaColorMasterSet.NumericUpDownNormMin.Value = rs.Fields("DefaultNormalizeMin").Value
        DiaColorMasterSet.NumericUpDownNormMax.Value = rs.Fields("DefaultNormalizeMax").Value

        If rs.Fields("Active").Value = True Then
            DiaColorMasterSet.CheckBoxVisible.Checked = True
        Else
            DiaColorMasterSet.CheckBoxVisible.Checked = False
        End If

        If rs.Fields("UseSavGol").Value = True Then
            DiaColorMasterSet.CheckBoxSavGol.Checked = True
        Else
            DiaColorMasterSet.CheckBoxSavGol.Checked = False
        End If

        rs.Close()

        ' Uses the ID just written to the text box, which holds the same value as tmpID. Stones
        ' are listed in ShowOrder order with their ID in the first column.
        SQL = "SELECT * FROM MSStones WHERE SetID = " & DiaColorMasterSet.txtMasterSetID.Text & " ORDER BY ShowOrder"
        rs.Open(SQL, cn)
        ' Cleared so stones from a set edited earlier do not remain.
        DiaColorMasterSet.MasterStoneList.Rows.Clear()
        While rs.EOF = False
            DiaColorMasterSet.MasterStoneList.Rows.Add(rs.Fields("ID").Value, rs.Fields("Stone").Value, rs.Fields("Position").Value, rs.Fields("Weight").Value)
            rs.MoveNext()
        End While
        rs.Close()

        cn.Close()
    End Sub

    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.Click

        TopMost = False

        Dim cn As ADODB.Connection
        Dim rs As ADODB.Recordset
        Dim SQL As String
        Dim tmpID As Integer


        cn = New ADODB.Connection
        cn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & DiaColorDatabase & ";OLE DB Services=-1;Persist Security Info=False;"
        cn.Open()
        rs = New ADODB.Recordset
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        ' Pessimistic locking, because this recordset is written through AddNew and Update, unlike
        ' the read-only recordsets elsewhere.
        rs.LockType = ADODB.LockTypeEnum.adLockPessimistic

        SQL = "SELECT * FROM MS"
        rs.Open(SQL, cn)
        rs.AddNew()
        rs.Fields("SetName").Value = "New Masters Set"
        rs.Update()
        ' After Update, the ID the database assigned to the new row is read from the same
        ' recordset. Only SetName was set, so every other column holds whatever the table
        ' supplies.
        tmpID = rs.Fields("ID").Value
        rs.Close()

        DiaColorMasterSet.Show()
        ' Reopens the new row by its ID to load the values the database filled in for the columns
        ' not set above.
        SQL = "SELECT * FROM MS WHERE ID = " & tmpID
        rs.Open(SQL, cn)

        DiaColorMasterSet.txtMasterSetID.Text = rs.Fields("ID").Value
        DiaColorMasterSet.txtMasterSetName.Text = rs.Fields("SetName").Value

        DiaColorMasterSet.NumericUpDownTrimMin.Value = rs.Fields("DefaultTrimMin").Value
        DiaColorMasterSet.NumericUpDownTrimMax.Value = rs.Fields("DefaultTrimMax").Value
        DiaColorMasterSet.NumericUpDownNormMin.Value = rs.Fields("DefaultNormalizeMin").Value
        DiaColorMasterSet.NumericUpDownNormMax.Value = rs.Fields("DefaultNormalizeMax").Value

        If rs.Fields("Active").Value = True Then
            DiaColorMasterSet.CheckBoxVisible.Checked = True
        Else
            DiaColorMasterSet.CheckBoxVisible.Checked = False
        End If

        If rs.Fields("UseSavGol").Value = True Then
            DiaColorMasterSet.CheckBoxSavGol.Checked = True
        Else
            DiaColorMasterSet.CheckBoxSavGol.Checked = False
        End If

        rs.Close()

        cn.Close()

    End Sub

    Private Sub DiaColorMasterSets_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs on every close, so DiaColor reflects the list as it stands when this form goes
        ' away.
        DiaColor.RefreshMasterSetSelector()
        DiaColor.RefreshMasterSetData()
    End Sub

    Private Sub DiaColorMasterSets_Deactivate(sender As System.Object, e As System.EventArgs) Handles MyBase.Deactivate
    End Sub

    Private Sub MasterSetListGrid_DoubleClick(sender As System.Object, e As System.EventArgs) Handles MasterSetListGrid.DoubleClick
        ' Double-click reuses edit, including its check for a current row.
        btnEdit.PerformClick()
    End Sub

    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click

        If MasterSetListGrid.CurrentRow Is Nothing Then
            Return
        End If

        Dim tmpID As Integer
        ' The ID is read before the confirmation box, so the row chosen at that moment is the one
        ' deleted.
        tmpID = CInt(MasterSetListGrid.CurrentRow.Cells(0).Value)

        Dim response As DialogResult

        response = MessageBox.Show("Do you really want to delete this master set?", "Warning", MessageBoxButtons.YesNo)

        If response = Windows.Forms.DialogResult.Yes Then
            Dim cn As ADODB.Connection
            Dim com As ADODB.Command
            Dim rs As ADODB.Recordset
            Dim SQL As String

            cn = New ADODB.Connection
            cn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & DiaColorDatabase & ";OLE DB Services=-1;Persist Security Info=False;"
            cn.Open()
            com = New ADODB.Command
            ' One command object is reused for every DELETE by changing its CommandText.
            com.ActiveConnection = cn

            rs = New ADODB.Recordset
            rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rs.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
            rs.LockType = ADODB.LockTypeEnum.adLockReadOnly
            ' The set's stone IDs are needed first because MSData rows point to stones, not to the
            ' set. Deleting in this order leaves no data rows that refer to removed stones.
            SQL = "SELECT * FROM MSStones WHERE SetID = " & tmpID
            rs.Open(SQL, cn)

            ' sla ut alla datapunkter i master-stenarna
            While rs.EOF = False
                com.CommandText = "DELETE FROM MSData WHERE MSStonesID=" & rs.Fields("ID").Value
                com.Execute()
                rs.MoveNext()
            End While
            rs.Close()

            com.CommandText = "DELETE FROM MSStones WHERE SetID = " & tmpID
            com.Execute()

            com.CommandText = "DELETE FROM MS WHERE ID = " & tmpID
            com.Execute()

            Dim fDelay As Integer = 1000 ' milliseconds 
            ' Pauses the UI thread for one second (1000 ms) before the list is reloaded.
            System.Threading.Thread.Sleep(fDelay)

            ' Reloads the grid so the deleted set disappears. RefreshMasterSetList opens its own
            ' connection while this one is still open.
            RefreshMasterSetList()

            cn.Close()

        ElseIf response = DialogResult.No Then
            ' Answering No leaves the database untouched.
            Return
        End If

    End Sub

End Class
