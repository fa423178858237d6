''' <summary>
''' Adds the current spectrum (the primary plot of the graph) to the open library as a new,
''' published RamanSpectras entry, saved as a file in the spectra folder and imported as the
''' library manager imports one, then reloads the Raman list.
''' </summary>
Public Class AddNew

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CurrentSpectrumExists = False Then
            MsgBox("Open or acquire a spectrum first and then try again.", , "No active spectrum")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim cn As New ADODB.Connection
        cn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
        cn.Open()

        Dim rs As New ADODB.Recordset
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        rs.LockType = ADODB.LockTypeEnum.adLockOptimistic
        rs.Open("SELECT * FROM RamanSpectras", cn)
        rs.AddNew()
        rs.Fields("Gem").Value = Trim(TextBoxGem.Text)
        rs.Fields("Species").Value = Trim(TextBoxSpecies.Text)
        rs.Fields("Color").Value = Trim(TextBoxColor.Text)
        rs.Fields("SampleNo").Value = Trim(TextBoxSampleNo.Text)
        rs.Fields("DBID").Value = CInt(NumericUpDownDBID.Value)
        rs.Fields("Type").Value = CInt(NumericUpDownType.Value)
        rs.Fields("Published").Value = True
        If IsNumeric(Scan.Label56.Text) Then rs.Fields("IntegrationTime").Value = CDbl(Scan.Label56.Text)
        If IsNumeric(Scan.Label52.Text) Then rs.Fields("Averages").Value = CDbl(Scan.Label52.Text)
        rs.Update()
        Dim NewID As Object = rs.Fields("id").Value
        rs.Close()

        ' The spectrum is saved in the spectra folder as a file holding the entry's gem, colour and
        ' sample number (as StoreTmp saves one), then imported into the entry as the library
        ' manager's import does: its points, its file (Spectra2File) and its search points.
        Dim FName As String = "Spectrum" & CStr(NewID)
        SaveSpectrum.Opacity = 0
        SaveSpectrum.Show()
        SaveSpectrum.SaveSpectrumLoadData()
        SaveSpectrum.TextBoxMaterial.Text = Trim(TextBoxGem.Text)
        SaveSpectrum.TextBoxColor.Text = Trim(TextBoxColor.Text)
        SaveSpectrum.TextBoxTag.Text = Trim(TextBoxSampleNo.Text)
        SaveSpectrum.TextBoxAutoScanFileName.Text = FName
        SaveSpectrum.TextBoxFolder.Text = MySpectraFolder
        SaveSpectrum.Button1.PerformClick()
        If ManagLibRaman.cn.State = ADODB.ObjectStateEnum.adStateClosed Then ManagLibRaman.cn.ConnectionString = cn.ConnectionString
        ManagLibRaman.TextBoxID.Text = CStr(NewID)
        ManagLibRamanImport.CompileRaman(MySpectraFolder & "\" & FName & ".txt")
        cn.Close()

        ReferenceListsLocked = True
        Scan.QuavaLiaDataSet.Clear()
        Scan.List1TableAdapter.Fill(Scan.QuavaLiaDataSet.List1)
        ReferenceListsLocked = False

        Me.Cursor = Cursors.Default
        MsgBox("The spectrum was added to the library with id " & CStr(NewID) & ".", MsgBoxStyle.OkOnly, "Library")
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
