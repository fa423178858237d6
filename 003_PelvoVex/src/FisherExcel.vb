' Runs a diamond nitrogen convolution analysis by pasting clipboard data into an Excel workbook
' and running one of its macros. It then reads four result cells and writes a formatted report
' into TextBox1. When boron is found it reports Type IIb and never starts Excel. CalculateNitrogen
' needs the spectrum column to be on the clipboard already, because it pastes whatever the
' clipboard holds. Button2 copies the finished report back to the clipboard, and Button1 closes
' the form.
Imports Microsoft.Office.Interop

Public Class FisherExcel
    Public Sub CalculateNitrogen(ByVal CalculationType As Integer, ByVal MaxNitrogenAbs As Double, ByVal BoronFound As Boolean, Optional ByVal ReportToDiaN As Boolean = False)


        Cursor = Cursors.WaitCursor

        ' The boron case resets the cursor itself, because it leaves before the reset at the end
        ' of the method.
        If BoronFound = True Then
            TextBox1.Text = "Diamond nitrogen analysis:" & vbNewLine
            TextBox1.Text = TextBox1.Text & "Boron found - nitrogen analysis aborted" & vbNewLine
            TextBox1.Text = TextBox1.Text & "------------------------------------------------------" & vbNewLine
            TextBox1.Text = TextBox1.Text & "Result:" & vbTab & vbTab & "Type IIb" & vbNewLine
            Cursor = Cursors.Default
            Exit Sub
        End If

        Dim excelGuid As Guid = New Guid("00024500-0000-0000-C000-000000000046")


        ' Starts a hidden Excel instance through late-bound CreateObject and casts it to the
        ' interop Application type.
        Dim xlapp As Microsoft.Office.Interop.Excel.Application = CType(CreateObject("Excel.Application"), Microsoft.Office.Interop.Excel.Application)
        xlapp.Visible = False
        Dim sDocument As String = App_Path() & "\Tools\CAXBD97.xlsm"
        Dim xlBook As Microsoft.Office.Interop.Excel.Workbook = xlapp.Workbooks.Open(sDocument, ReadOnly:=False)
        Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet = xlBook.Sheets(1)


        ' Fills G11:G409 (399 rows) from the clipboard.
        xlSheet.Range("G11", "G409").Select()
        xlSheet.Paste()
        xlapp.AddIns.Add("C:\Program Files\Microsoft Office\Office14\Library\SOLVER\SOLVER.XLAM")

        ' Type 1 runs Macro1 and type 2 runs Macro3. Any other value runs no macro, so the result
        ' cells are read as the workbook left them.
        If CalculationType = 1 Then xlapp.Run("Macro1")
        If CalculationType = 2 Then xlapp.Run("Macro3")

        Dim Analysis1 As String
        Dim Analysis2 As String
        Dim Analysis3 As String
        Dim Analysis4 As String

        ' Result cells are E5 for IaA, G5 for IaB, D5 for Ib and F5 for X. Range.Text returns the
        ' displayed text, which may use a comma as the decimal mark.
        Analysis1 = xlSheet.Range("E5").Text
        Analysis2 = xlSheet.Range("G5").Text
        Analysis3 = xlSheet.Range("D5").Text
        Analysis4 = xlSheet.Range("F5").Text

        Dim TotalN As Double = 0

        ' Closes without saving, so the pasted data never stays in the workbook.
        xlBook.Close(False)
        xlapp.Quit()

        PostMessage(xlapp.Hwnd, &H12, 0, 0)

        Me.Activate()

        TextBox1.Text = "Diamond nitrogen convolution analysis:" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Fisher method" & vbNewLine
        If CalculationType = 2 Then TextBox1.Text = TextBox1.Text & "Single nitrogen (type Ib) detected." & vbNewLine
        TextBox1.Text = TextBox1.Text & "------------------------------------------------------" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Type IaA:" & vbTab & vbTab & Analysis1 & " ppm" & vbNewLine
        ' Commas become periods before the implicit conversion to Double, so "12,5" is added as
        ' 12.5.
        TotalN = TotalN + Replace(Analysis1, ",", ".")
        TextBox1.Text = TextBox1.Text & "Type IaB:" & vbTab & vbTab & Analysis2 & " ppm" & vbNewLine
        TotalN = TotalN + Replace(Analysis2, ",", ".")

        ' With type 1 the total is only IaA plus IaB, and D5 and F5 are ignored.
        If CalculationType = 1 Then TextBox1.Text = TextBox1.Text & "Type Ib:" & vbTab & vbTab & "Not calculated" & vbNewLine
        If CalculationType = 2 Then
            TextBox1.Text = TextBox1.Text & "Type Ib:" & vbTab & vbTab & Analysis3 & " ppm" & vbNewLine
            TotalN = TotalN + Replace(Analysis3, ",", ".")
            TextBox1.Text = TextBox1.Text & "X (N+):" & vbTab & vbTab & Analysis4 & " ppm" & vbNewLine
            TotalN = TotalN + Replace(Analysis4, ",", ".")

        End If
        TextBox1.Text = TextBox1.Text & "------------------------------------------------------" & vbNewLine

        TextBox1.Text = TextBox1.Text & "Total N:" & vbTab & vbTab & TotalN & " ppm" & vbNewLine & vbNewLine

        Dim result As String
        ' Each lower threshold overwrites the label, so the last matching line wins. For
        ' MaxNitrogenAbs 3.0, the 5.6 test sets "Low-moderate nitrogen" and the 2.85 test fails,
        ' so that label stays.
        result = "Very high nitrogen"
        If MaxNitrogenAbs < 13.25 Then result = "High nitrogen"
        If MaxNitrogenAbs < 9.4 Then result = "Moderate nitrogen"
        If MaxNitrogenAbs < 5.6 Then result = "Low-moderate nitrogen"
        If MaxNitrogenAbs < 2.85 Then result = "Low nitrogen"
        If MaxNitrogenAbs < 0.9 Then result = "Very low nitrogen"
        If MaxNitrogenAbs < 0.09 Then result = "Nitrogen free"

        TextBox1.Text = TextBox1.Text & "Result:" & vbTab & vbTab & result & vbNewLine


        Dim position As Double
        ' Gives the IaA share of IaA plus IaB as a percentage. For IaA 30 and IaB 70 this is 30,
        ' which falls in the "IaA<B" band.
        position = CDbl(Replace(Analysis1, ",", ".")) / (CDbl(Replace(Analysis1, ",", ".")) + CDbl(Replace(Analysis2, ",", "."))) * 100
        Dim type1 As String = ""

        If position >= 0 And position <= 3 Then type1 = "IaB"
        If position > 3 And position <= 15 Then type1 = "IaA<<B"
        If position > 15 And position <= 40 Then type1 = "IaA<B"
        If position > 40 And position <= 60 Then type1 = "IaAB"
        If position > 60 And position <= 75 Then type1 = "IaA>B"
        If position > 75 And position <= 98 Then type1 = "IaA>>B"
        ' The bands for 97–98 overlap, but this line runs last, so any value above 97 ends as
        ' "IaA".
        If position > 97 Then type1 = "IaA"
        If CalculationType = 2 Then type1 = type1 & "/Ib"
        ' A nitrogen-free absorbance overrides both the ratio type and the "/Ib" suffix.
        If MaxNitrogenAbs < 0.09 Then type1 = "IIa"


        TextBox1.Text = TextBox1.Text & vbTab & vbTab & "Type " & type1 & vbNewLine


        Cursor = Cursors.Default

    End Sub

    Private Sub FisherExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Cursor = Cursors.WaitCursor
        Clipboard.SetText(TextBox1.Text)
        ' Holds the wait cursor for 250 ms after the copy.
        Threading.Thread.Sleep(250)
        Cursor = Cursors.Default
    End Sub
End Class
