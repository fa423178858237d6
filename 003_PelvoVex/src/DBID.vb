''' <summary>
''' Dialog for editing the shared Module1.DBIDNumber: it shows the current value on load, Button1
''' saves new numeric text, filters the Scan form's List2 binding to that DBID and refills the
''' table, and Button2 closes without changes.
''' </summary>
Public Class DBID

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub DBID_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.TextBox1.Text = CStr(Module1.DBIDNumber)
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Makes Fill replace List2's existing rows instead of appending to them.
        My.Forms.Scan.List2TableAdapter.ClearBeforeFill = True
        ' Empty or non-numeric text leaves the dialog open and the filter as it was.
        If Not IsNumeric(TextBox1.Text) Then Exit Sub
        ' CInt rounds fractional text, so "2.7" becomes 3.
        Module1.DBIDNumber = CInt(TextBox1.Text)
        My.Forms.Scan.List2BindingSource.Filter = "DBID=" & CStr(Module1.DBIDNumber)
        My.Forms.Scan.List2TableAdapter.Fill(My.Forms.Scan.QuavaLiaDataSet2.List2)
        Me.Close()
    End Sub
End Class
