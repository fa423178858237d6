''' <summary>
''' System engineer maintenance window. It shows the state the service work needs to know: the
''' software mode, the connected spectrometer and whether the administrator tools are enabled.
''' Those tools are enabled only by the [Mode] setting of QuavaLia.ini read at start; this window
''' changes nothing.
''' </summary>
Public Class Admin

    Private Sub Admin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Spectrometer As String = ConnectedSpectrometer
        If Spectrometer = "" Then Spectrometer = "not connected"
        Dim Tools As String = "disabled"
        If Scan.AdministratorToolsToolStripMenuItem.Available = True Then Tools = "enabled"
        Label2.Text = "Software mode: " & SoftwareMode & vbCrLf &
                      "Spectrometer: " & Spectrometer & vbCrLf &
                      "Program folder: " & App_Path() & vbCrLf &
                      "Administrator tools: " & Tools
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
