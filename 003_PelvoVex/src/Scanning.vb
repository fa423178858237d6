' Rebuilds the reference list and the list of runnable applications whenever a reference group is
' picked, reading the Access database through ADODB in two mode branches. FTIR mode uses DBID
' 100–999 with group 100, and UVN mode uses DBID 1000–1999 with group 1000. The launch handler
' looks up the chosen application's row by name and checks the current spectrum type against the
' row's required type. It then calls the form method named in that row by late binding. The
' handlers share module state: SoftwareMode, Databaselocation, DBIDNumber, BaseDRIFTFilter and the
' ReferenceListsLocked flag.
#Region "Imports directives"
Imports PelvoVex.Module1
Imports PelvoVex.GR_Functions
Imports System.Math
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports OceanOptics.OmniDriver
Imports OceanOptics.OmniDriver.OmniDriver
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.Runtime.InteropServices.Marshal
Imports iTextSharp.text
Imports iTextSharp.text.pdf


Imports Microsoft.VisualBasic.PowerPacks
Imports System.Data.OleDb

#End Region

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Public Sub ComboBoxDRIFT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDRIFT.SelectedIndexChanged

        ' ButtonFilter2 is clicked on every change, before either mode branch runs, including in
        ' modes that match neither branch.
        ButtonFilter2.PerformClick()

        ' The FTIR and UVN branches have the same shape and differ only in DBID range, [Group]
        ' value, application sort order and the closing UI tweaks.
        If SoftwareMode = "FTIR" Then
            Dim Command As String

            Dim cn As ADODB.Connection
            Dim rs As ADODB.Recordset


            Me.Cursor = Cursors.WaitCursor
            ' The flag stays True across the filter change and refill and is reset only after the
            ' selection is cleared; an exception in between leaves it True and the wait cursor
            ' showing.
            ReferenceListsLocked = True
            List2TableAdapter.ClearBeforeFill = True

            If ComboBoxDRIFT.Text = "Show All" Then
                ' "Show All" skips the database: DBID 250 passes this filter, 1200 does not.
                ' DBIDNumber and the application combo box are left as they were.
                BaseDRIFTFilter = "DBID >= 100 AND DBID <= 999"
                List2BindingSource.Filter = BaseDRIFTFilter
            Else

                'Open DBs 
                cn = New ADODB.Connection
                ' Databaselocation is the Access file path opened with the ACE OLEDB 12.0
                ' provider.
                cn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
                cn.Open()

                'Opent DBIDRs
                rs = New ADODB.Recordset
                ' A client-side cursor makes RecordCount return the real row count used at the
                ' emptiness check; a server-side forward-only cursor would report -1.
                rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
                rs.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
                rs.LockType = ADODB.LockTypeEnum.adLockReadOnly

                'Get DBID of requested group
                Command = "SELECT * FROM DBID WHERE [Group]=100 AND DBIDName = '" & Replace(ComboBoxDRIFT.Text, "'", "''") & "'"
                ' Quotes in the group name are doubled before this query runs, so It's becomes
                ' It''s. If no row matches, reading Fields on the next line fails at EOF; if
                ' several match, the first row's DBID is used.
                rs.Open(Command, cn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                DBIDNumber = rs.Fields("DBID").Value
                rs.Close()

                'Now find the group ID that belongs to this group
                BaseDRIFTFilter = "DBID=" & DBIDNumber
                ' With DBIDNumber 250 the grid's binding source is narrowed to "DBID=250".
                List2BindingSource.Filter = BaseDRIFTFilter

                ' Clearing the items and text keeps the previous group's applications from
                ' lingering when the new group has none.
                ComboBoxFTIRApplication.Items.Clear()
                ComboBoxFTIRApplication.Refresh()
                ComboBoxFTIRApplication.Text = ""

                'Look for FTIR applications in this DBID group
                Command = "SELECT * FROM DBID_Applications WHERE DB=" & DBIDNumber & " AND Published=True ORDER BY SortOrder"
                rs.Open(Command, cn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)

                ' When no application is published, both controls are disabled, so
                ' ButtonFTIRApplication_Click cannot be reached for this group.
                If rs.RecordCount = 0 Then
                    ComboBoxFTIRApplication.Enabled = False
                    ButtonFTIRApplication.Enabled = False
                Else
                    ComboBoxFTIRApplication.Enabled = True
                    ButtonFTIRApplication.Enabled = True

                    'Read and add applications to the combo box
                    Do While rs.EOF = False
                        ComboBoxFTIRApplication.Items.Add(rs.Fields("ApplicationName").Value)
                        rs.MoveNext()
                    Loop

                    ' Preselects the first application in SortOrder order.
                    ComboBoxFTIRApplication.SelectedIndex = 0
                End If

                'Close the database
                rs.Close()

                cn.Close()


            End If

            ' ClearBeforeFill drops the old rows before the reload, and the binding source filter
            ' set above applies to the freshly loaded rows.
            List2TableAdapter.Fill(QuavaLiaDataSet2.List2)

            DataGridView2.ClearSelection()
            ReferenceListsLocked = False

            ' Only an exact "Emerald" group name switches Button6's caption; every other choice,
            ' including "Show All", restores the default caption.
            If ComboBoxDRIFT.Text = "Emerald" Then
                Button6.Text = "Emerald Clarity Enhancement Analysis"
            Else
                Button6.Text = "Diamond Type Analysis"
            End If

            Me.Cursor = Cursors.Default

        End If

        ' Mirrors the FTIR branch but with group 1000. It also relabels grid column 3 and leaves
        ' Button6 untouched.
        If SoftwareMode = "UVN" Then
            Dim DRIFTcnUVN As ADODB.Connection
            Dim DRIFTrsUVN As ADODB.Recordset
            Dim DRIFTUVNsqlstr As String

            Me.Cursor = Cursors.WaitCursor
            ReferenceListsLocked = True
            List2TableAdapter.ClearBeforeFill = True

            If ComboBoxDRIFT.Text = "Show All" Then
                BaseDRIFTFilter = "DBID >= 1000 AND DBID <= 1999"
                List2BindingSource.Filter = BaseDRIFTFilter
            Else

                'Open DBs 
                DRIFTcnUVN = New ADODB.Connection
                DRIFTcnUVN.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
                DRIFTcnUVN.Open()

                'Opent DBIDRs
                DRIFTrsUVN = New ADODB.Recordset
                DRIFTrsUVN.CursorLocation = ADODB.CursorLocationEnum.adUseClient
                DRIFTrsUVN.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
                DRIFTrsUVN.LockType = ADODB.LockTypeEnum.adLockReadOnly

                'Get DBID of requested group
                DRIFTUVNsqlstr = "SELECT * FROM DBID WHERE [Group]=1000 AND DBIDName = '" & Replace(ComboBoxDRIFT.Text, "'", "''") & "'"
                DRIFTrsUVN.Open(DRIFTUVNsqlstr, DRIFTcnUVN, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                DBIDNumber = DRIFTrsUVN.Fields("DBID").Value
                DRIFTrsUVN.Close()

                'Now find the group ID that belongs to this group
                BaseDRIFTFilter = "DBID=" & DBIDNumber
                List2BindingSource.Filter = BaseDRIFTFilter

                ComboBoxFTIRApplication.Items.Clear()
                ComboBoxFTIRApplication.Refresh()
                ComboBoxFTIRApplication.Text = ""

                'Look for FTIR applications in this DBID group
                DRIFTUVNsqlstr = "SELECT * FROM DBID_Applications WHERE DB=" & DBIDNumber & " AND Published=True ORDER BY id"
                ' UVN applications are listed in id order rather than SortOrder.
                DRIFTrsUVN.Open(DRIFTUVNsqlstr, DRIFTcnUVN, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)

                If DRIFTrsUVN.RecordCount = 0 Then
                    ComboBoxFTIRApplication.Enabled = False
                    ButtonFTIRApplication.Enabled = False
                Else
                    ComboBoxFTIRApplication.Enabled = True
                    ButtonFTIRApplication.Enabled = True

                    'Read and add applications to the combo box
                    Do While DRIFTrsUVN.EOF = False
                        ComboBoxFTIRApplication.Items.Add(DRIFTrsUVN.Fields("ApplicationName").Value)
                        DRIFTrsUVN.MoveNext()
                    Loop

                    ComboBoxFTIRApplication.SelectedIndex = 0
                End If

                'Close the database
                DRIFTrsUVN.Close()

                DRIFTcnUVN.Close()


            End If

            List2TableAdapter.Fill(QuavaLiaDataSet2.List2)

            ' Column index 3 is relabeled after every UVN refill, whatever group was chosen.
            DataGridView2.Columns(3).HeaderText = "Gem/material:"

            DataGridView2.ClearSelection()
            ReferenceListsLocked = False
            Me.Cursor = Cursors.Default

        End If
    End Sub

 

   
    Private Sub Label1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Outside FTIR mode the label click does nothing.
        If SoftwareMode <> "FTIR" Then Exit Sub

        SearchAgainstFingerprintLibraryToolStripMenuItem.PerformClick()
    End Sub


    Private Sub ButtonFTIRApplication_Click(sender As System.Object, e As System.EventArgs) Handles ButtonFTIRApplication.Click
        'This tool runs an application.
        Dim cnFTIR As ADODB.Connection
        Dim rsFTIR As ADODB.Recordset
        Dim CommandFTIR As String

        Dim ApplicationNumber As Integer


        ' Every tool needs a loaded spectrum, so this check runs before the database is opened.
        If CurrentSpectrumExists = False Then
            MsgBox("Open or acquire a spectrum first and then try again.", , "No active spectrum")
            Exit Sub
        End If

        'Open DBs 
        cnFTIR = New ADODB.Connection
        cnFTIR.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
        cnFTIR.Open()

        'Opent DBIDRs
        rsFTIR = New ADODB.Recordset
        rsFTIR.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rsFTIR.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
        rsFTIR.LockType = ADODB.LockTypeEnum.adLockReadOnly

        'Get DBID of requested group
        CommandFTIR = "SELECT * FROM DBID_Applications WHERE ApplicationName = '" & Replace(ComboBoxFTIRApplication.Text, "'", "''") & "'"

        rsFTIR.Open(CommandFTIR, cnFTIR, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
        ' The lookup is by application name, so if two rows share a name, the first row supplies
        ' the ID, required type and subroutine. With no match, reading Fields here fails.
        ApplicationNumber = rsFTIR.Fields("ID").Value

        ' A required type of 58 accepts either of two current types. Any other value must equal
        ' CurrentSpectrumType exactly.
        If rsFTIR.Fields("ReqSpectrumType").Value = 58 Then
            If CurrentSpectrumType <> enumSpectrum.FourierAbsorbance And CurrentSpectrumType <> enumSpectrum.FourierTransform Then
                MsgBox("Current spectrum must be FTIR Specular Reflectance Spectrum before executing this tool.", , "Incorrect spectrum type")
                Exit Sub
            End If
        End If

        ' For example, a stored 4 with a current type of 3 shows "Transmission Spectrum". A stored
        ' value with no mapping below produces the message with an empty type name.
        If rsFTIR.Fields("ReqSpectrumType").Value <> 58 And CurrentSpectrumType <> rsFTIR.Fields("ReqSpectrumType").Value Then

            Dim StringSpectrumType As String
            StringSpectrumType = ""
            If rsFTIR.Fields("ReqSpectrumType").Value = 3 Then StringSpectrumType = "Absorption Spectrum"
            If rsFTIR.Fields("ReqSpectrumType").Value = 4 Then StringSpectrumType = "Transmission Spectrum"
            If rsFTIR.Fields("ReqSpectrumType").Value = 5 Then StringSpectrumType = "FTIR Absorption Spectrum"
            If rsFTIR.Fields("ReqSpectrumType").Value = 6 Then StringSpectrumType = "FTIR Transmission Spectrum"
            If rsFTIR.Fields("ReqSpectrumType").Value = 8 Then StringSpectrumType = "FTIR Specular Reflectance Spectrum"
            MsgBox("Current spectrum must be " & StringSpectrumType & " before executing this tool.", , "Incorrect spectrum type")

            rsFTIR.Close()

            Exit Sub
        End If

        ' Debug.Print writes only in debug builds, so release builds log nothing here.
        System.Diagnostics.Debug.Print("FTIR tool: " & rsFTIR.Fields("SubRoutine").Value)
        Try
            ' Calls a method on this form whose name is stored in the SubRoutine column, with no
            ' arguments. A new application therefore needs a parameterless method on Scan with
            ' exactly that name.
            CallByName(Me, rsFTIR.Fields("SubRoutine").Value, CallType.Method)
        Catch ex As Exception
            ' Error 438 is Visual Basic's "object doesn't support this property or method," raised
            ' when no such method exists; its number is shown in the title. Exceptions thrown
            ' inside the tool land here too and show the same notice.
            If Err.Number = 438 Then
                MsgBox("Opening this tool was not succesfull.", , "Notice: " & Err.Number)
            Else
                MsgBox("Opening this tool was not succesfull.", , "Notice")
            End If
        End Try

        'Close the database
        rsFTIR.Close()
        cnFTIR.Close()


        'In case a spectrum was added to the review list, update the results.
        RefreshSnapShotAnnotations()
    End Sub

End Class
