''' <summary>
''' Shows and edits a spectrometer's serial number and four wavelength calibration coefficients.
''' Button1 reads them for the device at the shared spectrometerIndex into text boxes. Button2
''' parses the boxes into a new coefficient object and echoes each stored value in a message box.
''' </summary>
Public Class USBProgrammer
   
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        txtSerialNumber.Text = Scan.wrapper.getSerialNumber(spectrometerIndex)
        ' Sixteen decimal places keep small higher-order terms from being rounded away in the
        ' boxes.
        txtIntercept.Text = FormatNumber(Scan.wrapper.getWavelengthIntercept(spectrometerIndex), 16, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        txt1st.Text = FormatNumber(Scan.wrapper.getWavelengthFirst(spectrometerIndex), 16, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        txt2nd.Text = FormatNumber(Scan.wrapper.getWavelengthSecond(spectrometerIndex), 16, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        txt3rd.Text = FormatNumber(Scan.wrapper.getWavelengthThird(spectrometerIndex), 16, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Cursor = Cursors.WaitCursor
        Try
        Dim coefficient As New OmniDriver.NETCoefficients
        coefficient.CreateCoefficients()

        ' CDbl throws InvalidCastException on non-numeric text, which the Catch reports;
        ' FormatNumber then turns the parsed value back into text for the setter.
        coefficient.setWlIntercept(FormatNumber(CDbl(txtIntercept.Text), 16, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
        coefficient.setWlFirst(FormatNumber(CDbl(txt1st.Text), 16, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
        coefficient.setWlSecond(FormatNumber(CDbl(txt2nd.Text), 16, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
        coefficient.setWlThird(FormatNumber(CDbl(txt3rd.Text), 16, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))

        Scan.wrapper.insertKey("YOUR_OMNIDRIVER_KEY")
        MsgBox(coefficient.getWlIntercept)
        MsgBox(coefficient.getWlFirst)
        MsgBox(coefficient.getWlSecond)
        MsgBox(coefficient.getWlThird)
        Catch ex As InvalidCastException
            MsgBox(ex.Message)
        Finally
            ' Restores the cursor whether parsing succeeded or failed.
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
