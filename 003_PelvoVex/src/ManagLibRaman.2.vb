Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.IO.File

Partial Public Class ManagLibRaman
    Inherits System.Windows.Forms.Form

#Region "  Form Load"

    ''' <summary>
    ''' Call only once per connection; ADO raises an error when Open is called on a connection that
    ''' is already open. "OLE DB Services=-1" leaves all OLE DB services, including session pooling,
    ''' switched on.
    ''' </summary>
    Public Sub OpenDatabaseConnection()

        ' Sub to locate and connect to the Database

        'Connection string for MS Access Database
        cn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"

        ' Open connection with the database.
        cn.Open()

    End Sub

    Private Sub ManagLibRaman_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The filter queries below and populateGrid all use cn, so the connection must be open
        ' before anything else in Load.
        OpenDatabaseConnection()

        Me.Text = "Fabrikam Library Manager - Database: " & Databaselocation

        ComboBoxFilter.Items.Clear() ' Clear items from combobox

        ' The mode must be exactly "Ram", "FTIR" or "UVN". Any other value leaves the filter
        ' empty, and populateGrid then adds no rows.
        If SoftwareMode = "Ram" Then

            ' Runs when SoftwareMode = Raman

            Panel1.Visible = True ' Make panel1 visible
            Panel2.Visible = True ' Make panel2 visible

            Panel1.Enabled = True ' Enable panel1
            Panel2.Enabled = True ' Enable panel2

            LabelBroad.Text = "Broad range (PL) spectrum:" ' Change the label text
            LabelTypefilter.Text = "Raman & Photoluminescence spectra" ' Change the label text

            LabelGroup.Visible = True ' Make Label visible
            ComboBoxGroup.Visible = True ' Make combobox visible
            ComboBoxGroup.Enabled = True ' Enable the combobox

            ' filters in database for group 0

            Dim rs As New ADODB.Recordset
            Dim strSQL As String

            rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rs.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
            rs.LockType = ADODB.LockTypeEnum.adLockReadOnly
            ' Ordered by id with no "Show All" entry, because populateGrid reads positions 0, 1
            ' and 2 of this list directly as DBID 0, 1 and 2.
            strSQL = "SELECT * FROM dbid WHERE [Group]=0 AND Published=True ORDER BY id"
            rs.Open(strSQL, cn)
            Do While rs.EOF = False
                ComboBoxFilter.Items.Add(rs.Fields("dbidname").Value)
                rs.MoveNext()
            Loop
            ' There must be at least one published group-0 row. With none, index 0 does not exist
            ' and this assignment throws.
            ComboBoxFilter.SelectedIndex = 0
            rs.Close()

            ' default filter based on current mode
            ComboBoxFilter.SelectedIndex = 0

        ElseIf SoftwareMode = "FTIR" Then


            ComboBoxFilter.Items.Clear() ' clear items from combobox

            LabelTypefilter.Text = "FTIR spectra" ' change label text
            LabelBroad.Text = "Spectrum:" ' change label text

            Panel1.Enabled = False ' disable panel 1
            Panel1.Visible = False ' hide panel 1

            ' Panel1 is hidden in this mode, so Panel2 moves into its place.
            Panel2.Left = Panel1.Left ' align panel 2 left edge with panel 1

            Label13.Text = "Resolution:" ' change label text

            Label20.Visible = False ' hide BoxCar label
            TextBoxPLLaser.Visible = False ' hide BoxCar combobox

            ScatterGraph2.XAxes(0).Inverted = True ' invert x-axis on  spectrum graph

            ComboBoxType.DropDownWidth = 350 ' increase drop down width of type combobox

            ' Label20 and TextBoxPLLaser were hidden above, so the averages controls move into the
            ' space they left.
            Label14.Left = Label20.Left ' move averages label to boxcar position
            TextBoxPLAverages.Left = TextBoxPLLaser.Left ' move averages textbox to boxcar position

            LabelGroup.Visible = True ' show group label
            ComboBoxGroup.Visible = True ' show group combobox
            ComboBoxGroup.Enabled = True ' activate the combobox

            ' filters in database for group 100

            Dim rs As New ADODB.Recordset
            Dim strSQL As String

            rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rs.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
            rs.LockType = ADODB.LockTypeEnum.adLockReadOnly
            ' Sorting by name is fine here because populateGrid looks these entries up by name,
            ' not by position.
            strSQL = "SELECT * FROM dbid WHERE [Group]=100 AND Published=True ORDER BY dbidname"
            rs.Open(strSQL, cn)
            ' "Show All" must stay at index 0; populateGrid treats index 0 as "no DBID filter".
            ComboBoxFilter.Items.Add("Show All") 'add show all
            Do Until rs.EOF = True 'loop till eof
                ComboBoxFilter.Items.Add(rs.Fields("dbidname").Value)
                rs.MoveNext()
            Loop
            ComboBoxFilter.SelectedIndex = 0 'default filter
            rs.Close()

        ElseIf SoftwareMode = "UVN" Then

            LabelTypefilter.Text = "UV-Vis-NIR Spectra" ' change label
            LabelBroad.Text = "Spectrum:" ' change label
            Label13.Text = "Int. time:" ' change label

            Panel1.Enabled = False ' disable panel 1 (broad range spectrum)
            Panel1.Visible = False ' hide panel 1 (broad range spectrum)
            Panel2.Left = Panel1.Left ' align panel 2
            Label20.Text = "BoxCar:" ' change boxcar label

            LabelGroup.Visible = True ' show group  label
            ComboBoxGroup.Visible = True ' show group combobox
            ComboBoxGroup.Enabled = True ' activate group combobox

            ' filters in database for group 1000

            Dim rs As New ADODB.Recordset
            Dim strSQL As String

            rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rs.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
            rs.LockType = ADODB.LockTypeEnum.adLockReadOnly
            strSQL = "SELECT * FROM dbid WHERE [Group]=1000 AND Published=True ORDER BY dbidname"
            rs.Open(strSQL, cn)
            ComboBoxFilter.Items.Clear()
            ComboBoxFilter.Items.Add("Show All")
            Do Until rs.EOF = True
                ComboBoxFilter.Items.Add(rs.Fields("dbidname").Value)
                rs.MoveNext()
            Loop
            ComboBoxFilter.SelectedIndex = 0
            rs.Close()
        End If

        ' Populate grid
        populateGrid()

    End Sub ' Management library base form load sub

#End Region

#Region "   Form Components - Form Population"

    ''' <summary>
    ''' Rebuilds the grid from scratch for the current mode and filter. In Raman mode only positions
    ''' 0 to 2 set a query, so any other index leaves strSQL empty when it is opened.
    ''' </summary>
    Public Sub populateGrid()

        ' Sub to populate the grid

        Dim rs As New ADODB.Recordset
        Dim strSQL As String

        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
        rs.LockType = ADODB.LockTypeEnum.adLockReadOnly

        Dim myDBID As Integer

        strSQL = ""

        Dim rs1 As New ADODB.Recordset
        Dim strSQL1 As String

        rs1.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs1.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
        rs1.LockType = ADODB.LockTypeEnum.adLockReadOnly

        strSQL1 = ""

        If SoftwareMode = "Ram" Then

            ' SoftwareMode = Raman

            If ComboBoxFilter.SelectedIndex = 0 Then

                ' Item selected in filter = Raman & PL group

                strSQL = "SELECT * FROM ViewManagLibRaman1 WHERE [Group]=0 AND DBID=0 ORDER BY SampleNo, Gem, Color, Type"

                Panel1.BackColor = Color.LightSteelBlue ' Change backcolor of panel 1

                Panel2.BackColor = Color.LightSteelBlue ' Change backcolor of panel 2

                Panel1.Enabled = True ' Enable panel 1

                Panel2.Enabled = True ' Enable panel 2

                DataGridView1.Columns(2).Width = 145 ' Modify width of column 2
                DataGridView1.Columns(2).HeaderText = "Gem/material" ' Change text of column 2
                DataGridView1.Columns(3).Width = 110 ' Modify width of column 3
                DataGridView1.Columns(3).HeaderText = "Color" ' Change text of column 3
                DataGridView1.Columns(4).Width = 145 ' Modify width of column 4
                DataGridView1.Columns(4).HeaderText = "Type" ' Change text of column 4

                Label3.Text = "Gem:" ' Change text of label 3

            End If

            If ComboBoxFilter.SelectedIndex = 1 Then

                ' Item selected in filter = Raman group

                strSQL = "SELECT * FROM ViewManagLibRaman1 WHERE [Group]=0 AND DBID=1 ORDER BY SampleNo, Gem, Color, Type"

                Panel1.BackColor = Color.Transparent ' Panel 1 transparent
                Panel2.BackColor = Color.LightSteelBlue ' Panel 2 color

                Panel1.Enabled = False ' Disable panel 1
                Panel2.Enabled = True ' Enable panel 2

                ' Only the heading and width change; the column is still filled from the Gem field
                ' below.
                DataGridView1.Columns(2).Width = 80 ' Modify width of column 2
                DataGridView1.Columns(2).HeaderText = "FTIR" ' Change text of column 2
                DataGridView1.Columns(3).Width = 175 ' Modify width of column 3
                DataGridView1.Columns(3).HeaderText = "Color" ' Change text of column 3
                DataGridView1.Columns(4).Width = 145 ' Modify width of colun 4
                DataGridView1.Columns(4).HeaderText = "Type" ' Change text of column 4

                Label3.Text = "FTIR Type:"

            End If

            If ComboBoxFilter.SelectedIndex = 2 Then ' Item selected in filter = PL Group

                strSQL = "SELECT * FROM ViewManagLibRaman1 WHERE [Group]=0 AND DBID=2 ORDER BY SampleNo, Gem, Color, Type"

                Panel1.BackColor = Color.Transparent ' Panel 1 transparent
                Panel2.BackColor = Color.LightSteelBlue ' Panel 2 color

                Panel1.Enabled = False ' Disable panel 1
                Panel2.Enabled = True ' Enable panel 2

                DataGridView1.Columns(2).Width = 80 ' Modify width of column 2
                DataGridView1.Columns(2).HeaderText = "FTIR" ' Change text of column 2
                DataGridView1.Columns(3).Width = 175 ' Modify width of column 3
                DataGridView1.Columns(3).HeaderText = "Color" ' Change text of column 3
                DataGridView1.Columns(4).Width = 145 ' Modify width of colun 4
                DataGridView1.Columns(4).HeaderText = "Type" ' Change text of column 4

                Label3.Text = "FTIR Type:"

            End If


            rs.Open(strSQL, cn)

            DataGridView1.Rows.Clear() ' Clear rows from gridview1

            While Not rs.EOF

                ' Column 0 holds the record ID that SelChanged passes on to OpenLibData, so it
                ' must stay the first column.
                If ComboBoxFilter.SelectedIndex = 0 Then

                    ' Add rows to the grid

                    Dim row1() As String = {rs.Fields("ID").Value, "" & rs.Fields("SampleNo").Value, "" & rs.Fields("Gem").Value, "" & rs.Fields("Color").Value, "" & rs.Fields("TypeClassification").Value} ' add variables to array
                    Me.DataGridView1.Rows.Add(row1) ' add row to gridview

                End If

                If ComboBoxFilter.SelectedIndex = 1 Or ComboBoxFilter.SelectedIndex = 2 Then

                    ' Add rows to the grid

                    Dim row() As String = {rs.Fields("ID").Value, "" & rs.Fields("SampleNo").Value, "" & rs.Fields("Gem").Value, "" & rs.Fields("Color").Value, "" & rs.Fields("TypeClassification").Value} ' add variables to array
                    Me.DataGridView1.Rows.Add(row) ' add row to gridview

                End If

                rs.MoveNext()

            End While

        End If

        If SoftwareMode = "FTIR" Then

            'Runs if SoftwareMode = FTIR

            If ComboBoxFilter.SelectedIndex = 0 Then

                strSQL = "SELECT * FROM ViewManagLibRaman1 WHERE [Group]=100 ORDER BY SampleNo, Gem, Color, Type"

            Else

                ' Doubling apostrophes keeps a name that contains one inside the SQL string
                ' literal.
                strSQL1 = "SELECT * FROM DBID WHERE [Group]=100 AND dbidname = '" & Strings.Replace(ComboBoxFilter.Text, "'", "''") & "'"


                ' The name was read from this same table in Load. If nothing matches, reading DBID
                ' at end of file raises an error. If the name occurs twice, the first row's DBID
                ' is used.
                rs1.Open(strSQL1, cn)

                myDBID = rs1.Fields("DBID").Value

                rs1.Close()

                ' myDBID is an Integer, so only a number is joined into this query.
                strSQL = "SELECT * FROM ViewManagLibRaman1 WHERE [Group]=100 AND DBID = " & myDBID & " ORDER BY SampleNo, Gem, Color, Type"

            End If


            Panel2.BackColor = Color.LightSteelBlue
            Panel2.Enabled = True
            DataGridView1.Columns(2).Width = 145
            DataGridView1.Columns(2).HeaderText = "Gem/material"
            DataGridView1.Columns(4).Width = 135 ' Modify width of colun 4
            Label3.Text = "Gem:"

            rs.Open(strSQL, cn)

            DataGridView1.Rows.Clear()

            While Not rs.EOF
                        ' Prefixing "" turns a Null field into an empty cell. ID is used as is, so
                        ' a Null ID cannot be stored in the String array.
                        Dim row3() As String = {rs.Fields("ID").Value, "" & rs.Fields("SampleNo").Value, "" & rs.Fields("Gem").Value, "" & rs.Fields("Color").Value, "" & rs.Fields("TypeClassification").Value}
                        Me.DataGridView1.Rows.Add(row3)
                        rs.MoveNext()
            End While

        End If

        'Runs if SoftwareMode = UVN
        If SoftwareMode = "UVN" Then

            If ComboBoxFilter.SelectedIndex = 0 Then

                strSQL = "SELECT * FROM ViewManagLibRaman1 WHERE [Group]=1000 ORDER BY SampleNo, Gem, Color, Type"

            Else

                strSQL1 = "SELECT * FROM DBID WHERE [Group]=1000 AND dbidname = '" & Strings.Replace(ComboBoxFilter.Text, "'", "''") & "'"

                rs1.Open(strSQL1, cn)

                myDBID = rs1.Fields("DBID").Value

                rs1.Close()

                strSQL = "SELECT * FROM ViewManagLibRaman1 WHERE [Group]=1000 AND DBID = " & myDBID & " ORDER BY SampleNo, Gem, Color, Type"

            End If

            Panel2.BackColor = Color.LightSteelBlue
            Panel2.Enabled = True
            DataGridView1.Columns(2).Width = 145
            DataGridView1.Columns(2).HeaderText = "Gem/material"
            DataGridView1.Columns(4).Width = 135 ' Modify width of colun 4
            Label3.Text = "Gem:"

            rs.Open(strSQL, cn)

            DataGridView1.Rows.Clear()

            While Not rs.EOF
                        Dim row2() As String = {rs.Fields("ID").Value, "" & rs.Fields("SampleNo").Value, "" & rs.Fields("Gem").Value, "" & rs.Fields("Color").Value, "" & rs.Fields("TypeClassification").Value}
                        Me.DataGridView1.Rows.Add(row2)
                        rs.MoveNext()
            End While

        End If

        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()

    End Sub ' Rows added to the grid

#End Region

#Region "  DataGridView1 Select"

    ''' <summary>
    ''' The lock is checked before CurrentRow is read, so while the lock is set the handler never
    ''' reaches the row. Otherwise CurrentRow must not be Nothing here.
    ''' </summary>
    Public Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView1.SelectionChanged
        ' Selection changes -- populate form with values
        If GridRefreshLock = True Then
            Exit Sub
        End If
        ' Mono raises this while Rows.Add is still filling the new row, whose ID cell is then empty.
        If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value Is Nothing Then Exit Sub
        ' The cell holds the ID as text; it is converted to Integer for newID, and a non-numeric
        ' value throws.
        SelChanged(DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value)

    End Sub

    ''' <summary>
    ''' Public and callable directly, so it repeats the lock check rather than relying on the event
    ''' handler.
    ''' </summary>
    Public Sub SelChanged(ByVal newID As Integer)

        ' Selection changes -- populate form with values

        If GridRefreshLock = True Then
            Exit Sub
        End If

        ' An empty grid hides the details and clears the dirty flag, so a later load does not warn
        ' about edits to a record that is no longer shown.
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

        ' With rows present but none selected, the details box stays visible and still shows the
        ' previous record.
        If DataGridView1.SelectedRows.Count = 0 Then
            ' nothing selected.
            Exit Sub
        End If

        ' This only informs the user. OpenLibData still runs and replaces the unsaved values on
        ' the form.
        If CheckBoxDirty.Checked = True Then
            MsgBox("No changes were saved", vbOKOnly, "Note")
        End If

        OpenLibData(newID)

    End Sub

#End Region

End Class
