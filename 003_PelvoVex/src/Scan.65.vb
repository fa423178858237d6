Imports System.IO

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Follows the item picked in the Files list (ListView1). The file actions are enabled to match
    ''' it (image index 2 is a spectrum file, 0 a folder). A spectrum file is drawn on plot 1, and its
    ''' name, "# Material=" and "# Color=" go to Label39, Label23 and Label13, which the snapshot
    ''' commands read to name the copy of plot 1.
    ''' </summary>
    Public Sub FileItemChanged()
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        Dim Item As ListViewItem = ListView1.SelectedItems(0)
        Dim IsFile As Boolean = (Item.ImageIndex = 2)

        OpenAsNewSampleToolStripMenuItem.Enabled = IsFile
        OpenAsSnapshotToolStripMenuItem.Enabled = IsFile
        Button10.Enabled = IsFile
        CopyToolStripMenuItem1.Enabled = IsFile
        DeleteFileToolStripMenuItem.Enabled = IsFile Or Item.ImageIndex = 0
        If Not IsFile Then Exit Sub

        Dim XData(-1) As Double
        Dim YData(-1) As Double
        Label39.Text = Item.Text
        Label23.Text = ""
        Label13.Text = ""
        ' Data lines are "x,y" or "x<Tab>y"; header lines start with "#", and "#EOF" ends the data.
        For Each Line As String In File.ReadAllLines(ReadDir & "/" & Item.Text)
            Line = Trim(Line)
            If Line = "#EOF" Then Exit For
            If Line.StartsWith("# Material=") Then Label23.Text = Line.Substring(11)
            If Line.StartsWith("# Color=") Then Label13.Text = Line.Substring(8)
            If Line <> "" And Not Line.StartsWith("#") Then
                Dim Separator As String = vbTab
                If InStr(Line, ",") <> 0 Then Separator = ","
                Dim Parts() As String = Split(Line, Separator)
                If UBound(Parts) >= 1 Then
                    ReDim Preserve XData(XData.Length)
                    ReDim Preserve YData(YData.Length)
                    XData(UBound(XData)) = Val(Trim(Parts(0)))
                    YData(UBound(YData)) = Val(Trim(Parts(1)))
                End If
            End If
        Next
        ScatterGraph1.Plots(1).ClearData()
        ScatterGraph1.Plots(1).PlotXYAppend(XData, YData)
    End Sub

End Class
