''' <summary>
''' Reads laser power from a Thorlabs PM100D meter and shows it on this form and in a menu item on
''' the Scan form. Load clears Scan's spectra and reveals that item, each timer tick measures and
''' updates the displays, and closing stops the timer before releasing the meter.
''' </summary>
Public Class LaserPowerMeter
    Dim LaserWavelenght As Double = 532
    Dim ResourceName As String = "USB0::0x1313::0x807B::17032705::INSTR" ' Need to be changed based on the device's serial available from device manager
    ''' <summary>
    ''' The meter is opened when the form is constructed, before Load runs.
    ''' </summary>
    Dim pm As New Thorlabs.PM100D_32.Interop.PM100D(ResourceName, True, True)

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Close()
    End Sub

    Private Sub LaserPowerMeter_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Stopping first keeps a tick from using the meter after Dispose.
        Timer1.Stop()
        pm.Dispose()
    End Sub

    Private Sub LaserPowerMeter_Load(sender As Object, e As EventArgs) Handles Me.Load
        Scan.ClearAllSpectraToolStripMenuItem1.PerformClick()
        Scan.LibraryUpdateAvailableToolStripMenuItem.Visible = True
        Scan.LibraryUpdateAvailableToolStripMenuItem.Text = " Laser power mW:"

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        pm.setWavelength(LaserWavelenght)
        Dim power As Double

        pm.measPower(power)
        Label1.Text = power

        Gauge1.Value = power
        ' Int drops the fraction in the menu text, so 12.7 shows as 12 while the label keeps 12.7.
        Scan.LibraryUpdateAvailableToolStripMenuItem.Text = " Laser power mW:" & Int(power)

        Refresh()
    End Sub
End Class
