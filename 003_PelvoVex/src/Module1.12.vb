Imports Thorlabs.PM100D_32.Interop
Imports System.Runtime.InteropServices
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports NETSpam


''' <summary>
''' Shared state read by several forms; as module fields, values set here last for the whole
''' session.
''' </summary>
Module Module1


    Public DESprogress As Boolean
    Public mypower As Double          'this is the laser power
    Public myDetectorID As Double       'this stores the spectrometer serial number
    Public myAveragingFactor As Int16       'this stores the number of readings averaged per data point at each wavelength in the scan
    Public PM100D As PM100D        'this is the power meter

    ''' <summary>
    ''' Selects which connected spectrometer the wrapper calls address; USBProgrammer reads serial
    ''' number and coefficients from the device at this index.
    ''' </summary>
    Public spectrometerIndex As Integer
    ''' <summary>
    ''' Starts True so spectrometer indexes are scanned on first use.
    ''' </summary>
    Public updateIndex As Boolean = True ' flag to check if spectrometer indexes need to be scanned again
    Public recoveryF As Boolean = True ' flag to check if first time software is started in recovery mode
    Public proceed As Boolean = True    ' flag checking continue of operation in recovery mode
    Public MinPower As Double 'minimum power 
    Public MaxPower As Double ' maximum power, i need this for the validation function 
    Public MinInt As Integer 'minimum integration time
    Public MaxInt As Integer 'maximum integration time 
    Public MinScans As Integer 'minimum number of scans to average
    Public MaxScans As Integer 'maximum number of scans to average
    Public MinBoxcar As Integer 'minimum boxcar width
    Public MaxBoxcar As Integer 'maximum boxcar width
    Public MinWavelength As Double 'minimum wavelength value
    Public MaxWavelength As Double 'maximum wavelength value
    Public TrueMaxWavelength As Double
    Public SerialNumberSpect As String
    Public cancel As Boolean = False 'cancel flag in case is pressed
    Public Sample As Integer

End Module
