' Deletes one or the other stored spectrum of the record shown on the form, and tracks unsaved
' edits. Each delete handler runs three SQL commands over the shared connection cn, keyed by the
' number in TextBoxID, then empties the matching graph and fields. Emptying those fields fires the
' edit handlers, which set CheckBoxDirty, so each delete handler saves the flag first and writes
' it back afterwards. CheckBoxDirty in turn decides whether ButtonSave is enabled, and the string
' in SoftwareMode decides which branch, if any, runs.
Partial Public Class ManagLibRaman
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only in "Ram" mode, and any other mode does nothing. Removes the spectrum stored in
    ''' RamanData and RamanSearchData and resets the columns ending in 2.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        If (SoftwareMode = "Ram") Then

            Me.Cursor = Cursors.WaitCursor

            ' One Command object is reused, and each Execute runs the CommandText set just before
            ' it. The ID goes through CLng, so TextBoxID "42" gives "...WHERE SpectrumID=42", and
            ' "41.6" rounds to 42. Text that is not numeric makes CLng throw at the first command,
            ' before anything is deleted.
            Dim rs As New ADODB.Command
            rs.ActiveConnection = cn
            rs.CommandText = "DELETE * FROM RamanData WHERE SpectrumID=" & CLng(TextBoxID.Text)
            rs.Execute()

            rs.CommandText = "DELETE * FROM RamanSearchData WHERE SpectrumID=" & CLng(TextBoxID.Text)
            rs.Execute()

            ' The RamanSpectras row itself stays. Only its second-spectrum columns are blanked:
            ' the file name becomes an empty string and the settings become Null.
            rs.CommandText = "UPDATE RamanSpectras SET Spectra2File = '', Averages2 = Null, IntegrationTime2 = Null, Laser2 = Null, IntCorr2 = Null, SavGol2 = Null, BoxCar2 = Null  WHERE id = " & CLng(TextBoxID.Text)
            rs.Execute()

            ScatterGraph1.ClearData()
            ScatterGraph1.Refresh()

            ' Clearing the four text boxes raises their TextChanged handlers, which set the flag
            ' to True. Restoring the captured value keeps a record with no unsaved edits in that
            ' state after a delete.
            Dim wasDirty As Boolean = CheckBoxDirty.Checked
            TextBoxFileRam.Text = ""
            TextBoxRamAverages.Text = ""
            TextBoxRamExposureTime.Text = ""
            TextBoxRamLaser.Text = ""
            CheckBoxDirty.Checked = wasDirty

            Me.Cursor = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Mirror of Button5 for the other spectrum: tables ending in BS, columns without the 2 suffix,
    ''' ScatterGraph2 and the PL fields. The three branches compare the same string, so at most one
    ''' runs. With any other mode, the command is built but never executed.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button8.Click

        Dim rs As New ADODB.Command
        rs.ActiveConnection = cn
        ' Captured before any branch for the same reason as in Button5, since clearing the PL
        ' fields sets the flag through their TextChanged handlers.
        Dim wasDirty As Boolean = CheckBoxDirty.Checked

        If (SoftwareMode = "Ram") Then
            Me.Cursor = Cursors.WaitCursor

            rs.CommandText = "DELETE * FROM RamanDataBS WHERE SpectrumID=" & CLng(TextBoxID.Text)
            rs.Execute()

            rs.CommandText = "DELETE * FROM RamanSearchDataBS WHERE SpectrumID=" & CLng(TextBoxID.Text)
            rs.Execute()

            rs.CommandText = "UPDATE RamanSpectras SET Spectra1File = '', Averages = Null, IntegrationTime = Null, Laser = Null, IntCorr = Null, SavGol = Null, BoxCar = Null  WHERE id = " & CLng(TextBoxID.Text)
            rs.Execute()

            ScatterGraph2.ClearData()
            ScatterGraph2.Refresh()

            TextBoxFilePL.Text = ""
            TextBoxPLAverages.Text = ""
            TextBoxPLExposureTime.Text = ""
            TextBoxPLLaser.Text = ""
            CheckBoxDirty.Checked = wasDirty

            Me.Cursor = Cursors.Default

        End If

        If (SoftwareMode = "FTIR") Then
            Me.Cursor = Cursors.WaitCursor

            rs.CommandText = "DELETE * FROM RamanDataBS WHERE SpectrumID=" & CLng(TextBoxID.Text)
            rs.Execute()

            rs.CommandText = "DELETE * FROM RamanSearchDataBS WHERE SpectrumID=" & CLng(TextBoxID.Text)
            rs.Execute()

            ' Unlike the "Ram" branch, this branch also nulls SpectrumType and empties its text
            ' box.
            rs.CommandText = "UPDATE RamanSpectras SET Spectra1File = '', Averages = Null, IntegrationTime = Null, Laser = Null, IntCorr = Null, SavGol = Null, BoxCar = Null, SpectrumType = Null  WHERE id = " & CLng(TextBoxID.Text)
            rs.Execute()
            TextBoxSpectrumType.Text = ""

            ScatterGraph2.ClearData()
            ScatterGraph2.Refresh()

            TextBoxFilePL.Text = ""
            TextBoxPLAverages.Text = ""
            TextBoxPLExposureTime.Text = ""
            TextBoxPLLaser.Text = ""
            CheckBoxDirty.Checked = wasDirty

            Me.Cursor = Cursors.Default

        End If

        If (SoftwareMode = "UVN") Then
            Me.Cursor = Cursors.WaitCursor

            rs.CommandText = "DELETE * FROM RamanDataBS WHERE SpectrumID=" & CLng(TextBoxID.Text)
            rs.Execute()

            rs.CommandText = "DELETE * FROM RamanSearchDataBS WHERE SpectrumID=" & CLng(TextBoxID.Text)
            rs.Execute()

            ' Same statements as the FTIR branch.
            rs.CommandText = "UPDATE RamanSpectras SET Spectra1File = '', Averages = Null, IntegrationTime = Null, Laser = Null, IntCorr = Null, SavGol = Null, BoxCar = Null, SpectrumType = Null WHERE id = " & CLng(TextBoxID.Text)
            rs.Execute()
            TextBoxSpectrumType.Text = ""

            ScatterGraph2.ClearData()
            ScatterGraph2.Refresh()

            TextBoxFilePL.Text = ""
            TextBoxPLAverages.Text = ""
            TextBoxPLExposureTime.Text = ""
            TextBoxPLLaser.Text = ""
            CheckBoxDirty.Checked = wasDirty

            Me.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Only in "Ram" mode. Opens the import form through its default instance and sets its import
    ''' type to "Raman" after Show returns.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        If (SoftwareMode = "Ram") Then
            ManagLibRamanImport.Show()
            ManagLibRamanImport.TextBoxImportType.Text = "Raman"
        End If
    End Sub

    ''' <summary>
    ''' Every edit handler below only sets the dirty flag. None of them clears it; the delete
    ''' handlers put it back as it was before they cleared their fields.
    ''' </summary>
    Private Sub CheckBoxPublished_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBoxPublished.CheckedChanged
        CheckBoxDirty.Checked = True
    End Sub

    Private Sub TextBoxRamGem_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxRamGem.TextChanged
        CheckBoxDirty.Checked = True
    End Sub

    Private Sub TextBoxRamSpecies_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxRamSpecies.TextChanged
        CheckBoxDirty.Checked = True
    End Sub

    Private Sub TextBoxRamSampleNo_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxRamSampleNo.TextChanged
        CheckBoxDirty.Checked = True
    End Sub

    Private Sub TextBoxRamColor_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxRamColor.TextChanged
        CheckBoxDirty.Checked = True
    End Sub

    Private Sub TextBoxRamWeight_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxRamWeight.TextChanged
        CheckBoxDirty.Checked = True
    End Sub

    Private Sub TextBoxRamResolution_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        CheckBoxDirty.Checked = True
    End Sub

    Private Sub TextBoxRamLaser_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxRamLaser.TextChanged
        CheckBoxDirty.Checked = True
    End Sub

    Private Sub TextBoxRamExposureTime_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxRamExposureTime.TextChanged
        CheckBoxDirty.Checked = True
    End Sub

    Private Sub TextBoxRamAverages_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxRamAverages.TextChanged
        CheckBoxDirty.Checked = True
    End Sub

    Private Sub TextBoxRamNotes_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxRamNotes.TextChanged
        CheckBoxDirty.Checked = True
    End Sub

    Private Sub TextBoxPLResolution_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        CheckBoxDirty.Checked = True
    End Sub

    Private Sub TextBoxPLLaser_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxPLLaser.TextChanged
        CheckBoxDirty.Checked = True
    End Sub

    Private Sub TextBoxPLExposureTime_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxPLExposureTime.TextChanged
        CheckBoxDirty.Checked = True
    End Sub

    Private Sub TextBoxPLAverages_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxPLAverages.TextChanged
        CheckBoxDirty.Checked = True
    End Sub

    Private Sub TextBoxPLNotes_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxPLNotes.TextChanged
        CheckBoxDirty.Checked = True
    End Sub

    ''' <summary>
    ''' Save is enabled exactly while the flag is checked. Any edit handler therefore enables it,
    ''' and it is disabled only by code that unchecks the flag.
    ''' </summary>
    Private Sub CheckBoxDirty_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBoxDirty.CheckedChanged
        If (CheckBoxDirty.Checked) Then
            ButtonSave.Enabled = True
        Else
            ButtonSave.Enabled = False
        End If
    End Sub

End Class
