' Loads one stored spectrum record into this form for viewing or editing, picking the fields, pick
' lists and graphs by the shared SoftwareMode value. One recordset is opened on the RamanSpectras
' row for the given id, and its columns fill the text boxes and the spectrum-type label. While
' that row is still open, two lookup recordsets fill the type and group combo boxes and preselect
' the entries whose ids match the row. The same recordset object is then closed and reopened on
' the point tables keyed by SpectrumID, and those points are copied into X/Y arrays and plotted.
' UVN and FTIR plot only RamanDataBS on the second graph, Ram also plots RamanData on the first,
' and every branch ends by clearing the dirty flag and enabling delete.
Imports System.Math
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.io.file
Imports System.Environment
Imports System.Net.Mail



Partial Public Class ManagLibRaman
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the form from the RamanSpectras row whose id equals ID. The fields are read without
    ''' checking EOF, so ID must match an existing row. If SoftwareMode is none of UVN, Ram or FTIR,
    ''' only the id and spectrum-type boxes are filled before the recordset is closed.
    ''' </summary>
    Sub OpenLibData(ByVal ID As Integer)

        'lookup spectrum data
        '**********************************************************************************************************************

        Dim s As String
        ' Write index into the X/Y arrays, reset to 0 before each copy loop.
        Dim i As Integer
        ' rs is reused for the header row and then for every point query. The cursor settings
        ' below stay on the object across Close and Open, so every reopen is also client-side.
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        ' A client-side cursor gives a real RecordCount, which is needed later to size the point
        ' arrays before they are read.
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
        rs.LockType = ADODB.LockTypeEnum.adLockReadOnly

        ' ID is an Integer, so the query text is a plain number comparison, for example id=57.
        s = "SELECT * FROM RamanSpectras WHERE id=" & ID
        rs.Open(s, cn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)


        ' Reading this field without an EOF check means a missing row fails here, before any other
        ' control has changed.
        TextBoxID.Text = rs.Fields("id").Value

        ' A Null type blanks the box. Otherwise the three-letter code gets a readable label, and a
        ' code not listed below leaves the box's previous text in place.
        If IsDBNull(rs.Fields("SpectrumType").Value) = True Then
            TextBoxSpectrumType.Text = ""
        Else

            ' The checks are separate Ifs rather than ElseIf, but the codes are distinct, so at
            ' most one of them matches.
            If rs.Fields("SpectrumType").Value = "RAM" Then
                TextBoxSpectrumType.Text = "RAM (Raman/PL spectrum)"
            End If
            If rs.Fields("SpectrumType").Value = "TRA" Then
                TextBoxSpectrumType.Text = "TRA (Transmission spectrum)"
            End If
            If rs.Fields("SpectrumType").Value = "ABS" Then
                TextBoxSpectrumType.Text = "ABS (Absorption spectrum)"
            End If
            If rs.Fields("SpectrumType").Value = "RAW" Then
                TextBoxSpectrumType.Text = "RAW (Raw spectrum)"
            End If
            If rs.Fields("SpectrumType").Value = "FTA" Then
                TextBoxSpectrumType.Text = "FTA (FTIR - absorption spectrum)"
            End If
            If rs.Fields("SpectrumType").Value = "FTT" Then
                TextBoxSpectrumType.Text = "FTT (FTIR - transmission spectrum)"
            End If
            If rs.Fields("SpectrumType").Value = "FTR" Then
                TextBoxSpectrumType.Text = "FTR (FTIR - raw spectrum)"
            End If
            If rs.Fields("SpectrumType").Value = "FTS" Then
                TextBoxSpectrumType.Text = "FTS (FTIR - specular reflectance spectrum)"
            End If

        End If


        ' UVN branch: shared sample fields, then the PL-side boxes, gem types 1 to 99 in
        ' ShowOrder, group 1000, and one baseline-subtracted plot.
        If SoftwareMode = "UVN" Then


            If IsDBNull(rs.Fields("Gem").Value) = False Then
                TextBoxRamGem.Text = rs.Fields("Gem").Value

            Else
                TextBoxRamGem.Text = ""
            End If

            If IsDBNull(rs.Fields("Color").Value) = False Then
                TextBoxRamColor.Text = rs.Fields("Color").Value
            Else
                TextBoxRamColor.Text = ""
            End If

            If IsDBNull(rs.Fields("WeightCt").Value) = False Then
                ' The stored weight is shown with a dot as decimal separator whatever the stored
                ' form, so "1,25" is shown as "1.25".
                TextBoxRamWeight.Text = Strings.Replace(rs.Fields("WeightCt").Value, ",", ".")
            Else
                TextBoxRamWeight.Text = ""
            End If


            If IsDBNull(rs.Fields("Size").Value) = False Then
                TextBoxRamSize.Text = rs.Fields("Size").Value
            Else
                TextBoxRamSize.Text = ""
            End If


            If IsDBNull(rs.Fields("Species").Value) = False Then
                TextBoxRamSpecies.Text = rs.Fields("Species").Value
            Else
                TextBoxRamSpecies.Text = ""
            End If


            If IsDBNull(rs.Fields("Sampleno").Value) = False Then
                TextBoxRamSampleNo.Text = rs.Fields("Sampleno").Value
            Else
                TextBoxRamSampleNo.Text = ""
            End If

            If IsDBNull(rs.Fields("OwnerID").Value) = False Then
                TextBoxOwnerID.Text = rs.Fields("OwnerID").Value
            Else
                TextBoxOwnerID.Text = ""
            End If

            ' Published is compared directly with True, with no DBNull check as the other columns
            ' have.
            If rs.Fields("Published").Value = True Then
                CheckBoxPublished.Checked = True
            Else
                CheckBoxPublished.Checked = False
            End If


            'IR

            If IsDBNull(rs.Fields("IntegrationTime").Value) = False Then
                ' In this mode the PL exposure box is fed from IntegrationTime, the same column
                ' the Ram branch uses for its PL box.
                TextBoxPLExposureTime.Text = rs.Fields("IntegrationTime").Value
            Else
                TextBoxPLExposureTime.Text = ""
            End If

            If IsDBNull(rs.Fields("Averages").Value) = False Then
                TextBoxPLAverages.Text = rs.Fields("Averages").Value
            Else
                TextBoxPLAverages.Text = ""
            End If

            If IsDBNull(rs.Fields("SpectraMemo").Value) = False Then
                TextBoxPLNotes.Text = rs.Fields("SpectraMemo").Value
            Else
                TextBoxPLNotes.Text = ""
            End If


            ' UVN shows the BoxCar column in the laser box, where the Ram branch shows Laser.
            If IsDBNull(rs.Fields("BoxCar").Value) = False Then
                TextBoxPLLaser.Text = rs.Fields("BoxCar").Value
            Else
                TextBoxPLLaser.Text = ""
            End If


            If IsDBNull(rs.Fields("Spectra1File").Value) = False Then
                TextBoxFilePL.Text = rs.Fields("Spectra1File").Value
            Else
                TextBoxFilePL.Text = ""
            End If


            ' rs2 is a second recordset for the gem-type list, so rs can keep the spectrum row
            ' open for the match inside the loop.
            Dim s2 As String
            Dim rs2 As ADODB.Recordset
            rs2 = New ADODB.Recordset
            rs2.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rs2.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
            rs2.LockType = ADODB.LockTypeEnum.adLockReadOnly


            'get gem types
            '**************************************************************************************************************

            s2 = ""
            ' Only ids 1 to 99 with a non-empty TypeClassification are offered, listed by
            ' ShowOrder rather than by id.
            s2 = "SELECT * FROM RamanGemTypes WHERE (id BETWEEN 1 AND 99) AND LEN(TypeClassification) > 0 ORDER BY ShowOrder"
            rs2.Open(s2, cn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)

            ' The list is rebuilt on every load, so clearing first stops items from earlier
            ' records piling up.
            ComboBoxType.Items.Clear()
            ComboBoxType.SelectedText = ""

            ' Each description is added in query order. When the row's Type equals this gem type's
            ' id, that item is selected. For example, Type = 5 selects the description of the
            ' RamanGemTypes row whose id is 5. If no id matches, nothing is selected.
            Do While rs2.EOF = False
                ComboBoxType.Items.Add(rs2.Fields("Description").Value)
                ' FindStringExact returns the first item with that exact text, so if two types
                ' shared a description, the earlier one would be selected.
                If rs.Fields("Type").Value = rs2.Fields("id").Value Then
                    ComboBoxType.SelectedIndex = ComboBoxType.FindStringExact(rs2.Fields("Description").Value)
                End If
                rs2.MoveNext()
            Loop
            rs2.Close()


            'get dbid
            '**************************************************************************************************************

            Dim s1 As String
            Dim rs1 As ADODB.Recordset
            rs1 = New ADODB.Recordset
            rs1.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rs1.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
            rs1.LockType = ADODB.LockTypeEnum.adLockReadOnly

            ComboBoxGroup.Items.Clear()

            ' Only published group 1000 entries are offered, sorted by name. The row's dbid picks
            ' the selected entry in the same way as the type list.
            s1 = "SELECT * FROM dbid WHERE [Group]=1000 AND Published=True ORDER BY dbidname"
            rs1.Open(s1, cn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)

            Do While rs1.EOF = False
                ComboBoxGroup.Items.Add(rs1.Fields("dbidname").Value)
                If rs.Fields("dbid").Value = rs1.Fields("dbid").Value Then
                    ComboBoxGroup.SelectedIndex = ComboBoxGroup.FindStringExact(rs1.Fields("dbidname").Value)
                End If
                rs1.MoveNext()
            Loop
            rs1.Close()


            ' The spectrum row is closed only here, after both combo loops have compared its Type
            ' and dbid, because those loops read from it.
            rs.Close()

            'plot spectra from raman/pl .mdb
            s = "SELECT * FROM RamanDataBS WHERE SpectrumID=" & ID & " ORDER BY WaveNumber"
            rs.Open(s, cn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)

            ' Upper bound RecordCount - 1 gives exactly one slot per point. For example, 1024 rows
            ' give indices 0 to 1023, and 0 rows give an empty array.
            Dim Xdata(rs.RecordCount - 1) As Double
            Dim Ydata(rs.RecordCount - 1) As Double

            ' ORDER BY WaveNumber means the X values reach the graph in ascending order.
            i = 0
            Do While rs.EOF = False
                Xdata(i) = rs.Fields("WaveNumber").Value
                Ydata(i) = rs.Fields("Count").Value
                i = i + 1
                rs.MoveNext()
            Loop

            ' The old trace is cleared before appending, so the graph shows only this spectrum's
            ' points.
            ScatterGraph2.Plots(0).ClearData()
            ScatterGraph2.Plots(0).PlotXYAppend(Xdata, Ydata)
            ScatterGraph2.InteractionMode = 4

            ScatterGraph2.Refresh()


            ' Cleared after every control has been filled, so the freshly loaded record starts out
            ' as unchanged.
            CheckBoxDirty.Checked = False
            ' A stored record is now on screen, so it can be deleted.
            ButtonDelete.Enabled = True

        End If

        ' Ram branch: separate Raman (columns ending in 2) and PL settings, gem types chosen by
        ' the filter combo, group 0, and two plots, raw and baseline-subtracted.
        If SoftwareMode = "Ram" Then


            If IsDBNull(rs.Fields("Gem").Value) = False Then
                TextBoxRamGem.Text = rs.Fields("Gem").Value

            Else
                TextBoxRamGem.Text = ""
            End If

            If IsDBNull(rs.Fields("Color").Value) = False Then
                TextBoxRamColor.Text = rs.Fields("Color").Value
            Else
                TextBoxRamColor.Text = ""
            End If

            If IsDBNull(rs.Fields("WeightCt").Value) = False Then
                TextBoxRamWeight.Text = Strings.Replace(rs.Fields("WeightCt").Value, ",", ".")
            Else
                TextBoxRamWeight.Text = ""
            End If


            If IsDBNull(rs.Fields("Size").Value) = False Then
                TextBoxRamSize.Text = rs.Fields("Size").Value
            Else
                TextBoxRamSize.Text = ""
            End If


            If IsDBNull(rs.Fields("Species").Value) = False Then
                TextBoxRamSpecies.Text = rs.Fields("Species").Value
            Else
                TextBoxRamSpecies.Text = ""
            End If


            If IsDBNull(rs.Fields("Sampleno").Value) = False Then
                TextBoxRamSampleNo.Text = rs.Fields("Sampleno").Value
            Else
                TextBoxRamSampleNo.Text = ""
            End If

            If IsDBNull(rs.Fields("OwnerID").Value) = False Then
                TextBoxOwnerID.Text = rs.Fields("OwnerID").Value
            Else
                TextBoxOwnerID.Text = ""
            End If

            If rs.Fields("Published").Value = True Then
                CheckBoxPublished.Checked = True
            Else
                CheckBoxPublished.Checked = False
            End If


            'RAMAN
            If IsDBNull(rs.Fields("IntegrationTime2").Value) = False Then
                ' The Raman-side boxes read the columns ending in 2, and the PL-side boxes below
                ' read the matching columns without the suffix.
                TextBoxRamExposureTime.Text = rs.Fields("IntegrationTime2").Value
            Else
                TextBoxRamExposureTime.Text = ""
            End If

            If IsDBNull(rs.Fields("Averages2").Value) = False Then
                TextBoxRamAverages.Text = rs.Fields("Averages2").Value
            Else
                TextBoxRamAverages.Text = ""
            End If

            If IsDBNull(rs.Fields("SpectraMemo2").Value) = False Then
                TextBoxRamNotes.Text = rs.Fields("SpectraMemo2").Value
            Else
                TextBoxRamNotes.Text = ""
            End If

            If IsDBNull(rs.Fields("Laser2").Value) = False Then
                TextBoxRamLaser.Text = rs.Fields("Laser2").Value
            Else
                TextBoxRamLaser.Text = ""
            End If


            ' Spectra2File goes with the Raman settings, and Spectra1File below goes with the PL
            ' settings.
            If IsDBNull(rs.Fields("Spectra2File").Value) = False Then
                TextBoxFileRam.Text = rs.Fields("Spectra2File").Value
            Else
                TextBoxFileRam.Text = ""
            End If

            'PL
            If IsDBNull(rs.Fields("IntegrationTime").Value) = False Then
                ' These PL fields are loaded from the same columns as in the UVN branch, apart
                ' from Laser in place of BoxCar.
                TextBoxPLExposureTime.Text = rs.Fields("IntegrationTime").Value
            Else
                TextBoxPLExposureTime.Text = ""
            End If

            If IsDBNull(rs.Fields("Averages").Value) = False Then
                TextBoxPLAverages.Text = rs.Fields("Averages").Value
            Else
                TextBoxPLAverages.Text = ""
            End If

            If IsDBNull(rs.Fields("SpectraMemo").Value) = False Then
                TextBoxPLNotes.Text = rs.Fields("SpectraMemo").Value
            Else
                TextBoxPLNotes.Text = ""
            End If


            If IsDBNull(rs.Fields("Laser").Value) = False Then
                TextBoxPLLaser.Text = rs.Fields("Laser").Value
            Else
                TextBoxPLLaser.Text = ""
            End If


            If IsDBNull(rs.Fields("Spectra1File").Value) = False Then
                TextBoxFilePL.Text = rs.Fields("Spectra1File").Value
            Else
                TextBoxFilePL.Text = ""
            End If


            Dim s2 As String
            Dim rs2 As ADODB.Recordset
            rs2 = New ADODB.Recordset
            rs2.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rs2.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
            rs2.LockType = ADODB.LockTypeEnum.adLockReadOnly

            'get gem types
            '**************************************************************************************************************

            s2 = ""

            ' The gem types offered depend on the filter. Index 0 lists ids 1, 2 and 3, and
            ' indexes 1 and 2 list ids 20 to 98 that have a classification. Both are sorted by id.
            If ComboBoxFilter.SelectedIndex = 0 Then
                s2 = "SELECT * FROM RamanGemTypes WHERE id IN(1,2,3) ORDER BY id"
            End If
            ' Indexes 1 and 2 share one query, so the type list is the same for both.
            If ComboBoxFilter.SelectedIndex = 1 Or ComboBoxFilter.SelectedIndex = 2 Then
                s2 = "SELECT * FROM RamanGemTypes WHERE (id BETWEEN 20 AND 98) AND LEN(TypeClassification) > 0 ORDER BY id"
            End If
            rs2.Open(s2, cn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)

            ComboBoxType.Items.Clear()
            ComboBoxType.SelectedText = ""

            Do While rs2.EOF = False
                ComboBoxType.Items.Add(rs2.Fields("Description").Value)
                If rs.Fields("Type").Value = rs2.Fields("id").Value Then
                    ComboBoxType.SelectedIndex = ComboBoxType.FindStringExact(rs2.Fields("Description").Value)
                End If
                rs2.MoveNext()
            Loop
            rs2.Close()


            'get dbid
            '**************************************************************************************************************

            Dim s1 As String
            Dim rs1 As ADODB.Recordset
            rs1 = New ADODB.Recordset
            rs1.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rs1.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
            rs1.LockType = ADODB.LockTypeEnum.adLockReadOnly

            ComboBoxGroup.Items.Clear()

            ' Ram mode offers published group 0 entries, sorted by id rather than by name as in
            ' the other two modes.
            s1 = "SELECT * FROM dbid WHERE [Group]=0 AND Published=True ORDER BY id"
            rs1.Open(s1, cn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)

            Do While rs1.EOF = False
                ComboBoxGroup.Items.Add(rs1.Fields("dbidname").Value)
                If rs.Fields("dbid").Value = rs1.Fields("dbid").Value Then
                    ComboBoxGroup.SelectedIndex = ComboBoxGroup.FindStringExact(rs1.Fields("dbidname").Value)
                End If
                rs1.MoveNext()
            Loop
            rs1.Close()

            ' The header row is closed only after both lookups have matched against it, as in the
            ' UVN branch.
            rs.Close()

            'plot spectra from raman/pl .mdb
            s = "SELECT * FROM RamanData WHERE SpectrumID=" & ID & " ORDER BY WaveNumber"
            rs.Open(s, cn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)



            ' These are sized from the RamanData row count, so this array pair holds only the raw
            ' points.
            Dim Xdata1(rs.RecordCount - 1) As Double
            Dim Ydata1(rs.RecordCount - 1) As Double

            i = 0
            Do While rs.EOF = False
                Xdata1(i) = rs.Fields("WaveNumber").Value
                Ydata1(i) = rs.Fields("Count").Value
                i = i + 1
                rs.MoveNext()
            Loop
            ' Closed so rs can be reopened on the baseline-subtracted table for the second graph.
            rs.Close()


            ' ScatterGraph1 shows the raw spectrum, and ScatterGraph2 below shows RamanDataBS for
            ' the same SpectrumID.
            ScatterGraph1.Plots(0).ClearData()
            ScatterGraph1.Plots(0).PlotXYAppend(Xdata1, Ydata1)


            ScatterGraph1.InteractionMode = 4
            ScatterGraph1.Refresh()

            'plot baseline subtracted raman spectra  - lower middle plot
            s = "SELECT * FROM RamanDataBS WHERE SpectrumID=" & ID & " ORDER BY WaveNumber"
            ' rs still has its client-side cursor here, so RecordCount on the next line is valid
            ' for sizing.
            rs.Open(s, cn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)

            ' A separate array pair is used because the baseline-subtracted table may hold a
            ' different number of points from the raw table.
            Dim Xdata2(rs.RecordCount - 1) As Double
            Dim Ydata2(rs.RecordCount - 1) As Double

            i = 0
            Do While rs.EOF = False
                Xdata2(i) = rs.Fields("WaveNumber").Value
                Ydata2(i) = rs.Fields("Count").Value
                i = i + 1
                rs.MoveNext()
            Loop

            ' This recordset is left open here and is closed by the Close after the mode branches.
            ScatterGraph2.Plots(0).ClearData()
            ScatterGraph2.Plots(0).PlotXYAppend(Xdata2, Ydata2)
            ScatterGraph2.InteractionMode = 4

            ScatterGraph2.Refresh()

            CheckBoxDirty.Checked = False
            ButtonDelete.Enabled = True

        End If

        ' FTIR branch: same sample fields, FTIR settings in the PL-side boxes, gem types 1 to 99
        ' in ShowOrder, group 100, and one baseline-subtracted plot.
        If SoftwareMode = "FTIR" Then


            If IsDBNull(rs.Fields("Gem").Value) = False Then
                TextBoxRamGem.Text = rs.Fields("Gem").Value

            Else
                TextBoxRamGem.Text = ""
            End If

            If IsDBNull(rs.Fields("Color").Value) = False Then
                TextBoxRamColor.Text = rs.Fields("Color").Value
            Else
                TextBoxRamColor.Text = ""
            End If

            If IsDBNull(rs.Fields("WeightCt").Value) = False Then
                TextBoxRamWeight.Text = Strings.Replace(rs.Fields("WeightCt").Value, ",", ".")
            Else
                TextBoxRamWeight.Text = ""
            End If


            If IsDBNull(rs.Fields("Size").Value) = False Then
                TextBoxRamSize.Text = rs.Fields("Size").Value
            Else
                TextBoxRamSize.Text = ""
            End If


            If IsDBNull(rs.Fields("Species").Value) = False Then
                TextBoxRamSpecies.Text = rs.Fields("Species").Value
            Else
                TextBoxRamSpecies.Text = ""
            End If


            If IsDBNull(rs.Fields("Sampleno").Value) = False Then
                TextBoxRamSampleNo.Text = rs.Fields("Sampleno").Value
            Else
                TextBoxRamSampleNo.Text = ""
            End If


            If IsDBNull(rs.Fields("OwnerID").Value) = False Then
                TextBoxOwnerID.Text = rs.Fields("OwnerID").Value
            Else
                TextBoxOwnerID.Text = ""
            End If

            If rs.Fields("Published").Value = True Then
                CheckBoxPublished.Checked = True
            Else
                CheckBoxPublished.Checked = False
            End If


            'FTIR
            If IsDBNull(rs.Fields("Res").Value) = False Then
                ' In FTIR mode the exposure-time box shows the Res column, and no laser field is
                ' loaded.
                TextBoxPLExposureTime.Text = rs.Fields("Res").Value
            Else
                TextBoxPLExposureTime.Text = ""
            End If

            If IsDBNull(rs.Fields("Averages").Value) = False Then
                TextBoxPLAverages.Text = rs.Fields("Averages").Value
            Else
                TextBoxPLAverages.Text = ""
            End If

            If IsDBNull(rs.Fields("SpectraMemo").Value) = False Then
                TextBoxPLNotes.Text = rs.Fields("SpectraMemo").Value
            Else
                TextBoxPLNotes.Text = ""
            End If


            If IsDBNull(rs.Fields("Spectra1File").Value) = False Then
                TextBoxFilePL.Text = rs.Fields("Spectra1File").Value
            Else
                TextBoxFilePL.Text = ""
            End If


            Dim s2 As String
            Dim rs2 As ADODB.Recordset
            rs2 = New ADODB.Recordset
            rs2.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rs2.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
            rs2.LockType = ADODB.LockTypeEnum.adLockReadOnly


            'get gem types
            '**************************************************************************************************************

            s2 = ""
            ' Same type list as the UVN branch, so both modes offer identical choices.
            s2 = "SELECT * FROM RamanGemTypes WHERE (id BETWEEN 1 AND 99) AND LEN(TypeClassification) > 0 ORDER BY ShowOrder"
            rs2.Open(s2, cn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)

            ComboBoxType.Items.Clear()
            ComboBoxType.SelectedText = ""

            Do While rs2.EOF = False
                ComboBoxType.Items.Add(rs2.Fields("Description").Value)
                If rs.Fields("Type").Value = rs2.Fields("id").Value Then
                    ComboBoxType.SelectedIndex = ComboBoxType.FindStringExact(rs2.Fields("Description").Value)
                End If
                rs2.MoveNext()
            Loop
            rs2.Close()


            'get dbid
            '**************************************************************************************************************

            Dim s1 As String
            Dim rs1 As ADODB.Recordset
            rs1 = New ADODB.Recordset
            rs1.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rs1.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
            rs1.LockType = ADODB.LockTypeEnum.adLockReadOnly

            ComboBoxGroup.Items.Clear()

            ' FTIR groups come from group 100, published only and sorted by name.
            s1 = "SELECT * FROM dbid WHERE [Group]=100 AND Published=True ORDER BY dbidname"
            rs1.Open(s1, cn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)

            Do While rs1.EOF = False
                ComboBoxGroup.Items.Add(rs1.Fields("dbidname").Value)
                If rs.Fields("dbid").Value = rs1.Fields("dbid").Value Then
                    ComboBoxGroup.SelectedIndex = ComboBoxGroup.FindStringExact(rs1.Fields("dbidname").Value)
                End If
                rs1.MoveNext()
            Loop
            rs1.Close()


            ' Closed after the group loop, which still reads dbid from this row.
            rs.Close()

            'plot spectra from raman/pl .mdb
            s = "SELECT * FROM RamanDataBS WHERE SpectrumID=" & ID & " ORDER BY WaveNumber"
            rs.Open(s, cn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)

            ' Sized from the RamanDataBS row count. The copy loop then fills every slot in
            ' WaveNumber order.
            Dim Xdata(rs.RecordCount - 1) As Double
            Dim Ydata(rs.RecordCount - 1) As Double

            i = 0
            Do While rs.EOF = False
                Xdata(i) = rs.Fields("WaveNumber").Value
                Ydata(i) = rs.Fields("Count").Value
                i = i + 1
                rs.MoveNext()
            Loop

            ScatterGraph2.Plots(0).ClearData()
            ScatterGraph2.Plots(0).PlotXYAppend(Xdata, Ydata)
            ScatterGraph2.InteractionMode = 4

            ScatterGraph2.Refresh()


            ' Every mode branch ends this way, so a freshly loaded record is never shown as
            ' changed.
            CheckBoxDirty.Checked = False
            ButtonDelete.Enabled = True

        End If


        '*************************************************************************************************************



        rs.Close()


    End Sub

End Class
