''' <summary>
''' Shows and controls the detector's thermoelectric cooler for the device at spectrometerIndex
''' through Scan.wrapper. Load copies the shared UseTEC and TECSetpointCelsius values into the
''' checkbox and setpoint box, then starts Timer1, which polls the detector temperature into
''' Thermometer1. The checkbox and setpoint handlers send the on/off state, fan and setpoint to the
''' device and write them back to the shared values. Timer1.Tag acts as a gate: while it reads
''' "NotStarted", those handlers send nothing.
''' </summary>
Public Class Thermo

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Support is checked again on every tick, so an unsupported device leaves the gauge at its
        ' last reading.
        If (Scan.wrapper.isFeatureSupportedThermoElectric(spectrometerIndex) = 1) Then
            Dim temp As Double
            temp = Scan.wrapper.getFeatureControllerThermoElectric(spectrometerIndex).getDetectorTemperatureCelsius
            Thermometer1.Enabled = True
            Thermometer1.Value = temp
            ' The caption shows one decimal place, e.g. 12.34 is shown as " Temp: 12.3°C".
            Thermometer1.Caption = " Temp: " + FormatNumber(temp, 1) + "°C"
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Thermo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If (Scan.wrapper.isFeatureSupportedThermoElectric(spectrometerIndex) = 1) Then
            If (UseTEC = True) Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            ' The stored setpoint is assigned after the range is set for the model, clamped to
            ' it since NumericUpDown rejects values outside Minimum/Maximum, e.g. 0 becomes -10
            ' for a QE65000. It is not sent.
            If (ConnectedSpectrometerModel = "QE-PRO") Then
                NumericUpDownTemp.Minimum = -20.0
                NumericUpDownTemp.Maximum = +25.0
            ElseIf (ConnectedSpectrometerModel = "QE65000") Then
                NumericUpDownTemp.Minimum = -27.0
                NumericUpDownTemp.Maximum = -10.0
            End If
            Me.NumericUpDownTemp.Value = Math.Min(Math.Max(CDec(TECSetpointCelsius), NumericUpDownTemp.Minimum), NumericUpDownTemp.Maximum)
            ' Setting the checkbox and value above raises their change handlers, which send
            ' commands unless Tag reads "NotStarted" at that moment. That is why the tag is set
            ' only after them.
            Timer1.Tag = "Started"
            Timer1.Start()
        Else
            ' Without thermoelectric support the timer is never started, so the gauge is never
            ' updated.
            CheckBox1.Enabled = False
            NumericUpDownTemp.Enabled = False
            Thermometer1.Enabled = False
        End If

    End Sub

    Private Sub Label5_Click(sender As System.Object, e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If (Timer1.Tag = "NotStarted") Then
        ElseIf CheckBox1.Checked = True Then
            Call Scan.wrapper.getFeatureControllerThermoElectric(spectrometerIndex).setTECEnable(True)
            UseTEC = True
            Call Scan.wrapper.getFeatureControllerThermoElectric(spectrometerIndex).setFanEnable(True)
            ' The setpoint is sent on every enable, so switching on applies whatever value the box
            ' shows.
            Call Scan.wrapper.getFeatureControllerThermoElectric(spectrometerIndex).setDetectorSetPointCelsius((CDbl(NumericUpDownTemp.Value)))
            TECSetpointCelsius = CDbl(NumericUpDownTemp.Value)
        Else
            ' Switching off stops the cooler and fan together but keeps TECSetpointCelsius.
            Call Scan.wrapper.getFeatureControllerThermoElectric(spectrometerIndex).setTECEnable(0)
            Call Scan.wrapper.getFeatureControllerThermoElectric(spectrometerIndex).setFanEnable(0)
            UseTEC = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the checkbox handler. While checked, each setpoint change enables the cooler and fan
    ''' again and sends the new value. While unchecked, it only sends the off commands again.
    ''' </summary>
    Private Sub NumericUpDownTemp_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownTemp.ValueChanged
        If (Timer1.Tag = "NotStarted") Then
        ElseIf CheckBox1.Checked = True Then
            Call Scan.wrapper.getFeatureControllerThermoElectric(spectrometerIndex).setTECEnable(True)
            UseTEC = True
            Call Scan.wrapper.getFeatureControllerThermoElectric(spectrometerIndex).setFanEnable(True)
            Call Scan.wrapper.getFeatureControllerThermoElectric(spectrometerIndex).setDetectorSetPointCelsius((CDbl(NumericUpDownTemp.Value)))
            TECSetpointCelsius = CDbl(NumericUpDownTemp.Value)
        Else
            Call Scan.wrapper.getFeatureControllerThermoElectric(spectrometerIndex).setTECEnable(0)
            Call Scan.wrapper.getFeatureControllerThermoElectric(spectrometerIndex).setFanEnable(0)
            UseTEC = False
        End If
    End Sub
End Class
