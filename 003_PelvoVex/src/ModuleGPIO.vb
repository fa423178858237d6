''' <summary>
''' Switches the spectrometer's GPIO pins through the feature controller of the unit at
''' spectrometerIndex, and reads one pin to report whether the unit has power. The shutter and 12V
''' routines each set three things in turn: mux 0, output direction and then the pin value, and
''' after that they wait a delay that depends on SoftwareMode. The halogen and UV routines only
''' write a pin value. The pin chosen depends on ConnectedSpectrometerModel, and all routines share
''' those two globals with the rest of the program.
''' </summary>
Module ModuleGPIO
    Sub OpenShutter(ByVal StabilizationTime As Integer)
        ' QE65000 and QE-PRO both drive pin 9, and every other model drives pin 1, so adding a
        ' model that uses pin 9 means extending this chain and the matching one in CloseShutter.
        With Scan.wrapper.getFeatureControllerGPIO(spectrometerIndex)
            If ConnectedSpectrometerModel = "QE65000" Then
                .setMuxBit(9, 0)
                .setDirectionBit(9, True)
                .setValueBit(9, True)
            ElseIf ConnectedSpectrometerModel = "QE-PRO" Then
                .setMuxBit(9, 0)
                .setDirectionBit(9, True)
                .setValueBit(9, True)
            Else
                .setMuxBit(1, 0)
                .setDirectionBit(1, True)
                .setValueBit(1, True)
            End If
        End With
        ' Ram and UVN modes both wait the caller's StabilizationTime, for example 500 ms if 500 is
        ' passed; every other mode ignores the argument and waits 10 ms.
        If SoftwareMode = "Ram" Then
            System.Threading.Thread.Sleep(StabilizationTime)
        ElseIf SoftwareMode = "UVN" Then
            System.Threading.Thread.Sleep(StabilizationTime)
        Else
            System.Threading.Thread.Sleep(10)
        End If
    End Sub
    Sub CloseShutter()
        With Scan.wrapper.getFeatureControllerGPIO(spectrometerIndex)
            If ConnectedSpectrometerModel = "QE65000" Then
                .setMuxBit(9, 0)
                .setDirectionBit(9, True)
                .setValueBit(9, False)
            ElseIf ConnectedSpectrometerModel = "QE-PRO" Then
                .setMuxBit(9, 0)
                .setDirectionBit(9, True)
                .setValueBit(9, False)
            Else
                .setMuxBit(1, 0)
                .setDirectionBit(1, True)
                .setValueBit(1, False)
            End If
        End With
        ' The closing delay comes from ShutterClosingDelay, not from an argument, and only Ram
        ' mode uses it; UVN falls to the 10 ms branch here, unlike in OpenShutter.
        If SoftwareMode = "Ram" Then
            System.Threading.Thread.Sleep(ShutterClosingDelay)
        Else
            System.Threading.Thread.Sleep(10)
        End If
    End Sub

    Sub Open12VOut(ByVal StabilizationTime As Integer)
        With Scan.wrapper.getFeatureControllerGPIO(spectrometerIndex)
            ' Pin 3 is used for every model, with the same mux, direction and value order as the
            ' shutter.
            .setMuxBit(3, 0)
            .setDirectionBit(3, True)
            .setValueBit(3, True)
        End With
        If SoftwareMode = "Ram" Then
            System.Threading.Thread.Sleep(StabilizationTime)
        ElseIf SoftwareMode = "UVN" Then
            System.Threading.Thread.Sleep(StabilizationTime)
        Else
            System.Threading.Thread.Sleep(10)
        End If
    End Sub
    Sub Close12VOut()
        With Scan.wrapper.getFeatureControllerGPIO(spectrometerIndex)
            .setMuxBit(3, 0)
            .setDirectionBit(3, True)
            .setValueBit(3, False)
        End With
        If SoftwareMode = "Ram" Then
            System.Threading.Thread.Sleep(ShutterClosingDelay)
        Else
            System.Threading.Thread.Sleep(10)
        End If
    End Sub


    Sub OpenHalogen(ByVal StabilizationTime As Integer)
        With Scan.wrapper.getFeatureControllerGPIO(spectrometerIndex)
            ' Only the value of pin 1 is written, with no mux or direction call, so this depends
            ' on how pin 1 was last configured; the wait afterwards is unconditional.
            .setValueBit(1, True)
        End With
        System.Threading.Thread.Sleep(StabilizationTime)
    End Sub
    Sub CloseHalogen(ByVal StabilizationTime As Integer)
        With Scan.wrapper.getFeatureControllerGPIO(spectrometerIndex)
            .setValueBit(1, False)
        End With
        System.Threading.Thread.Sleep(StabilizationTime)
    End Sub

    ''' <summary>
    ''' StabilizationTime is accepted but never used, so the UV line is switched with no wait.
    ''' </summary>
    Sub OpenUV(ByVal StabilizationTime As Integer)
        With Scan.wrapper.getFeatureControllerGPIO(spectrometerIndex)
            .setValueBit(4, True)
        End With
    End Sub
    Sub CloseUV()
        With Scan.wrapper.getFeatureControllerGPIO(spectrometerIndex)
            .setValueBit(4, False)
        End With
    End Sub


    ''' <summary>
    ''' Returns 1 when pin 2 reads high and 0 when it reads low. Any model other than USB2000+ gets
    ''' -1 with no hardware access, so callers must treat -1 as "unknown" and not as "off".
    ''' </summary>
    Function IsUnitPowered() As Integer
        Dim ReturnedBit As OmniDriver.NETBitSet
        If ConnectedSpectrometerModel = "USB2000+" Then
            With Scan.wrapper.getFeatureControllerGPIO(spectrometerIndex)
                .setMuxBit(2, 0)
                ' Direction False makes pin 2 an input before getValueBits, so the read reflects
                ' the external level rather than a value this code drove.
                .setDirectionBit(2, False)
                ReturnedBit = .getValueBits()
            End With
            Return If(ReturnedBit.get(2), 1, 0) '0 is NO POWER (Unit off). 1 is POWER (unit on)
        Else
            Return -1
        End If
    End Function
    Function TestPower() As Integer
        ' Always reports 1 without touching the hardware.
        Return 1
    End Function
End Module
