''' <summary>
''' Diamond color grading against a master set (tables MS, MSStones and MSData of
''' DiaColorDatabase). The current spectrum and every master stone spectrum are reduced to one
''' color value: the mean absorbance in the set's trim range, measured from the mean absorbance
''' in its normalize range (optionally after a 5-point Savitzky-Golay smoothing). The stone is
''' graded by where its value falls among the master stones, which are listed by position.
''' Master sets are edited in DiaColorMasterSets, which calls RefreshMasterSetSelector and
''' RefreshMasterSetData when it closes.
''' </summary>
Public Class DiaColor

    ' SetIDs(i) is the ID of the master set of the selector's item i.
    Private SetIDs() As Integer
    Private TrimMin, TrimMax, NormMin, NormMax As Double
    Private UseSavGol As Boolean
    Private StoneNames() As String
    Private StoneValues() As Double
    Private StoneCount As Integer = 0

    Private Sub DiaColor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The master sets are kept in the library database of the current mode unless a
        ' database was chosen for them before.
        If DiaColorDatabase = "" Then DiaColorDatabase = Databaselocation
        RefreshMasterSetSelector()
        RefreshMasterSetData()
    End Sub

    Private Function OpenConnection() As ADODB.Connection
        Dim cn As New ADODB.Connection
        cn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & DiaColorDatabase & ";OLE DB Services=-1;Persist Security Info=False;"
        cn.Open()
        Return cn
    End Function

    Private Function Query(ByVal cn As ADODB.Connection, ByVal SQL As String, ByVal ParamArray Values() As Object) As ADODB.Recordset
        Dim com As New ADODB.Command
        com.ActiveConnection = cn
        com.CommandText = SQL
        Return com.Execute(, Values)
    End Function

    ''' <summary>
    ''' Fills the selector with the active master sets in their show order, keeping the selected
    ''' set when it is still there.
    ''' </summary>
    Public Sub RefreshMasterSetSelector()
        Dim SelectedID As Integer = -1
        If ComboBoxMasterSet.SelectedIndex >= 0 Then SelectedID = SetIDs(ComboBoxMasterSet.SelectedIndex)

        ComboBoxMasterSet.Items.Clear()

        Dim cn As ADODB.Connection = OpenConnection()
        Dim rs As ADODB.Recordset = Query(cn, "SELECT * FROM MS ORDER BY ShowOrder")
        While rs.EOF = False
            If rs.Fields("Active").Value = True Then
                ReDim Preserve SetIDs(ComboBoxMasterSet.Items.Count)
                SetIDs(ComboBoxMasterSet.Items.Count) = CInt(rs.Fields("ID").Value)
                ComboBoxMasterSet.Items.Add(CStr(rs.Fields("SetName").Value))
            End If
            rs.MoveNext()
        End While
        rs.Close()
        cn.Close()

        If ComboBoxMasterSet.Items.Count > 0 Then
            Dim Index As Integer = 0
            For i As Integer = 0 To ComboBoxMasterSet.Items.Count - 1
                If SetIDs(i) = SelectedID Then
                    Index = i
                    Exit For
                End If
            Next
            ComboBoxMasterSet.SelectedIndex = Index
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected set's ranges and master stones and computes each stone's color value.
    ''' </summary>
    Public Sub RefreshMasterSetData()
        ListView1.Items.Clear()
        StoneCount = 0
        LabelResult.Text = ""
        If ComboBoxMasterSet.SelectedIndex < 0 Then Exit Sub

        Dim SetID As Integer = SetIDs(ComboBoxMasterSet.SelectedIndex)
        Dim cn As ADODB.Connection = OpenConnection()

        Dim rs As ADODB.Recordset = Query(cn, "SELECT * FROM MS WHERE ID = ?", SetID)
        If rs.EOF Then
            rs.Close()
            cn.Close()
            Exit Sub
        End If
        TrimMin = CDbl(rs.Fields("DefaultTrimMin").Value)
        TrimMax = CDbl(rs.Fields("DefaultTrimMax").Value)
        NormMin = CDbl(rs.Fields("DefaultNormalizeMin").Value)
        NormMax = CDbl(rs.Fields("DefaultNormalizeMax").Value)
        UseSavGol = CBool(rs.Fields("UseSavGol").Value)
        rs.Close()

        Dim Stones As ADODB.Recordset = Query(cn, "SELECT * FROM MSStones WHERE SetID = ? ORDER BY ShowOrder", SetID)
        While Stones.EOF = False
            Dim Name As String = CStr(Stones.Fields("Stone").Value)
            Dim Item As New ListViewItem(Name)
            Item.SubItems.Add(CStr(Stones.Fields("Position").Value))
            Item.SubItems.Add(CStr(Stones.Fields("Weight").Value))

            Dim X(-1) As Double
            Dim Y(-1) As Double
            Dim Points As ADODB.Recordset = Query(cn, "SELECT * FROM MSData WHERE MSStonesID = ? ORDER BY Wavelength", Stones.Fields("ID").Value)
            While Points.EOF = False
                ReDim Preserve X(X.Length)
                ReDim Preserve Y(Y.Length)
                X(UBound(X)) = CDbl(Points.Fields("Wavelength").Value)
                Y(UBound(Y)) = CDbl(Points.Fields("Abs").Value)
                Points.MoveNext()
            End While
            Points.Close()

            Dim Value As Double = ColorValue(X, Y)
            If Double.IsNaN(Value) Then
                Item.SubItems.Add("no spectrum")
            Else
                Item.SubItems.Add(Value.ToString("0.0000"))
                ReDim Preserve StoneNames(StoneCount)
                ReDim Preserve StoneValues(StoneCount)
                StoneNames(StoneCount) = Name
                StoneValues(StoneCount) = Value
                StoneCount += 1
            End If
            ListView1.Items.Add(Item)
            Stones.MoveNext()
        End While
        Stones.Close()
        cn.Close()
    End Sub

    ''' <summary>
    ''' Mean absorbance in the trim range minus the mean absorbance in the normalize range; NaN
    ''' when either range holds no point.
    ''' </summary>
    Private Function ColorValue(ByVal X() As Double, ByVal Y() As Double) As Double
        Dim Ys() As Double = Y
        If UseSavGol And Y.Length >= 5 Then
            ReDim Ys(UBound(Y))
            For i As Integer = 0 To UBound(Y)
                If i < 2 Or i > UBound(Y) - 2 Then
                    Ys(i) = Y(i)
                Else
                    Ys(i) = (-3 * Y(i - 2) + 12 * Y(i - 1) + 17 * Y(i) + 12 * Y(i + 1) - 3 * Y(i + 2)) / 35
                End If
            Next
        End If

        Dim SumT, SumN As Double
        Dim CountT, CountN As Integer
        For i As Integer = 0 To UBound(X)
            If X(i) >= TrimMin And X(i) <= TrimMax Then
                SumT += Ys(i)
                CountT += 1
            End If
            If X(i) >= NormMin And X(i) <= NormMax Then
                SumN += Ys(i)
                CountN += 1
            End If
        Next
        If CountT = 0 Or CountN = 0 Then Return Double.NaN
        Return SumT / CountT - SumN / CountN
    End Function

    Private Sub ComboBoxMasterSet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMasterSet.SelectedIndexChanged
        RefreshMasterSetData()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CurrentSpectrumExists = False Then
            MsgBox("Open or acquire an absorption spectrum first and then try again.", , "No active spectrum")
            Exit Sub
        End If
        If StoneCount = 0 Then
            MsgBox("The selected master set has no master stone spectra.", , "Notice")
            Exit Sub
        End If

        Dim XData As Object = Scan.ScatterGraph1.Plots(PrimarySpectrum).GetXData()
        Dim YData As Object = Scan.ScatterGraph1.Plots(PrimarySpectrum).GetYData()
        Dim X(UBound(XData)) As Double
        Dim Y(UBound(XData)) As Double
        For i As Integer = 0 To UBound(XData)
            X(i) = CDbl(XData(i))
            Y(i) = CDbl(YData(i))
        Next

        Dim Value As Double = ColorValue(X, Y)
        If Double.IsNaN(Value) Then
            MsgBox("The spectrum does not cover the wavelength ranges of this master set.", , "Notice")
            Exit Sub
        End If

        ' The masters are taken in order of their color value; the stone lies at or between
        ' two of them, or beyond the first or the last.
        Dim Keys(StoneCount - 1) As Double
        Dim Order(StoneCount - 1) As Integer
        For i As Integer = 0 To StoneCount - 1
            Keys(i) = StoneValues(i)
            Order(i) = i
        Next
        Array.Sort(Keys, Order)

        Dim Grade As String
        If Value <= StoneValues(Order(0)) Then
            Grade = StoneNames(Order(0)) & " or better"
        ElseIf Value >= StoneValues(Order(UBound(Order))) Then
            Grade = StoneNames(Order(UBound(Order))) & " or below"
        Else
            Grade = ""
            For k As Integer = 0 To UBound(Order) - 1
                Dim Low As Double = StoneValues(Order(k))
                Dim High As Double = StoneValues(Order(k + 1))
                If Value >= Low And Value <= High Then
                    If Value - Low <= High - Value Then
                        Grade = StoneNames(Order(k)) & " (between " & StoneNames(Order(k)) & " and " & StoneNames(Order(k + 1)) & ")"
                    Else
                        Grade = StoneNames(Order(k + 1)) & " (between " & StoneNames(Order(k)) & " and " & StoneNames(Order(k + 1)) & ")"
                    End If
                    Exit For
                End If
            Next
        End If

        LabelResult.Text = "Color value " & Value.ToString("0.0000") & vbCrLf & "Grade: " & Grade
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        TopMost = False
        DiaColorMasterSets.Owner = Me
        DiaColorMasterSets.Show()
        DiaColorMasterSets.TopMost = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
