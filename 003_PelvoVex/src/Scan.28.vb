' Loads a spectrum chosen in one of two library grids as the current sample, or, on the files tab,
' passes the click to Button10_Click. The handler sets both locks and wipes plots, snapshots and
' metadata. OpenSelectedDatabaseSpectrumForReference or its BS variant then fills plot 1, and that
' data is copied out. The matching RamanView2 row is read through ADODB to fill the metadata
' labels, caption and spectrum type, and the copied data is placed in plots 0 and 4. Finally both
' library lists are reloaded, graph tools and snapshots are reset, the first tab is selected and
' the locks are released in the reverse of the order they were set.
Imports QuavaLiaCfgSettings = PelvoVex.CfgSettings.Settings
Imports QuavaLiaUsrSettings = PelvoVex.UsrSettings.Settings

Imports System.IO.Ports 'allows serial port communications
Imports System
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Drawing
Imports System.Threading.Thread


Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms 'Needed for XYCursor and NumericEdit
Imports NationalInstruments 'Needed for Scaling and Mapping XY coordinates
Imports System.Math
Imports System.Array
Imports System.Net.Mail
Imports System.Data.OleDb
Imports System.Convert
Imports itextsharp.text.pdf
Imports itextsharp.text
Imports Microsoft.VisualBasic.PowerPacks.Vs
Imports Microsoft.Office.Interop

Imports System.Windows.Forms.ListView
Imports ADODB
Imports ScrambleString
Imports NationalInstruments.UI.CursorLineStyle
Imports Microsoft.Office.Interop.Excel
Partial Public Class Scan
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The branches are keyed on the selected tab's Tag, so a tab whose Tag is none of "Files",
    ''' "Library1" or "Library2" makes this click do nothing.
    ''' </summary>
    Private Sub OpenAsNewSampleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenAsNewSampleToolStripMenuItem.Click

        If TabControl1.SelectedTab.Tag = "Files" Then
            Button10_Click(Me, e)
        End If
        ' Library1 draws on DataGridView1 and the record fields suffixed "2", and Library2 draws
        ' on DataGridView2 and the unsuffixed fields. Each paired If below has one half per tag,
        ' so both halves must be changed together when a field is added.
        If TabControl1.SelectedTab.Tag = "Library1" Or TabControl1.SelectedTab.Tag = "Library2" Then

            ' The wait cursor and both locks stay set until the end of this block and nothing here
            ' catches exceptions, so a throw partway leaves the busy cursor, the locks and the
            ' disabled GroupBox1 and Tools menu as they are.
            Me.Cursor = Cursors.WaitCursor
            ReferenceListsLocked = True ' this is to speed up row select routines
            ' RefreshNMAxisLocked is cleared again only near the end, after ModifyGraphType and
            ' the menu resets, so everything in between runs with it set.
            RefreshNMAxisLocked = True

            CleanMatchPercentages()
            CleanFileMetaData()
            ClearTmp()
            ' Plots 0 to 8 are fixed slots and are emptied unconditionally; plot 1 is refilled
            ' below by the Open call and read back as the loaded spectrum.
            ScatterGraph1.Plots(0).ClearData() 'Remove current spectrum, if any
            ScatterGraph1.Plots(1).ClearData() 'Remove current spectrum, if any
            ScatterGraph1.Plots(2).ClearData() 'Remove current spectrum, if any
            ScatterGraph1.Plots(3).ClearData() 'Remove current spectrum, if any
            ScatterGraph1.Plots(4).ClearData() 'Remove current spectrum, if any
            ScatterGraph1.Plots(5).ClearData() 'Remove current spectrum, if any
            ScatterGraph1.Plots(6).ClearData() 'Remove current spectrum, if any
            ScatterGraph1.Plots(7).ClearData() 'Remove current spectrum, if any
            ScatterGraph1.Plots(8).ClearData() 'Remove current spectrum, if any

            ' Plots from index 9 up to the first bound of CustomSnapShots are snapshot slots, and
            ' column 0 flags an occupied slot, so only occupied slots are cleared and then marked
            ' free with their column 2 reset.
            For i As Integer = 9 To UBound(CustomSnapShots, 1)
                If CustomSnapShots(i, 0) = True Then
                    ScatterGraph1.Plots(i).ClearData()
                    CustomSnapShots(i, 0) = False
                    CustomSnapShots(i, 2) = VariantType.Null
                End If
            Next
            ' Resetting these before loading means a load that stops before CurrentSpectrumExists
            ' is set True again leaves no spectrum marked as present.
            CurrentSpectrumExists = False
            CurrentSpectrumMax = 0
            ' The spinner value is only a fallback; it stays as the laser wavelength when the
            ' record's Laser or Laser2 field is DBNull and is replaced when that field holds a
            ' value.
            CurrentSpectrumLaserWavelength = NumericUpDown1.Value
            CleanFileMetaData()

            ScatterGraph1.Cursors(0).Visible = False
            CursorLabel.Visible = False
            ScatterGraph1.Plots(5).Visible = False
            ClearPeakFinds()

            RefreshSnapShotAnnotations()
            ScatterGraph1.InteractionMode = NationalInstruments.UI.GraphInteractionModes.Pan
            ScatterGraph1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.PointSelection
            ' GroupBox1 and the Tools menu stay disabled for the whole load and are re-enabled
            ' only after both library lists are refilled.
            GroupBox1.Enabled = False
            ToolsToolStripMenuItem.Enabled = False


            ' These calls leave the selected library spectrum in plot 1, which the next lines copy
            ' out; the copy matters because plot 1 is emptied once its data sits in plots 0 and 4.
            If TabControl1.SelectedTab.Tag = "Library1" Then OpenSelectedDatabaseSpectrumForReference()
            If TabControl1.SelectedTab.Tag = "Library2" Then OpenSelectedDatabaseSpectrumBSForReference()

            Dim ReferenceYData As Object = Nothing
            Dim ReferenceXData As Object = Nothing


            ' The arrays are held as Object and passed unchanged to PlotXYAppend after the
            ' database read.
            ReferenceYData = ScatterGraph1.Plots(1).GetYData
            ReferenceXData = ScatterGraph1.Plots(1).GetXData

            PrimarySpectrum = 0 'this is loaded database sampleplot(0)
            ' Plots 0 and 4 are emptied here because PlotXYAppend adds points to existing data
            ' rather than replacing it, so the later appends start from an empty plot.
            ScatterGraph1.Plots(PrimarySpectrum).ClearData()
            ScatterGraph1.Plots(4).ClearData()

            AdjustScaleVisibility(False)

            ' The class with this ProgId is created late-bound. The result is
            ' assigned to an ADODB.Connection, so it has to be that class.
            Dim DBType As New Guid("00000514-0000-0010-8000-00AA006D2EA4")
            Dim DBConn As ADODB.Connection
            ' The connection and recordset are created late-bound through CreateObject and then
            ' used through the ADODB types.
            DBConn = CreateObject("ADODB.Connection")
            ' Databaselocation supplies the Access file path for the ACE OLE DB provider; the
            ' connection is opened on each click and closed once the fields are read.
            DBConn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
            DBConn.Open()
            Dim DBRecordsetType As New Guid("00000535-0000-0010-8000-00AA006D2EA4")
            Dim RS As ADODB.Recordset
            RS = CreateObject("ADODB.Recordset")
            ' The recordset is client-side, keyset and read-only; nothing here writes through it,
            ' and every field read below takes values from the record the id filter selects.
            RS.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            RS.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
            RS.LockType = ADODB.LockTypeEnum.adLockReadOnly

            Dim SQLstatement As String = ""
            ' Column 0 of the grid's current row holds the id, and CLng converts it before
            ' concatenation, so a non-numeric cell throws here. For example an id cell of 57
            ' yields "SELECT * FROM RamanView2 WHERE id=57". If no row is current, CurrentRow is
            ' Nothing and reading its Index throws.
            If TabControl1.SelectedTab.Tag = "Library1" Then SQLstatement = "SELECT * FROM RamanView2 WHERE id=" & CLng(DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value) 'dig this out of the list view index
            If TabControl1.SelectedTab.Tag = "Library2" Then SQLstatement = "SELECT * FROM RamanView2 WHERE id=" & CLng(DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value) 'dig this out of the list view index
            RS.Open(SQLstatement, DBConn)

            ' DBIDNumber is read before any label is filled because it decides the caption pattern
            ' further down; it is stored outside this method rather than in a local.
            DBIDNumber = RS.Fields("DBID").Value
            Dim SpectrumType As String

            SpectrumType = RS.Fields("SpectrumType").Value
            Label44.Text = Now
            LabelSWver.Text = System.Windows.Forms.Application.ProductVersion
            LabelHW.Text = "Reference"
            LabelSN.Text = "Reference"


            ' Each nullable text field is shown as its value, or as an empty string when DBNull,
            ' so these labels never keep text from the previous sample.
            If IsDBNull(RS.Fields("Gem").Value) = False Then
                Label59.Text = RS.Fields("Gem").Value
            Else
                Label59.Text = ""
            End If
            If IsDBNull(RS.Fields("Species").Value) = False Then
                Label49.Text = RS.Fields("Species").Value
            Else
                Label49.Text = ""
            End If
            If IsDBNull(RS.Fields("Color").Value) = False Then
                Label51.Text = RS.Fields("Color").Value
            Else
                Label51.Text = ""
            End If
            ' If the record lacks one of these suffixed or unsuffixed fields, the Fields lookup
            ' fails, so the Library1 and Library2 names must both exist in RamanView2.
            If TabControl1.SelectedTab.Tag = "Library1" Then
                If IsDBNull(RS.Fields("IntegrationTime2").Value) = False Then
                    Label56.Text = RS.Fields("IntegrationTime2").Value
                Else
                    Label56.Text = ""
                End If
            End If
            If TabControl1.SelectedTab.Tag = "Library2" Then
                If IsDBNull(RS.Fields("IntegrationTime").Value) = False Then
                    Label56.Text = RS.Fields("IntegrationTime").Value
                Else
                    Label56.Text = ""
                End If
            End If
            If TabControl1.SelectedTab.Tag = "Library1" Then
                If IsDBNull(RS.Fields("Averages2").Value) = False Then
                    Label52.Text = RS.Fields("Averages2").Value
                Else
                    Label52.Text = ""
                End If
            End If
            If TabControl1.SelectedTab.Tag = "Library2" Then
                If IsDBNull(RS.Fields("Averages").Value) = False Then
                    Label52.Text = RS.Fields("Averages").Value
                Else
                    Label52.Text = ""
                End If
            End If

            ' Label25 is set to the fixed text "100" on every library load, whatever the record
            ' holds.
            Label25.Text = "100"
            If TabControl1.SelectedTab.Tag = "Library1" Then
                If IsDBNull(RS.Fields("Boxcar2").Value) = False Then
                    Label54.Text = RS.Fields("Boxcar2").Value
                Else
                    Label54.Text = ""
                End If
            End If
            If TabControl1.SelectedTab.Tag = "Library2" Then
                If IsDBNull(RS.Fields("Boxcar").Value) = False Then
                    Label54.Text = RS.Fields("Boxcar").Value
                Else
                    Label54.Text = ""
                End If
            End If

            ' The inline If turns DBNull into an empty string, matching the longer If/Else blocks
            ' around it.
            If TabControl1.SelectedTab.Tag = "Library1" Then LabelFTIRRes.Text = If(IsDBNull(RS.Fields("Res2").Value), "", RS.Fields("Res2").Value) 'only acquisitions have resolution, references do not
            If TabControl1.SelectedTab.Tag = "Library2" Then LabelFTIRRes.Text = If(IsDBNull(RS.Fields("Res").Value), "", RS.Fields("Res").Value) 'only acquisitions have resolution, references do not

            If IsDBNull(RS.Fields("WeightCt").Value) = False Then
                Label62.Text = RS.Fields("WeightCt").Value
            Else
                Label62.Text = ""
            End If
            If IsDBNull(RS.Fields("Size").Value) = False Then
                LabelSize.Text = RS.Fields("Size").Value
            Else
                LabelSize.Text = ""
            End If
            If IsDBNull(RS.Fields("GemMemo").Value) = False Then
                TextBox3.Text = RS.Fields("GemMemo").Value
            Else
                TextBox3.Text = ""
            End If
            If TabControl1.SelectedTab.Tag = "Library1" Then Label64.Text = RS.Fields("IntCorr2").Value
            If TabControl1.SelectedTab.Tag = "Library2" Then Label64.Text = RS.Fields("IntCorr").Value
            ' Laser2 or Laser also sets CurrentSpectrumLaserWavelength; when the field is DBNull
            ' neither changes, so Label67 keeps whatever text it already had.
            If TabControl1.SelectedTab.Tag = "Library1" Then
                If IsDBNull(RS.Fields("Laser2").Value) = False Then
                    Label67.Text = RS.Fields("Laser2").Value
                    CurrentSpectrumLaserWavelength = RS.Fields("Laser2").Value
                End If
            End If

            If TabControl1.SelectedTab.Tag = "Library2" Then
                If IsDBNull(RS.Fields("Laser").Value) = False Then
                    Label67.Text = RS.Fields("Laser").Value
                    CurrentSpectrumLaserWavelength = RS.Fields("Laser").Value
                End If
            End If


            If TabControl1.SelectedTab.Tag = "Library1" Then Label69.Text = RS.Fields("SavGol2").Value
            If TabControl1.SelectedTab.Tag = "Library2" Then Label69.Text = RS.Fields("SavGol").Value


            ' DBID selects the caption pattern. 0 gives gem and colour only. 1 and 2 add
            ' TypeClassification and end in "diamond, RT" or "diamond, LNT". The ranges 100–999
            ' and 1000–1999 add TypeClassification without a suffix. For example SampleNo 12 with
            ' DBID 1 gives "Library #12: ..." but with DBID 1500 gives "Library #12, ...". Any
            ' other value, such as 50 or 2000, leaves both the annotation and the caption
            ' unchanged.
            If DBIDNumber = 0 Then 'this is the condition where the actual spectrum that is loaded is from the ANT library, not checked for diamond
                AnnotationTextSample = "Sample: Library #" & RS.Fields("SampleNo").Value & ", " & RS.Fields("Gem").Value & ", " & RS.Fields("Color").Value
                ScatterGraph1.Caption = "Library #" & RS.Fields("SampleNo").Value & ": " & RS.Fields("Gem").Value & ", " & RS.Fields("Color").Value
            ElseIf DBIDNumber = 1 Then
                AnnotationTextSample = "Sample: Library #" & RS.Fields("SampleNo").Value & ", " & RS.Fields("Gem").Value & ", " & RS.Fields("TypeClassification").Value & ", " & RS.Fields("Color").Value & " diamond, RT"
                ScatterGraph1.Caption = "Library #" & RS.Fields("SampleNo").Value & ": " & RS.Fields("Gem").Value & ", " & RS.Fields("TypeClassification").Value & ", " & RS.Fields("Color").Value & " diamond, RT"
            ElseIf DBIDNumber = 2 Then
                AnnotationTextSample = "Sample: Library #" & RS.Fields("SampleNo").Value & ", " & RS.Fields("Gem").Value & ", " & RS.Fields("TypeClassification").Value & ", " & RS.Fields("Color").Value & " diamond, LNT"
                ScatterGraph1.Caption = "Library #" & RS.Fields("SampleNo").Value & ": " & RS.Fields("Gem").Value & ", " & RS.Fields("TypeClassification").Value & ", " & RS.Fields("Color").Value & " diamond, LNT"
            Else
                ' Both ranges build identical text; they are separate tests, so a value outside
                ' both falls through with nothing assigned.
                If DBIDNumber >= 100 And DBIDNumber <= 999 Then
                    AnnotationTextSample = "Sample: Library #" & RS.Fields("SampleNo").Value & ", " & RS.Fields("Gem").Value & ", " & RS.Fields("TypeClassification").Value & ", " & RS.Fields("Color").Value
                    ScatterGraph1.Caption = "Library #" & RS.Fields("SampleNo").Value & ", " & RS.Fields("Gem").Value & ", " & RS.Fields("TypeClassification").Value & ", " & RS.Fields("Color").Value
                End If
                If DBIDNumber >= 1000 And DBIDNumber <= 1999 Then
                    AnnotationTextSample = "Sample: Library #" & RS.Fields("SampleNo").Value & ", " & RS.Fields("Gem").Value & ", " & RS.Fields("TypeClassification").Value & ", " & RS.Fields("Color").Value
                    ScatterGraph1.Caption = "Library #" & RS.Fields("SampleNo").Value & ", " & RS.Fields("Gem").Value & ", " & RS.Fields("TypeClassification").Value & ", " & RS.Fields("Color").Value
                End If
            End If


            ' The three-letter SpectrumType code maps to enumSpectrum. An unrecognised code, such
            ' as "FTR", leaves CurrentSpectrumType at its previous value, which the graph-type
            ' selection further down then uses.
            If SpectrumType = "RAM" Then CurrentSpectrumType = enumSpectrum.Raman
            If SpectrumType = "RAW" Then CurrentSpectrumType = enumSpectrum.RawSpectrometer
            If SpectrumType = "ABS" Then CurrentSpectrumType = enumSpectrum.Absorbance
            If SpectrumType = "TRA" Then CurrentSpectrumType = enumSpectrum.Transmittance
            If SpectrumType = "FTA" Then CurrentSpectrumType = enumSpectrum.FourierAbsorbance
            If SpectrumType = "FTT" Then CurrentSpectrumType = enumSpectrum.FourierTransmittance
            If SpectrumType = "FTS" Then CurrentSpectrumType = enumSpectrum.FourierTransform

            AnnotationTextReference = ""

            ' Both are closed before the plots are touched; by this point every needed field value
            ' has been copied into labels or variables.
            RS.Close()
            DBConn.Close()

            CurrentSpectrumExists = True
            ' The copied data becomes the primary spectrum in plot 0, with a second copy in plot
            ' 4. CurrentSpectrumExists is set just before, so GetMax and everything after run with
            ' a spectrum marked present.
            ScatterGraph1.Plots(PrimarySpectrum).PlotXYAppend(ReferenceXData, ReferenceYData)
            ScatterGraph1.Plots(4).PlotXYAppend(ReferenceXData, ReferenceYData)
            ToolStripButton17.Enabled = True
            SaveSpectrumToolStripMenuItem.Enabled = True
            GetMax()
            ' Plot 1 is emptied only after both appends, because it was the source of the data.
            ScatterGraph1.Plots(1).ClearData()
            DataGridView1.ClearSelection()
            ' Sleep blocks the UI thread for half a second before the panels are hidden and the
            ' form is repainted.
            Thread.Sleep(500)
            Panel1.Visible = False
            Panel2.Visible = False
            Refresh()
            ' Both datasets are cleared and refilled from their table adapters.
            ' ReferenceListsLocked is set again after each Fill and kept set until the end of the
            ' method.
            QuavaLiaDataSet.Clear()
            QuavaLiaDataSet2.Clear()
            List1TableAdapter.Fill(Me.QuavaLiaDataSet.List1) 'reload the spectrum ListView
            ReferenceListsLocked = True
            List2TableAdapter.Fill(QuavaLiaDataSet2.List2) 'reload the spectrum ListView
            ReferenceListsLocked = True
            ' Column 0 holds the id used in the query above. It and column 4 of DataGridView1, and
            ' column 0 of DataGridView2, are hidden again after the refill.
            DataGridView1.Columns(0).Visible = False
            DataGridView1.Columns(4).Visible = False
            DataGridView2.Columns(0).Visible = False
            GroupBox1.Enabled = True
            ToolsToolStripMenuItem.Enabled = True
            ' Selecting tab 0 moves off the library tab, so a repeated click on this item follows
            ' whichever path matches tab 0's Tag.
            TabControl1.SelectTab(0)
            ScatterGraph1.Cursors(0).Visible = False
            CursorLabel.Visible = False
            ClearPeakFinds()
            ClearAllSnapshotsToolStripMenuItem1.PerformClick() 'this has to be done to turn off the the primary spectrum and reset some things
            ' Plots 6 to 8 are cleared after the snapshot reset click rather than before it.
            ScatterGraph1.Plots(6).ClearData()
            ScatterGraph1.Plots(7).ClearData()
            ScatterGraph1.Plots(8).ClearData()

            RefreshSaturationWarning()
            ' The enum is mapped back to its three-letter code for ModifyGraphType. For example a
            ' record with SpectrumType "ABS" sets Absorbance above and calls
            ' ModifyGraphType("ABS") here. FourierRaman and "FTR" appear only in this selection,
            ' so that branch is reached only through a value left from an earlier load.
            If CurrentSpectrumType = enumSpectrum.Raman Then
                ModifyGraphType("RAM")
            ElseIf CurrentSpectrumType = enumSpectrum.RawSpectrometer Then
                ModifyGraphType("RAW")
            ElseIf CurrentSpectrumType = enumSpectrum.Absorbance Then
                ModifyGraphType("ABS")
            ElseIf CurrentSpectrumType = enumSpectrum.Transmittance Then
                ModifyGraphType("TRA")
            ElseIf CurrentSpectrumType = enumSpectrum.FourierAbsorbance Then
                ModifyGraphType("FTA")
            ElseIf CurrentSpectrumType = enumSpectrum.FourierTransmittance Then
                ModifyGraphType("FTT")
            ElseIf CurrentSpectrumType = enumSpectrum.FourierRaman Then
                ModifyGraphType("FTR")
            ElseIf CurrentSpectrumType = enumSpectrum.FourierTransform Then
                ModifyGraphType("FTS")
            End If
            ScatterGraph1.Plots(5).Visible = False
            ScatterGraph1.InteractionMode = NationalInstruments.UI.GraphInteractionModes.Pan
            ScatterGraph1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.PointSelection
            ' The trim and add-label items stay disabled while the graph cursor is hidden.
            TrimLeftOfCursorToolStripMenuItem.Enabled = False
            TrimRightOfCursorToolStripMenuItem.Enabled = False
            TrimToolStripMenuItem.Enabled = False
            AddLabelToolStripMenuItem.Enabled = False
            ListView1.SelectedItems.Clear()
            ' The locks are released last, the NM axis lock first, so RefreshSnapShotAnnotations
            ' and the graph refresh run with the axis lock cleared while list selection is still
            ' locked.
            RefreshNMAxisLocked = False
            RefreshSnapShotAnnotations()
            ScatterGraph1.Refresh()
            ReferenceListsLocked = False 'reenable listview selection routines
            Me.Cursor = Cursors.Default
        End If
    End Sub



End Class
