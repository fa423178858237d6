' Handles the library manager form's controls for adding an item, closing, and tracking unsaved
' edits. Button1 inserts a placeholder row into RamanSpectras, reads back its id, rebuilds the
' grid, selects and scrolls to that row, and opens it with OpenLibData. The row's DBID and Type
' depend on SoftwareMode: in Raman mode they follow the filter combo's index; in FTIR and UVN
' modes the DBID is looked up by the filter text in the DBID table under group 100 or 1000. The
' edit handlers set CheckBoxDirty, and Button2 checks that flag before closing.
Partial Public Class ManagLibRaman
    Inherits System.Windows.Forms.Form

    'dbid 0 sd
    'dbid 1 raman
    'dbid 100 Ftir
    'dbid 1000 uvn

    '' Declarations

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Reset to the default cursor at the end, after whichever mode branch ran.
        Me.Cursor = Cursors.WaitCursor

        ' A client-side keyset recordset with optimistic locking allows AddNew and Update to
        ' insert a row and then read its fields back.
        Dim rs As New ADODB.Recordset
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        rs.LockType = ADODB.LockTypeEnum.adLockOptimistic


        ' Only "Ram", "FTIR" and "UVN" insert anything; any other mode just toggles the cursor.
        If SoftwareMode = "Ram" Then

            Dim nextsname As String

            rs.Open("SELECT * FROM RamanSpectras", cn)
            rs.AddNew()
            ' Index 0 gives DBID 0 and Type 1 with no species. Indexes 1 and 2 give DBID 1 or 2,
            ' Type 20 and Species "Diamond". Any other index leaves these fields unset.
            If ComboBoxFilter.SelectedIndex = 0 Then

                rs.Fields("DBID").Value = 0
                rs.Fields("Gem").Value = "New"
                rs.Fields("Type").Value = 1


            End If
            If ComboBoxFilter.SelectedIndex = 1 Then

                rs.Fields("DBID").Value = 1
                rs.Fields("Gem").Value = "New"
                rs.Fields("Type").Value = 20
                rs.Fields("Species").Value = "Diamond"


            End If
            If ComboBoxFilter.SelectedIndex = 2 Then

                rs.Fields("DBID").Value = 2
                rs.Fields("Gem").Value = "New"
                rs.Fields("Type").Value = 20
                rs.Fields("Species").Value = "Diamond"
            End If
            rs.Update()
            ' The id of the inserted row is read after Update and used later to find the row in
            ' the grid and to open it.
            nextsname = rs.Fields("id").Value
            rs.Close()
            rs = Nothing
            ' Pauses 800 ms before the grid is reloaded.
            System.Threading.Thread.Sleep(800)

            ' The new row has not been edited yet, so it starts with the dirty flag cleared.
            CheckBoxDirty.Checked = False


            ' GridRefreshLock stays true while the grid is cleared, refilled and the matching row
            ' is selected, and is cleared before scrolling.
            GridRefreshLock = True
            DataGridView1.Rows.Clear()
            populateGrid()
            For Each dg As DataGridViewRow In DataGridView1.Rows
                ' Compares each row's first-column text with the new id and selects the row that
                ' matches.
                If dg.Cells(0).Value.ToString = nextsname Then
                    DataGridView1.Rows(dg.Index).Selected = True

                End If
            Next
            GridRefreshLock = False
            ' Relies on the loop having selected a row; if none is selected, SelectedRows(0)
            ' raises an exception.
            DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.SelectedRows(0).Index
            OpenLibData(nextsname)
        End If
        If SoftwareMode = "FTIR" Then

            Dim rs2 As New ADODB.Recordset
            rs2.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rs2.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
            rs2.LockType = ADODB.LockTypeEnum.adLockReadOnly
            Dim query As String
            query = ""
            Dim newDbid As Integer
            Dim nextsname As String

            ''  get new id  ''

            query = "SELECT * FROM DBID WHERE [Group]=100 AND DBIDName = " & "'" & Replace(ComboBoxFilter.Text, "'", "''") & "'"

            rs2.Open(query, cn)
            If rs2.RecordCount > 0 Then
                newDbid = rs2.Fields("dbid").Value
            Else
                ' If no name matches, the DBID falls back to 100.
                newDbid = 100
            End If
            rs2.Close()

            rs.Open("SELECT * FROM RamanSpectras", cn)
            rs.AddNew()
            rs.Fields("DBID").Value = newDbid
            ' FTIR and UVN items start with Type 99 and the placeholder gem name "New library
            ' item".
            rs.Fields("Type").Value = 99
            rs.Fields("Gem").Value = "New library item"
            rs.Update()
            nextsname = rs.Fields("id").Value
            rs.Close()
            rs = Nothing
            System.Threading.Thread.Sleep(800)

            CheckBoxDirty.Checked = False


            GridRefreshLock = True
            DataGridView1.Rows.Clear()
            populateGrid()
            For Each dg As DataGridViewRow In DataGridView1.Rows
                If dg.Cells(0).Value.ToString = nextsname Then
                    DataGridView1.Rows(dg.Index).Selected = True

                End If
            Next
            GridRefreshLock = False
            DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.SelectedRows(0).Index
            OpenLibData(nextsname)
        End If

        If SoftwareMode = "UVN" Then

            Dim rs2 As New ADODB.Recordset
            rs2.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rs2.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
            rs2.LockType = ADODB.LockTypeEnum.adLockReadOnly
            Dim query As String
            query = ""
            Dim newDbid As Integer
            Dim nextsname As String

            ''  get new id  ''

            query = "SELECT * FROM DBID WHERE [Group]=1000 AND DBIDName = " & "'" & Replace(ComboBoxFilter.Text, "'", "''") & "'"

            rs2.Open(query, cn)
            If rs2.RecordCount > 0 Then
                newDbid = rs2.Fields("dbid").Value
            Else
                newDbid = 1001
            End If
            rs2.Close()

            rs.Open("SELECT * FROM RamanSpectras", cn)
            rs.AddNew()
            rs.Fields("DBID").Value = newDbid
            rs.Fields("Type").Value = 99
            rs.Fields("Gem").Value = "New library item"
            rs.Update()
            nextsname = rs.Fields("id").Value
            rs.Close()
            rs = Nothing
            System.Threading.Thread.Sleep(800)

            CheckBoxDirty.Checked = False


            GridRefreshLock = True
            DataGridView1.Rows.Clear()
            populateGrid()
            For Each dg As DataGridViewRow In DataGridView1.Rows
                If dg.Cells(0).Value.ToString = nextsname Then
                    DataGridView1.Rows(dg.Index).Selected = True

                End If
            Next
            GridRefreshLock = False
            DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.SelectedRows(0).Index
            ' Unlike the other branches, this one passes the current row's first cell to
            ' SelChanged before opening the item.
            SelChanged(DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value)
            OpenLibData(nextsname)




        End If
        Me.Cursor = Cursors.Default

    End Sub



    ''' <summary>
    ''' Changing the group marks the current item as having unsaved changes.
    ''' </summary>
    Private Sub ComboBoxGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxGroup.SelectedIndexChanged
        CheckBoxDirty.Checked = True
    End Sub

    Private Sub TextBoxRamSize_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxRamSize.TextChanged
        CheckBoxDirty.Checked = True
    End Sub
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Asks for confirmation only when there are unsaved changes; answering No keeps the form
        ' open.
        If CheckBoxDirty.Checked Then
            Dim result1 As DialogResult = MessageBox.Show("Do you want to close Library Manager without saving the changes for current item?", "Important Question", MessageBoxButtons.YesNo)
            If result1 = DialogResult.Yes Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Editing the owner ID also marks the item as having unsaved changes.
    ''' </summary>
    Private Sub TextBoxOwnerID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxOwnerID.TextChanged
        CheckBoxDirty.Checked = True
    End Sub

End Class
