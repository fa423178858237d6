' A form that marks peak positions on a spectrum graph and reveals its analysis panels. Choosing a
' list row reads an ID from the first column and clears earlier peak cursors. It then looks up
' that ID's peaks in the PolymersPeakList table of the Access database at Module1.Databaselocation
' and adds a cursor wherever a peak equals an X value of the first plot. CheckBox1 dismisses the
' disclaimer, shows the graphs and replays the two result labels, and CheckBox2 closes the form.
Imports ADODB.Recordset
Imports System.Media

Public Class EmeOil


    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

        Dim Selected As Color = Color.Black
        ' Deselecting also raises this event, so an empty selection exits before the graph is
        ' changed.
        If ListView1.SelectedItems.Count = 0 Then

            Exit Sub

        End If
        Dim Lengte As String
        Dim YData
        Dim XData

        Dim i As Integer
        Dim DbConnection As ADODB.Connection
        Dim RecordsetPolymer As ADODB.Recordset


        Lengte = ListView1.SelectedItems(0).SubItems(0).Text

        ' The loop stops at index 1, so the annotation at index 0 is kept whatever its tag; InStr
        ' returns a nonzero position when the tag contains the text.
        For i = ScatterGraph1.Annotations.Count - 1 To 1 Step -1
            If InStr(ScatterGraph1.Annotations.Item(i).Tag, "FTIRApplication") Then
                ScatterGraph1.Annotations.Item(i).Dispose()

            End If
        Next

        ' Removes cursors added by an earlier selection; as above, index 0 is never removed.
        For i = ScatterGraph1.Cursors.Count - 1 To 1 Step -1
            If InStr(ScatterGraph1.Cursors.Item(i).Tag, "LocationCursor") Then
                ScatterGraph1.Cursors.Item(i).Dispose()

            End If
        Next

        YData = ScatterGraph1.Plots.Item(0).GetYData
        XData = ScatterGraph1.Plots.Item(0).GetXData

        Dim IdValue As Long
        ' A first column that is not numeric exits before any connection is opened, and only the
        ' parsed number reaches the SQL text.
        If Not Long.TryParse(Lengte, IdValue) Then
            Exit Sub
        End If

        DbConnection = New ADODB.Connection
        DbConnection.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Module1.Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
        DbConnection.Open()

        RecordsetPolymer = New ADODB.Recordset
        RecordsetPolymer.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        RecordsetPolymer.CursorType = ADODB.CursorTypeEnum.adOpenDynamic
        RecordsetPolymer.LockType = ADODB.LockTypeEnum.adLockOptimistic
        RecordsetPolymer.Open("SELECT * FROM PolymersPeakList WHERE ID=" & IdValue.ToString(), DbConnection)

        Dim Darkgrey As Color = Color.Red

        While RecordsetPolymer.EOF = False
            For i = 0 To UBound(XData)

                ' The match is exact, so a Peak of 1650 marks an X value of exactly 1650 but not
                ' 1650.5, and a repeated X value gets one cursor per copy.
                If XData(i) = RecordsetPolymer.Fields.Item("Peak").Value Then
                    Dim Cursor = LocationCursor.Clone
                    Cursor.visible = True
                    ' This tag lets the next selection find and remove the cursor.
                    Cursor.tag = "LocationCursor"
                    Cursor.xposition = XData(i)
                    Cursor.yposition = 0
                    ScatterGraph1.Cursors.Add(Cursor)
                End If
            Next i
            RecordsetPolymer.MoveNext()
        End While

        RecordsetPolymer.Close()
        DbConnection.Close()

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Me.CheckBox1.ForeColor = Color.LimeGreen
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ' Refresh first paints the green text, then the UI thread blocks for 1.1 seconds under the
        ' wait cursor.
        Threading.Thread.Sleep(1100)

        ' The label texts are saved before the labels are cleared so they can be written back
        ' scrolling once the panels are shown.
        Dim EnhancementLevelStr As String = LabelR2.Text
        Dim EnhancementDegreeStr As String = LabelR3.Text

        Me.LabelR2.Text = ""
        Me.LabelR3.Text = ""

        Me.PanelDisclaimer.Visible = False
        ' The flag in Module1 records that the disclaimer was dismissed.
        Module1.FTIRClarityEnhancementAnalysisDisclaimerVisible = False
        Me.Refresh()

        Me.Panel2.Visible = True
        Me.Refresh()
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.ScatterGraph1.Visible = True
        Me.Refresh()
        Me.ScatterGraph2.Visible = True
        Me.Refresh()
        Me.Panel1.Visible = True

        Me.Refresh()

        WriteTextScrolling(Me.LabelR2, EnhancementLevelStr, 15)
        WriteTextScrolling(Me.LabelR3, EnhancementDegreeStr, 15)

        Me.Panel2.Focus()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub PanelDisclaimer_Paint(sender As Object, e As PaintEventArgs) Handles PanelDisclaimer.Paint

    End Sub
    Private Sub EmeOil_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    Private Sub ListView1_DrawItem(sender As Object, e As DrawListViewItemEventArgs) Handles ListView1.DrawItem
    End Sub
    Private Sub ScatterGraph1_PlotDataChanged(sender As Object, e As NationalInstruments.UI.XYPlotDataChangedEventArgs) Handles ScatterGraph1.PlotDataChanged
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        ' Any change to CheckBox2, checking or unchecking, closes the form.
        Me.Close()
    End Sub
End Class
