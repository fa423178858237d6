' Handlers on a library management form that edit spectrum records through ADO recordsets and
' commands on the shared connection cn. Saving copies the form's text boxes into the RamanSpectras
' row whose id is in TextBoxID. The mapping from boxes to columns depends on SoftwareMode ("Ram",
' "FTIR" or "UVN"). Combo box texts are resolved to foreign-key ids by scanning lookup tables,
' then the grid is rebuilt and the saved row reselected. Deleting removes the spectrum's rows from
' four data tables before the master row. CheckBoxDirty tracks unsaved edits: it is cleared after
' a save and set when the type combo changes.
Imports ADODB

Partial Public Class ManagLibRaman
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The three mode blocks are separate If statements on the same recordset, so at most one of
    ''' them runs. Each ends with Update, Close, a grid rebuild and reselection of the saved row.
    ''' </summary>
    Private Sub ButtonSave_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSave.Click
        Dim rs As New ADODB.Recordset
        rs.CursorLocation = CursorLocationEnum.adUseClient
        rs.CursorType = CursorTypeEnum.adOpenKeyset
        rs.LockType = LockTypeEnum.adLockOptimistic
        ' Val turns the ID text into a number, so "12abc" gives 12 and an empty box gives 0;
        ' concatenating a number rather than raw text keeps the SQL to a numeric literal. A
        ' client-side keyset cursor with optimistic locking lets fields be edited in place and
        ' written back by rs.Update.
        rs.Open("SELECT * FROM RamanSpectras WHERE id=" & Val(TextBoxID.Text), cn)


        ' Ram mode fills two sets of acquisition columns: the Raman boxes go to the columns ending
        ' in 2 and the PL boxes to the unsuffixed ones. Descriptive text columns get "" when their
        ' box is empty.
        If SoftwareMode = "Ram" Then
            If CheckBoxPublished.Checked Then
                rs.Fields("Published").Value = True
            Else
                rs.Fields("Published").Value = False
            End If
            If Len(TextBoxRamGem.Text) > 0 Then
                rs.Fields("Gem").Value = TextBoxRamGem.Text
            Else
                rs.Fields("Gem").Value = ""
            End If
            If Len(TextBoxRamSpecies.Text) > 0 Then
                rs.Fields("Species").Value = TextBoxRamSpecies.Text
            Else
                rs.Fields("Species").Value = ""
            End If
            If Len(TextBoxRamSampleNo.Text) > 0 Then
                rs.Fields("SampleNo").Value = TextBoxRamSampleNo.Text
            Else
                rs.Fields("SampleNo").Value = ""
            End If
            If Len(TextBoxOwnerID.Text) > 0 Then
                rs.Fields("OwnerID").Value = TextBoxOwnerID.Text
            Else
                rs.Fields("OwnerID").Value = ""
            End If
            If Len(TextBoxRamWeight.Text) > 0 Then
                ' Commas become dots, so "1,25" is stored as "1.25" whichever decimal separator
                ' the user typed. An empty box stores "".
                rs.Fields("WeightCt").Value = Replace(TextBoxRamWeight.Text, ",", ".")
            Else
                rs.Fields("WeightCt").Value = ""
            End If
            If Len(TextBoxRamSize.Text) > 0 Then
                rs.Fields("Size").Value = TextBoxRamSize.Text
            Else
                rs.Fields("Size").Value = ""
            End If
            If Len(TextBoxRamColor.Text) > 0 Then
                rs.Fields("Color").Value = TextBoxRamColor.Text
            Else
                rs.Fields("Color").Value = ""
            End If
            If Len(TextBoxRamExposureTime.Text) > 0 Then
                rs.Fields("IntegrationTime2").Value = TextBoxRamExposureTime.Text
            Else
                ' Empty acquisition settings are stored as DBNull rather than "", unlike the
                ' descriptive fields above.
                rs.Fields("IntegrationTime2").Value = DBNull.Value
            End If
            If Len(TextBoxRamAverages.Text) > 0 Then
                rs.Fields("Averages2").Value = TextBoxRamAverages.Text
            Else
                rs.Fields("Averages2").Value = DBNull.Value
            End If
            If Len(TextBoxRamLaser.Text) > 0 Then
                rs.Fields("Laser2").Value = TextBoxRamLaser.Text
            Else
                rs.Fields("Laser2").Value = DBNull.Value
            End If
            If Len(TextBoxRamNotes.Text) > 0 Then
                rs.Fields("Spectramemo2").Value = TextBoxRamNotes.Text
            Else
                rs.Fields("Spectramemo2").Value = ""
            End If

            ' The PL boxes feed the unsuffixed IntegrationTime, Averages, Laser and Spectramemo
            ' columns, so one row holds both the Raman and the PL settings.
            If Len(TextBoxPLExposureTime.Text) > 0 Then
                rs.Fields("IntegrationTime").Value = TextBoxPLExposureTime.Text
            Else
                rs.Fields("IntegrationTime").Value = DBNull.Value
            End If
            If Len(TextBoxPLAverages.Text) > 0 Then
                rs.Fields("Averages").Value = TextBoxPLAverages.Text
            Else
                rs.Fields("Averages").Value = DBNull.Value
            End If
            If Len(TextBoxPLLaser.Text) > 0 Then
                rs.Fields("Laser").Value = TextBoxPLLaser.Text
            Else
                rs.Fields("Laser").Value = DBNull.Value
            End If
            If Len(TextBoxPLNotes.Text) > 0 Then
                rs.Fields("Spectramemo").Value = TextBoxPLNotes.Text
            Else
                rs.Fields("Spectramemo").Value = ""
            End If
            Dim rsix As New ADODB.Recordset
            rsix.CursorLocation = CursorLocationEnum.adUseClient
            rsix.CursorType = CursorTypeEnum.adOpenForwardOnly
            rsix.LockType = LockTypeEnum.adLockReadOnly

            ' Gem types are looked up by scanning the whole table instead of filtering in SQL, so
            ' the combo text never enters a query string.
            Dim searchcriteria As String = "SELECT * FROM RamanGemTypes"
            rsix.Open(searchcriteria, cn)

            ' Any row whose Description equals ComboBoxType.Text copies its id into Type. If
            ' several rows match, the last one read wins. If none match, Type keeps whatever value
            ' the record already had. Rows with a null Description are skipped before the
            ' comparison.
            While Not rsix.EOF
                If Not IsDBNull(rsix.Fields("Description").Value) Then
                    If rsix.Fields("Description").Value = ComboBoxType.Text Then
                        rs.Fields("Type").Value = rsix.Fields("id").Value
                    End If
                End If
                rsix.MoveNext()
            End While
            rsix.Close()
            ' Update must come after the Type lookup, because it writes every field assigned so
            ' far in one call. The lookup recordset is already closed by this point.
            rs.Update()
            rs.Close()
            CheckBoxDirty.Checked = False
            ' The id is captured as text before the grid is cleared, because populateGrid reloads
            ' every row and the old selection is lost. Each row's first cell is then compared as a
            ' string against it.
            Dim IDToSelect As String = TextBoxID.Text
            ' GridRefreshLock stays True from the clear until the reselect loop ends, and is
            ' released before OpenLibData loads the details.
            GridRefreshLock = True
            DataGridView1.Rows.Clear()
            populateGrid()
            For Each row As DataGridViewRow In DataGridView1.Rows
                If row.Cells(0).Value.ToString() = IDToSelect Then
                    DataGridView1.Rows(row.Index).Selected = True
                End If
            Next
            GridRefreshLock = False
            OpenLibData(IDToSelect)
            ' SelectedRows(0) assumes the loop above found and selected the saved id in the
            ' reloaded grid. The grid is then scrolled so that row is the first one visible.
            DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.SelectedRows(0).Index
        End If
        ' FTIR mode writes the same descriptive fields as Ram mode but no laser or suffixed
        ' columns. The PL exposure box goes to Res, and empty Res and Averages are stored as ""
        ' rather than DBNull. The group combo is also resolved to a dbid.
        If SoftwareMode = "FTIR" Then
            If CheckBoxPublished.Checked Then
                rs.Fields("Published").Value = True
            Else
                rs.Fields("Published").Value = False
            End If
            If Len(TextBoxRamGem.Text) > 0 Then
                rs.Fields("Gem").Value = TextBoxRamGem.Text
            Else
                rs.Fields("Gem").Value = ""
            End If
            If Len(TextBoxRamSpecies.Text) > 0 Then
                rs.Fields("Species").Value = TextBoxRamSpecies.Text
            Else
                rs.Fields("Species").Value = ""
            End If
            If Len(TextBoxRamSampleNo.Text) > 0 Then
                rs.Fields("SampleNo").Value = TextBoxRamSampleNo.Text
            Else
                rs.Fields("SampleNo").Value = ""
            End If
            If Len(TextBoxOwnerID.Text) > 0 Then
                rs.Fields("OwnerID").Value = TextBoxOwnerID.Text
            Else
                rs.Fields("OwnerID").Value = ""
            End If
            If Len(TextBoxRamWeight.Text) > 0 Then
                rs.Fields("WeightCt").Value = Replace(TextBoxRamWeight.Text, ",", ".")
            Else
                rs.Fields("WeightCt").Value = ""
            End If
            If Len(TextBoxRamSize.Text) > 0 Then
                rs.Fields("Size").Value = TextBoxRamSize.Text
            Else
                rs.Fields("Size").Value = ""
            End If
            If Len(TextBoxRamColor.Text) > 0 Then
                rs.Fields("Color").Value = TextBoxRamColor.Text
            Else
                rs.Fields("Color").Value = ""
            End If
            If Len(TextBoxPLNotes.Text) > 0 Then
                rs.Fields("Spectramemo").Value = TextBoxPLNotes.Text
            Else
                rs.Fields("Spectramemo").Value = ""
            End If


            ' Res is filled from the box labelled for PL exposure time. That box is reused in this
            ' mode.
            If Len(TextBoxPLExposureTime.Text) > 0 Then
                rs.Fields("Res").Value = TextBoxPLExposureTime.Text
            Else
                rs.Fields("Res").Value = ""
            End If
            If Len(TextBoxPLAverages.Text) > 0 Then
                rs.Fields("Averages").Value = TextBoxPLAverages.Text
            Else
                rs.Fields("Averages").Value = ""
            End If

            Dim rsix As New ADODB.Recordset
            rsix.CursorLocation = CursorLocationEnum.adUseClient
            rsix.CursorType = CursorTypeEnum.adOpenForwardOnly
            rsix.LockType = LockTypeEnum.adLockReadOnly
            Dim searchcriteria As String = "SELECT * FROM RamanGemTypes"
            rsix.Open(searchcriteria, cn)

            While Not rsix.EOF
                If Not IsDBNull(rsix.Fields("Description").Value) Then
                    If rsix.Fields("Description").Value = ComboBoxType.Text Then
                        rs.Fields("Type").Value = rsix.Fields("id").Value
                    End If
                End If
                rsix.MoveNext()
            End While
            rsix.Close()

            Dim rsi As New ADODB.Recordset
            rsi.CursorLocation = CursorLocationEnum.adUseClient
            rsi.CursorType = CursorTypeEnum.adOpenForwardOnly
            rsi.LockType = LockTypeEnum.adLockReadOnly
            ' Only DBID rows with Group 100 are candidates here; the UVN block uses Group 1000. A
            ' name that appears only in the other group therefore leaves dbid unchanged.
            searchcriteria = "SELECT * FROM DBID WHERE [Group]=100"
            rsi.Open(searchcriteria, cn)

            ' Same scan rule as the type lookup: the last DBIDName equal to ComboBoxGroup.Text
            ' supplies dbid, null names are skipped, and no match leaves the field as it was.
            While Not rsi.EOF
                If Not IsDBNull(rsi.Fields("DBIDName").Value) Then
                    If rsi.Fields("DBIDName").Value = ComboBoxGroup.Text Then
                        rs.Fields("dbid").Value = rsi.Fields("dbid").Value
                    End If
                End If
                rsi.MoveNext()
            End While
            rsi.Close()


            rs.Update()
            rs.Close()
            CheckBoxDirty.Checked = False
            Dim IDToSelect As String = TextBoxID.Text
            GridRefreshLock = True
            DataGridView1.Rows.Clear()
            populateGrid()
            For Each row As DataGridViewRow In DataGridView1.Rows
                If row.Cells(0).Value.ToString() = IDToSelect Then
                    DataGridView1.Rows(row.Index).Selected = True
                End If
            Next
            GridRefreshLock = False
            OpenLibData(IDToSelect)
            DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.SelectedRows(0).Index
        End If
        ' UVN mode stores empty acquisition settings as DBNull, as Ram mode does. The PL laser box
        ' is written to the BoxCar column instead of Laser.
        If SoftwareMode = "UVN" Then
            If CheckBoxPublished.Checked Then
                rs.Fields("Published").Value = True
            Else
                rs.Fields("Published").Value = False
            End If
            If Len(TextBoxRamGem.Text) > 0 Then
                rs.Fields("Gem").Value = TextBoxRamGem.Text
            Else
                rs.Fields("Gem").Value = ""
            End If
            If Len(TextBoxRamSpecies.Text) > 0 Then
                rs.Fields("Species").Value = TextBoxRamSpecies.Text
            Else
                rs.Fields("Species").Value = ""
            End If
            If Len(TextBoxRamSampleNo.Text) > 0 Then
                rs.Fields("SampleNo").Value = TextBoxRamSampleNo.Text
            Else
                rs.Fields("SampleNo").Value = ""
            End If
            If Len(TextBoxOwnerID.Text) > 0 Then
                rs.Fields("OwnerID").Value = TextBoxOwnerID.Text
            Else
                rs.Fields("OwnerID").Value = ""
            End If
            If Len(TextBoxRamWeight.Text) > 0 Then
                rs.Fields("WeightCt").Value = Replace(TextBoxRamWeight.Text, ",", ".")
            Else
                rs.Fields("WeightCt").Value = ""
            End If
            If Len(TextBoxRamSize.Text) > 0 Then
                rs.Fields("Size").Value = TextBoxRamSize.Text
            Else
                rs.Fields("Size").Value = ""
            End If
            If Len(TextBoxRamColor.Text) > 0 Then
                rs.Fields("Color").Value = TextBoxRamColor.Text
            Else
                rs.Fields("Color").Value = ""
            End If
            If Len(TextBoxPLExposureTime.Text) > 0 Then
                rs.Fields("IntegrationTime").Value = TextBoxPLExposureTime.Text
            Else
                rs.Fields("IntegrationTime").Value = DBNull.Value
            End If
            If Len(TextBoxPLAverages.Text) > 0 Then
                rs.Fields("Averages").Value = TextBoxPLAverages.Text
            Else
                rs.Fields("Averages").Value = DBNull.Value
            End If
            If Len(TextBoxPLLaser.Text) > 0 Then
                ' The same text box feeds Laser in Ram mode and BoxCar here, so its meaning
                ' depends on SoftwareMode.
                rs.Fields("BoxCar").Value = TextBoxPLLaser.Text
            Else
                rs.Fields("BoxCar").Value = DBNull.Value
            End If
            If Len(TextBoxPLNotes.Text) > 0 Then
                rs.Fields("Spectramemo").Value = TextBoxPLNotes.Text
            Else
                rs.Fields("Spectramemo").Value = ""
            End If

            Dim rsix As New ADODB.Recordset
            rsix.CursorLocation = CursorLocationEnum.adUseClient
            rsix.CursorType = CursorTypeEnum.adOpenForwardOnly
            rsix.LockType = LockTypeEnum.adLockReadOnly
            Dim searchcriteria As String = "SELECT * FROM RamanGemTypes"
            rsix.Open(searchcriteria, cn)

            While Not rsix.EOF
                If Not IsDBNull(rsix.Fields("Description").Value) Then
                    If rsix.Fields("Description").Value = ComboBoxType.Text Then
                        rs.Fields("Type").Value = rsix.Fields("id").Value
                    End If
                End If
                rsix.MoveNext()
            End While
            rsix.Close()

            Dim rsi As New ADODB.Recordset
            rsi.CursorLocation = CursorLocationEnum.adUseClient
            rsi.CursorType = CursorTypeEnum.adOpenForwardOnly
            rsi.LockType = LockTypeEnum.adLockReadOnly
            ' Group 1000 selects the DBID entries considered for UVN records.
            searchcriteria = "SELECT * FROM DBID WHERE [Group]=1000"
            rsi.Open(searchcriteria, cn)

            While Not rsi.EOF
                If Not IsDBNull(rsi.Fields("DBIDName").Value) Then
                    If rsi.Fields("DBIDName").Value = ComboBoxGroup.Text Then
                        rs.Fields("dbid").Value = rsi.Fields("dbid").Value
                    End If
                End If
                rsi.MoveNext()
            End While
            rsi.Close()


            rs.Update()
            rs.Close()
            CheckBoxDirty.Checked = False
            Dim IDToSelect As String = TextBoxID.Text
            GridRefreshLock = True
            DataGridView1.Rows.Clear()
            populateGrid()
            For Each row As DataGridViewRow In DataGridView1.Rows
                If row.Cells(0).Value.ToString() = IDToSelect Then
                    DataGridView1.Rows(row.Index).Selected = True
                End If
            Next
            GridRefreshLock = False
            OpenLibData(IDToSelect)
            DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.SelectedRows(0).Index
        End If
    End Sub

    ''' <summary>
    ''' Opens the import form and tells it which kind of data to import: Ram mode passes "PL", and
    ''' the other modes pass their own name. The type text is set after Show, so code that runs
    ''' while the import form is first shown sees the previous value of TextBoxImportType.
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        If SoftwareMode = "Ram" Then
            ManagLibRamanImport.Show()
            ManagLibRamanImport.TextBoxImportType.Text = "PL"
        End If
        If SoftwareMode = "FTIR" Then
            ManagLibRamanImport.Show()
            ManagLibRamanImport.TextBoxImportType.Text = "FTIR"
        End If
        If SoftwareMode = "UVN" Then
            ManagLibRamanImport.Show()
            ManagLibRamanImport.TextBoxImportType.Text = "UVN"
        End If
    End Sub

    ''' <summary>
    ''' Only the type combo marks the record dirty here, since its selection decides the Type id
    ''' written on the next save.
    ''' </summary>
    Private Sub ComboBoxType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxType.SelectedIndexChanged
        CheckBoxDirty.Checked = True
    End Sub

    ''' <summary>
    ''' Deletes the current spectrum after an OK/Cancel confirmation. The SQL is identical in all
    ''' three modes. Child tables keyed by SpectrumID are cleared before the RamanSpectras row keyed
    ''' by id. Each statement runs as its own Execute with no enclosing transaction, so a failure
    ''' partway leaves the earlier deletes done.
    ''' </summary>
    Private Sub ButtonDelete_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDelete.Click
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = cn
        Dim res As Integer = MessageBox.Show("Please confirm you want to delete the item and it's spectral data from the library.", "Confirm?", MessageBoxButtons.OKCancel)

        If res = DialogResult.Cancel Then
            Exit Sub
        ElseIf res = DialogResult.OK Then
            If SoftwareMode = "Ram" Then
                Me.Cursor = Cursors.WaitCursor
                ' The DELETE * FROM form is the Access/Jet dialect. Val again reduces the ID text
                ' to a number, so an empty box targets id 0.
                cmd.CommandText = "DELETE * FROM RamanData WHERE SpectrumID=" & Val(TextBoxID.Text)
                cmd.Execute()
                cmd.CommandText = "DELETE * FROM RamanSearchData WHERE SpectrumID=" & Val(TextBoxID.Text)
                cmd.Execute()
                cmd.CommandText = "DELETE * FROM RamanDataBS WHERE SpectrumID=" & Val(TextBoxID.Text)
                cmd.Execute()
                cmd.CommandText = "DELETE * FROM RamanSearchDataBS WHERE SpectrumID=" & Val(TextBoxID.Text)
                cmd.Execute()
                cmd.CommandText = "DELETE * FROM RamanSpectras WHERE id=" & Val(TextBoxID.Text)
                cmd.Execute()
                ' The grid is reloaded so the deleted row disappears; unlike Save, no row is
                ' reselected afterwards.
                populateGrid()
                Me.Cursor = Cursors.Default
            End If
            If SoftwareMode = "FTIR" Then
                Me.Cursor = Cursors.WaitCursor
                cmd.CommandText = "DELETE * FROM RamanData WHERE SpectrumID=" & Val(TextBoxID.Text)
                cmd.Execute()
                cmd.CommandText = "DELETE * FROM RamanSearchData WHERE SpectrumID=" & Val(TextBoxID.Text)
                cmd.Execute()
                cmd.CommandText = "DELETE * FROM RamanDataBS WHERE SpectrumID=" & Val(TextBoxID.Text)
                cmd.Execute()
                cmd.CommandText = "DELETE * FROM RamanSearchDataBS WHERE SpectrumID=" & Val(TextBoxID.Text)
                cmd.Execute()
                cmd.CommandText = "DELETE * FROM RamanSpectras WHERE id=" & Val(TextBoxID.Text)
                cmd.Execute()
                populateGrid()
                Me.Cursor = Cursors.Default
            End If
            If SoftwareMode = "UVN" Then
                Me.Cursor = Cursors.WaitCursor
                cmd.CommandText = "DELETE * FROM RamanData WHERE SpectrumID=" & Val(TextBoxID.Text)
                cmd.Execute()
                cmd.CommandText = "DELETE * FROM RamanSearchData WHERE SpectrumID=" & Val(TextBoxID.Text)
                cmd.Execute()
                cmd.CommandText = "DELETE * FROM RamanDataBS WHERE SpectrumID=" & Val(TextBoxID.Text)
                cmd.Execute()
                cmd.CommandText = "DELETE * FROM RamanSearchDataBS WHERE SpectrumID=" & Val(TextBoxID.Text)
                cmd.Execute()
                cmd.CommandText = "DELETE * FROM RamanSpectras WHERE id=" & Val(TextBoxID.Text)
                cmd.Execute()
                populateGrid()
                Me.Cursor = Cursors.Default
            End If
            ' When the last row has gone, the details panel is hidden and disabled, the dirty flag
            ' is cleared and Delete is disabled, so nothing can act on a missing record. Otherwise
            ' the panel is shown again; Delete's enabled state is left as it was.
            If DataGridView1.RowCount = 0 Then
                GroupBoxDetails.Visible = False
                GroupBoxDetails.Enabled = False
                CheckBoxDirty.Checked = False
                ButtonDelete.Enabled = False
                Exit Sub
            Else
                GroupBoxDetails.Visible = True
                GroupBoxDetails.Enabled = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' Changing the filter reloads the grid and shows the details panel only when at least one row
    ''' remains. CheckBoxDirty is not touched, so an unsaved edit flag survives a filter change.
    ''' </summary>
    Private Sub ComboBoxFilter_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxFilter.SelectedIndexChanged
        populateGrid()
        If DataGridView1.RowCount = 0 Then
            GroupBoxDetails.Visible = False
            GroupBoxDetails.Enabled = False
        Else
            GroupBoxDetails.Visible = True
            GroupBoxDetails.Enabled = True
        End If
    End Sub

End Class
