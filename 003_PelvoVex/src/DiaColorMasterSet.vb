''' <summary>
''' Edits one master set row and stores a reference spectrum for a stone, both in the Access
''' database at the path in DiaColorDatabase. The save handler loads the MS row whose ID is in the
''' text box, copies the form's name, trim and normalize limits and two flags into it, and writes it
''' back. It then closes and reopens the DiaColorMasterSets form so its list shows the change, and
''' closes itself. The import handler replaces every MSData row of the stone selected in
''' MasterStoneList with the points of the PrimarySpectrum plot on the Scan form's graph.
''' </summary>
Public Class DiaColorMasterSet

    'Save changes to database
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim MasterSetRecordset As New ADODB.Recordset
        Dim SQLString As String

        'Connect to database
        Dim Connection As New ADODB.Connection
        Connection.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & DiaColorDatabase & ";" & _
                             "OLE DB Services=-1;Persist Security Info=False;"
        Connection.Open()

        ' A client-side keyset cursor with pessimistic locking lets the row be edited and written
        ' back through Update.
        MasterSetRecordset.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        MasterSetRecordset.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        MasterSetRecordset.LockType = ADODB.LockTypeEnum.adLockPessimistic

        ' CInt raises an exception for non-numeric text, so no query runs then.
        SQLString = "SELECT * FROM MS WHERE ID = " & CInt(txtMasterSetID.Text)

        'Open recordset
        MasterSetRecordset.Open(SQLString, Connection)

        'Save changes
        MasterSetRecordset.Fields("SetName").Value = txtMasterSetName.Text
        MasterSetRecordset.Fields("DefaultTrimMin").Value = NumericUpDownTrimMin.Value
        MasterSetRecordset.Fields("DefaultTrimMax").Value = NumericUpDownTrimMax.Value
        MasterSetRecordset.Fields("DefaultNormalizeMin").Value = NumericUpDownNormMin.Value
        MasterSetRecordset.Fields("DefaultNormalizeMax").Value = NumericUpDownNormMax.Value

        ' The Active column stores the state of the Visible check box.
        If CheckBoxVisible.Checked = True Then
            MasterSetRecordset.Fields("Active").Value = True
        Else
            MasterSetRecordset.Fields("Active").Value = False
        End If

        If CheckBoxSavGol.Checked = True Then
            MasterSetRecordset.Fields("UseSavGol").Value = True
        Else
            MasterSetRecordset.Fields("UseSavGol").Value = False
        End If

        MasterSetRecordset.Update()

        MasterSetRecordset.Close()

        'Refresh Master Set list of the parent form
        My.Forms.DiaColorMasterSets.Close()
        System.Threading.Thread.Sleep(1000)
        My.Forms.DiaColorMasterSets.Show()
        My.Forms.DiaColorMasterSets.TopMost = True

        ' The list is reloaded only after the form is shown again, so the saved values appear in
        ' it.
        My.Forms.DiaColorMasterSets.RefreshMasterSetList()

        ' The connection stays open until the parent form has been refreshed.
        Connection.Close()

        Me.Close()
    End Sub

    'Close form
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Brings the master set list back to the front before this form closes.
        My.Forms.DiaColorMasterSets.TopMost = True
        Me.Close()
    End Sub

    Private Sub DiaColorMasterSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor

        ' The stone ID comes from the first column of the selected row.
        Dim StoneIDInt As Integer = MasterStoneList.CurrentRow.Cells(0).Value
        Dim XValue, YValue

        Dim DataBaseConnection As New ADODB.Connection
        Dim DatabaseCommand As New ADODB.Command
        Dim DataBaseRecordset As New ADODB.Recordset
        Dim SQLString As String
        Dim i As Integer

        'Connect to DiaColor database        
        DataBaseConnection.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & DiaColorDatabase & ";" & _
                             "OLE DB Services=-1;Persist Security Info=False;"
        DataBaseConnection.Open()

        'Prepare command object
        DatabaseCommand.ActiveConnection = DataBaseConnection

        'Prepare recordset objects
        DataBaseRecordset.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        DataBaseRecordset.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        ' This recordset is set up but never opened, and all writes go through the command object.
        DataBaseRecordset.LockType = ADODB.LockTypeEnum.adLockReadOnly

        'Delete any references to this stone from the MSData table
        DatabaseCommand.CommandText = "DELETE FROM MSData WHERE MSStonesID=" & StoneIDInt
        ' Deleting first makes an import replace the stone's earlier spectrum rather than add to
        ' it.
        DatabaseCommand.Execute()

        'Import spectrum and save it to MSData table
        YValue = My.Forms.Scan.ScatterGraph1.Plots.Item(PrimarySpectrum).GetYData()
        XValue = My.Forms.Scan.ScatterGraph1.Plots.Item(PrimarySpectrum).GetXData()

        ' The bounds come from YValue, so each Y point is paired with the X value at the same
        ' index, for example three points give i = 0, 1, 2 and three inserts.
        For i = 0 To UBound(YValue)
            ' The "R" format with the invariant culture writes the full value with a period
            ' decimal separator, so 0.5 stays 0.5 and never becomes 0,5, which would add a field
            ' to the VALUES list.
            DatabaseCommand.CommandText = "INSERT INTO MSData (MSStonesID,Wavelength,Abs) VALUES (" & StoneIDInt & "," & CDbl(XValue(i)).ToString("R", Globalization.CultureInfo.InvariantCulture) & "," & CDbl(YValue(i)).ToString("R", Globalization.CultureInfo.InvariantCulture) & ")"
            DatabaseCommand.Execute()
        Next

        DataBaseConnection.Close()

        Me.Cursor = Cursors.Default

    End Sub

End Class
