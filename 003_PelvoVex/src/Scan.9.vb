' Responds to a new row selection in the DataGridView2 reference list by opening that reference
' spectrum and filling the metadata panel from one RamanView2 query against the Access database at
' Module1.Databaselocation. The ID in column 0 of the current row is the only key. The record's
' SpectrumType picks one of three label layouts (RAM, FT types, ABS/TRA), and DBID picks special
' description text within them. SoftwareMode then decides what the library link shows and how the
' form-level AnnotationTextReference is built from it. RefreshNMAxisLocked stays True from before
' the spectrum is opened until just before RefreshSnapShotAnnotations, and ReferenceListsLocked
' turns the whole handler off.
Imports System.Math
Imports System.IO.Ports
Imports NationalInstruments.UI

Imports System.Runtime.InteropServices
Imports NationalInstruments.UI.WindowsForms
Imports System.ComponentModel


Partial Public Class Scan
    Inherits Form

    Public Sub DataGridView2_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles DataGridView2.SelectionChanged


        ' While the reference lists are locked, a selection change does nothing at all: no
        ' spectrum is opened and no labels change.
        If ReferenceListsLocked = True Then
            Exit Sub
        End If

        ' An empty grid, or a change that leaves no row selected, ends the handler before any
        ' state is touched, so RefreshNMAxisLocked is never left set by these exits.
        If DataGridView2.RowCount = 0 Then
            Exit Sub

        End If
        'DG2
        If DataGridView2.SelectedRows.Count = 0 Then
            Exit Sub
        End If


        ' Held True across the spectrum load and label updates, and cleared only near the end,
        ' just before RefreshSnapShotAnnotations runs.
        RefreshNMAxisLocked = True

        OpenAsNewSampleToolStripMenuItem.Enabled = True
        OpenAsSnapshotToolStripMenuItem.Enabled = True

        ' The reference spectrum is opened first, and the database metadata is read afterwards for
        ' the panel that becomes visible next.
        OpenSelectedDatabaseSpectrumBSForReference()

        Panel1.Visible = True

        Dim myConnection As ADODB.Connection
        Dim myRecordset As ADODB.Recordset
        Dim myCommand As ADODB.Command
        Dim MyQueryst As String
        Dim st As Object
        Dim st2 As String
        Dim st3 As Object
        Dim st4 As Object
        Dim Sptype As String
        Dim Dbid As Integer

        myConnection = New ADODB.Connection
        ' Uses the ACE OLE DB provider for .accdb files, and OLE DB Services=-1 leaves all
        ' provider services enabled. A new connection is opened on every selection change and
        ' closed at the end of the handler.
        myConnection.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Module1.Databaselocation & _
        ";OLE DB Services=-1;Persist Security Info=False;"
        myConnection.Open()

        myRecordset = New ADODB.Recordset
        ' A client-side, read-only keyset cursor is enough here, because the handler only reads
        ' fields of the returned record.
        myRecordset.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        myRecordset.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        myRecordset.LockType = ADODB.LockTypeEnum.adLockReadOnly

        ' The "?" placeholder is filled by the single positional parameter appended below, so the
        ' ID is never concatenated into the SQL.
        MyQueryst = "SELECT * FROM RamanView2 WHERE ID=?"

        myCommand = New ADODB.Command
        myCommand.ActiveConnection = myConnection
        myCommand.CommandText = MyQueryst
        ' The key comes from CurrentRow, not from SelectedRows, so the grid's current row must
        ' match the selection for the right record to load.
        myCommand.Parameters.Append(myCommand.CreateParameter("ID", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value))

        myRecordset.Open(myCommand)

        ' All fields below are read from the first record the query returns.
        Dbid = myRecordset("DBID").Value
        Sptype = myRecordset("SpectrumType").Value

        ' The three SpectrumType blocks are separate If statements. A type matching none of them
        ' leaves Label14, TextBox1, the time, resolution and boxcar labels as the previous
        ' selection set them.
        If Sptype = "RAM" Then


            If Dbid = 0 Then


                ' Synthetic or Artificial records add the classification, and the method if
                ' present. For example, Gem "Ruby", class "Synthetic", Color "Red", method "Flux"
                ' gives "Ruby, Synthetic, Red, Flux". Other classes give only "Ruby, Red".
                If myRecordset("TypeClassification").Value = "Synthetic" Or myRecordset("TypeClassification").Value = "Artificial" Then
                    Label14.Text = myRecordset("Gem").Value & ", " & myRecordset("TypeClassification").Value & ", " & myRecordset("Color").Value
                    If Not IsDBNull(myRecordset("SynthetisationMethod").Value) Then
                        Label14.Text = myRecordset("Gem").Value & ", " & myRecordset("TypeClassification").Value & ", " & myRecordset("Color").Value & ", " & myRecordset("SynthetisationMethod").Value
                    End If

                Else
                    Label14.Text = myRecordset("Gem").Value & ", " & myRecordset("Color").Value
                End If

                If Not IsDBNull(myRecordset("SpectraMemo").Value) Then

                    ' A "<red>" marker anywhere in the memo is removed from the shown text and
                    ' turns both memo controls red. Without the marker, ChangeTheme is called
                    ' instead. When the memo is DBNull, neither happens, so the fore colors stay
                    ' as they were.
                    If InStr(myRecordset("SpectraMemo").Value, "<red>") <> 0 Then
                        TextBox1.Text = Replace(myRecordset("SpectraMemo").Value, "<red>", "")
                        TextBox1.ForeColor = Color.Red
                        LabelN.Text = Replace(myRecordset("SpectraMemo").Value, "<red>", "")
                        LabelN.ForeColor = Color.Red
                    Else
                        TextBox1.Text = myRecordset("SpectraMemo").Value
                        LabelN.Text = myRecordset("SpectraMemo").Value
                        ChangeTheme(CurrentColorTheme)
                    End If

                Else
                    TextBox1.Text = ""
                    LabelN.Text = ""
                End If

            ElseIf Dbid = 1 Then
                ChangeTheme(CurrentColorTheme)
                ' DBID 1 and 2 compose the description from fields plus a temperature tag.
                ' Description "IIa", Gem "Diamond", Color "Colorless" yields "IIa type Diamond
                ' colorless diamond. RT (room temperature)." with the memo appended after a space
                ' if present.
                Label14.Text = myRecordset("Gem").Value & ", " & myRecordset("TypeClassification").Value & ", " & myRecordset("Color").Value & ", " & "RT"
                st = myRecordset("Description").Value
                st = st & " type " & myRecordset("Gem").Value & " " & LCase(myRecordset("Color").Value) & " diamond. RT (room temperature)."
                If Not IsDBNull(myRecordset("SpectraMemo").Value) Then
                    st = st & " " & myRecordset("SpectraMemo").Value
                End If
                TextBox1.Text = st
                LabelN.Text = st

            ElseIf Dbid = 2 Then
                ChangeTheme(CurrentColorTheme)
                Label14.Text = myRecordset("Gem").Value & ", " & myRecordset("TypeClassification").Value & ", " & myRecordset("Color").Value & ", " & "LNT"
                st3 = myRecordset("Description").Value
                st3 = st3 & " type " & myRecordset("Gem").Value & " " & LCase(myRecordset("Color").Value) & " diamond. LNT (liquid nitrogen temperature)."
                If Not IsDBNull(myRecordset("SpectraMemo").Value) Then
                    st3 = st3 & " " & myRecordset("SpectraMemo").Value
                End If
                TextBox1.Text = st3
                LabelN.Text = st3
            Else

                If Not IsDBNull(myRecordset("SpectraMemo").Value) Then
                    If InStr(myRecordset("SpectraMemo").Value, "<red>") <> 0 Then
                        TextBox1.Text = Replace(myRecordset("SpectraMemo").Value, "<red>", "")
                        LabelN.Text = Replace(myRecordset("SpectraMemo").Value, "<red>", "")
                        TextBox1.ForeColor = Color.Red
                        LabelN.ForeColor = Color.Red
                    Else
                        TextBox1.Text = myRecordset("SpectraMemo").Value
                        LabelN.Text = myRecordset("SpectraMemo").Value
                        ChangeTheme(CurrentColorTheme)
                    End If
                Else
                    TextBox1.Text = ""
                    LabelN.Text = ""
                End If

            End If


            ' For Raman records the time label reads "Exp. time:", and exposure time, resolution
            ' and boxcar are all shown, each blank when its field is DBNull.
            If Not IsDBNull(myRecordset("IntegrationTime").Value) Then
                Label17.Text = myRecordset("IntegrationTime").Value
            Else
                Label17.Text = ""
            End If

            Label17.Visible = True
            Label16.Text = "Exp. time:"
            Label16.Visible = True
            Label20.Visible = True
            Label21.Visible = True
            If Not IsDBNull(myRecordset("Res").Value) Then
                ' The resolution is followed by " cm" and two characters given by code point.
                Label21.Text = myRecordset("Res").Value & " cm" & ChrW(&H2C9) & ChrW(&HB9)
            Else
                Label21.Text = ""
            End If
            Label8.Visible = True
            Label46.Visible = True
            If Not IsDBNull(myRecordset("Boxcar").Value) Then
                Label46.Text = myRecordset("Boxcar").Value
            Else
                Label46.Text = ""
            End If

        End If

        If Sptype = "FTA" Or Sptype = "FTT" Or Sptype = "FTS" Then
            ChangeTheme(CurrentColorTheme)

            ' FT records put Description on a second line of Label14. The time and boxcar labels
            ' are hidden, and only the resolution stays visible.
            Label14.Text = myRecordset("Gem").Value & ", " & myRecordset("Color").Value & vbCrLf & myRecordset("Description").Value

            Label17.Visible = False
            Label16.Visible = False
            Label20.Visible = True
            Label21.Visible = True
            If Not IsDBNull(myRecordset("Res").Value) Then
                Label21.Text = myRecordset("Res").Value & " cm" & ChrW(&H2C9) & ChrW(&HB9)
            Else
                Label21.Text = ""
            End If
            Label8.Visible = False
            Label46.Visible = False

            ' Only these DBIDs get a composed diamond description. Gem "Diamond: Natural" with
            ' Color "Brown" and Description "Ia" yields "Ia type Natural brown diamond."
            If Dbid = 102 Or Dbid = 105 Or Dbid = 106 Or Dbid = 108 Or Dbid = 109 Or Dbid = 116 Then
                st4 = myRecordset("Description").Value
                st2 = Replace(myRecordset("Gem").Value, "Diamond: ", "")
                st4 = st4 & " type " & st2 & " " & LCase(myRecordset("Color").Value) & " diamond."
                If Not IsDBNull(myRecordset("SpectraMemo").Value) Then
                    st4 = st4 & " " & myRecordset("SpectraMemo").Value
                End If
                TextBox1.Text = st4
                LabelN.Text = st4

            Else

                ' The other FT records show the memo alone in both controls, or empty text when it
                ' is DBNull. These branches never set a red color.
                If Not IsDBNull(myRecordset("SpectraMemo").Value) Then
                    TextBox1.Text = myRecordset("SpectraMemo").Value
                Else
                    TextBox1.Text = ""
                End If

                If Not IsDBNull(myRecordset("SpectraMemo").Value) Then
                    LabelN.Text = myRecordset("SpectraMemo").Value
                Else
                    LabelN.Text = ""
                End If

            End If

        End If

        ' ABS and TRA records label the time as "Int. time:" and hide the resolution, which is the
        ' reverse of the FT layout.
        If Sptype = "ABS" Or Sptype = "TRA" Then
            ChangeTheme(CurrentColorTheme)

            Label14.Text = myRecordset("Gem").Value & ", " & myRecordset("Color").Value & vbCrLf & myRecordset("Description").Value

            If Not IsDBNull(myRecordset("IntegrationTime").Value) Then
                Label17.Text = myRecordset("IntegrationTime").Value
            Else
                Label17.Text = ""
            End If
            Label16.Text = "Int. time:"

            Label17.Visible = True
            Label16.Visible = True
            Label20.Visible = False
            Label21.Visible = False

            Label8.Visible = True
            Label46.Visible = True
            If Not IsDBNull(myRecordset("Boxcar").Value) Then
                Label46.Text = myRecordset("Boxcar").Value
            Else
                Label46.Text = ""
            End If

            ' DBID 102 is in this list and in the FT list, so which description it gets depends on
            ' SpectrumType. "Diamond: " is stripped from Gem the same way as for FT records.
            If Dbid = 102 Or Dbid = 1002 Or Dbid = 1003 Or Dbid = 1033 Or Dbid = 1034 Or Dbid = 1035 Or Dbid = 1036 Or Dbid = 1037 Or Dbid = 1038 Or Dbid = 1039 Or Dbid = 1040 Or Dbid = 1041 Or Dbid = 1042 Then

                Dim st5 As Object
                st5 = myRecordset("Description").Value
                Dim st6 As String
                st6 = Replace(myRecordset("Gem").Value, "Diamond: ", "")
                st5 = st5 & " type " & st6 & " " & LCase(myRecordset("Color").Value) & " diamond."
                If Not IsDBNull(myRecordset("SpectraMemo").Value) Then
                    st5 = st5 & " " & myRecordset("SpectraMemo").Value
                End If
                TextBox1.Text = st5
                LabelN.Text = st5

            Else

                If Not IsDBNull(myRecordset("SpectraMemo").Value) Then
                    TextBox1.Text = myRecordset("SpectraMemo").Value
                Else
                    TextBox1.Text = ""
                End If

                If Not IsDBNull(myRecordset("SpectraMemo").Value) Then
                    LabelN.Text = myRecordset("SpectraMemo").Value
                Else
                    LabelN.Text = ""
                End If

            End If

        End If

        ' Species and Averages are filled for every spectrum type, blank when DBNull.
        If Not IsDBNull(myRecordset("Species").Value) Then
            Label27.Text = myRecordset("Species").Value
        Else
            Label27.Text = ""
        End If


        If Not IsDBNull(myRecordset("Averages").Value) Then
            Label19.Text = myRecordset("Averages").Value
        Else
            Label19.Text = ""
        End If

        If SoftwareMode = "Ram" Then
            ' Only a database path containing "QuavaLia.accdb" shows the record id as an active
            ' link; any other database shows SampleNo with the link disabled.
            If InStr(Module1.Databaselocation, "QuavaLia.accdb") <> 0 Then

                ' Both the linked id and the unlinked SampleNo are written as the link text.
                ' Links(0) assumes the LinkLabel keeps its default single link.
                LinkLabel1.Text = myRecordset("id").Value
                LinkLabel1.Links(0).Enabled = True
            Else

                LinkLabel1.Text = myRecordset("SampleNo").Value
                LinkLabel1.Links(0).Enabled = False

            End If

        End If

        ' FTIR and UVN modes always show SampleNo with the link disabled, whatever database is
        ' open.
        If SoftwareMode = "FTIR" Then
            LinkLabel1.Text = myRecordset("SampleNo").Value
            LinkLabel1.Links(0).Enabled = False

        End If


        If SoftwareMode = "UVN" Then
            LinkLabel1.Text = myRecordset("SampleNo").Value
            LinkLabel1.Links(0).Enabled = False

        End If

        ' LabelID always shows the record's ID, whatever SoftwareMode is.
        LabelID.Text = myRecordset("ID").Value

        ' The "RRUFF" caption is shown when any one of the three references is present. Each
        ' reference label is then shown or hidden on its own.
        If Not IsDBNull(myRecordset("Spectra1RRUFFReference1").Value) Or Not IsDBNull(myRecordset("Spectra1RRUFFReference2").Value) Or Not IsDBNull(myRecordset("Spectra1RRUFFReference3").Value) Then
            Label24.Visible = True
        Else
            Label24.Visible = False
        End If

        If Not IsDBNull(myRecordset("Spectra1RRUFFReference1").Value) Then
            RRUFF1.Text = myRecordset("Spectra1RRUFFReference1").Value
            ' Only the first reference is copied into the edit box, and the box is cleared when
            ' that reference is DBNull.
            rruffeditbox.Text = myRecordset("Spectra1RRUFFReference1").Value
            RRUFF1.Visible = True
        Else
            RRUFF1.Text = ""
            rruffeditbox.Text = ""
            RRUFF1.Visible = False
        End If

        If Not IsDBNull(myRecordset("Spectra1RRUFFReference2").Value) Then
            RRUFF2.Text = myRecordset("Spectra1RRUFFReference2").Value
            RRUFF2.Visible = True
        Else
            RRUFF2.Text = ""
            RRUFF2.Visible = False
        End If

        If Not IsDBNull(myRecordset("Spectra1RRUFFReference3").Value) Then
            RRUFF3.Text = myRecordset("Spectra1RRUFFReference3").Value
            RRUFF3.Visible = True
        Else
            RRUFF3.Text = ""
            RRUFF3.Visible = False
        End If
        ' IntCorr and SavGol each have three states: "Yes", "No", or blank when the field is
        ' DBNull.
        If Not IsDBNull(myRecordset("IntCorr").Value) Then
            If myRecordset("IntCorr").Value = True Then
                Label73.Text = "Yes"
            Else
                Label73.Text = "No"
            End If
        Else
            Label73.Text = ""
        End If

        If Not IsDBNull(myRecordset("SavGol").Value) Then
            If myRecordset("SavGol").Value = True Then
                Label75.Text = "Yes"
            Else
                Label75.Text = "No"
            End If
        Else
            Label75.Text = ""
        End If


        AdjustScaleVisibility(True)

        ' The cursor, its label and plot 5 are hidden for the newly shown reference, and the trim
        ' menu items that work relative to the cursor are disabled further down.
        CursorLabel.Visible = False
        ScatterGraph1.Cursors(0).Visible = False
        ScatterGraph1.Plots(5).Visible = False
        ' The reference's laser wavelength is used only when no current sample spectrum exists, so
        ' a loaded sample keeps its own value. A DBNull laser field gives 0.
        If CurrentSpectrumExists = False Then
            If Not IsDBNull(myRecordset("Laser").Value) Then
                CurrentSpectrumLaserWavelength = myRecordset("Laser").Value
            Else
                CurrentSpectrumLaserWavelength = 0
            End If
        End If

        ' In every mode, " (Scaled to sample)" is added only when auto-scale is checked and a
        ' current spectrum exists. Link "1234" with Label14 "Ruby, Red" gives "Ref: Library #1234,
        ' Ruby, Red (Scaled to sample)". A SoftwareMode other than the three tested leaves
        ' AnnotationTextReference unchanged.
        If SoftwareMode = "Ram" Then
            If CheckBoxAutoScale.Checked = True Then
                If CurrentSpectrumExists = True Then
                    AnnotationTextReference = "Ref: Library #" & LinkLabel1.Text & ", " & Label14.Text & " (Scaled to sample)"
                Else

                    AnnotationTextReference = "Ref: Library #" & LinkLabel1.Text & ", " & Label14.Text
                End If
            Else

                AnnotationTextReference = "Ref: Library #" & LinkLabel1.Text & ", " & Label14.Text
            End If

        End If

        If SoftwareMode = "UVN" Then
            If CheckBoxAutoScale.Checked = True Then
                If CurrentSpectrumExists = True Then

                    AnnotationTextReference = "Ref: Library #" & LinkLabel1.Text & ", " & Label14.Text & " (Scaled to sample)"
                Else

                    AnnotationTextReference = "Ref: Library #" & LinkLabel1.Text & ", " & Label14.Text
                End If
            Else

                AnnotationTextReference = "Ref: Library #" & LinkLabel1.Text & ", " & Label14.Text
            End If

        End If

        If SoftwareMode = "FTIR" Then
            If CheckBoxAutoScale.Checked = True Then
                If CurrentSpectrumExists = True Then

                    AnnotationTextReference = "Ref: Library #" & LinkLabel1.Text & ", " & Label14.Text & " (Scaled to sample)"
                Else

                    AnnotationTextReference = "Ref: Library #" & LinkLabel1.Text & ", " & Label14.Text
                End If
            Else

                AnnotationTextReference = "Ref: Library #" & LinkLabel1.Text & ", " & Label14.Text
            End If


        End If

        ' Peak finds on plot 1 are cleared, so markers from the previous reference do not stay on
        ' the new one.
        ClearPeakFindsOfPlot(1)


        ' The lock is released before RefreshSnapShotAnnotations, so that call runs with
        ' RefreshNMAxisLocked False and can use the new AnnotationTextReference.
        RefreshNMAxisLocked = False
        RefreshSnapShotAnnotations()

        ' The graph returns to range editing, with zoom around a point as its default mode.
        ScatterGraph1.InteractionMode = GraphInteractionModes.EditRange
        ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomAroundPoint

        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False

        ' The recordset is closed before its connection. Neither is closed if an earlier step
        ' throws.
        myRecordset.Close()
        myConnection.Close()


    End Sub


End Class
