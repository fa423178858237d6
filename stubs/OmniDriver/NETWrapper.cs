// Stand-in for OmniDriver.NETWrapper, the Ocean Optics OmniDriver .NET wrapper (NETOmniDriver-NET40.dll):
// one simulated spectrometer, with only the members the program calls. Integration times are in microseconds.
// Environment, read when openAllSpectrometers finds the device (the spectrum file at every getSpectrum):
//   PELVOVEX_SPECTROMETER_MODEL     model name getName returns (default QE-PRO)
//   PELVOVEX_SPECTROMETER_SERIAL    serial number (default QEP00001 for a QE model, else MAGA00001)
//   PELVOVEX_SPECTROMETER_WLCOEFFS  wavelength coefficients "c0 c1 c2 c3": nm = c0 + c1 p + c2 p^2 + c3 p^3 at pixel p
//                                   (default 533..701 nm for a Raman serial MAGQ/QEP/MAGR, else 190..1050 nm)
//   PELVOVEX_SPECTRUM_FILE          two-column text file: wavelength (nm), counts per 1 s of integration time;
//                                   separated by blanks, tabs, commas or semicolons, decimal point; other lines skipped
//   PELVOVEX_SPECTROMETER_NOISE     read-out noise in counts rms per scan (default 0: none)
// The light of the file reaches the detector only while GPIO value bit 1, 3, 4 or 9 (shutter, 12 V out,
// UV lamp) is high; otherwise and without the file a scan is the dark level alone.
using System;

namespace OmniDriver
{
    public class NETWrapper
    {
        private readonly object sync = new object();
        private SimulatedSpectrometer device;
        private string lastException = "";
        private string key = "";

        public NETWrapper()
        {
        }

        public int openAllSpectrometers()
        {
            lock (sync)
            {
                try
                {
                    if (device == null)
                        device = new SimulatedSpectrometer(Environment.GetEnvironmentVariable("PELVOVEX_SPECTROMETER_MODEL"),
                            Environment.GetEnvironmentVariable("PELVOVEX_SPECTROMETER_SERIAL"),
                            Environment.GetEnvironmentVariable("PELVOVEX_SPECTROMETER_WLCOEFFS"));
                    lastException = "";
                    return 1;
                }
                catch (Exception ex)
                {
                    lastException = ex.Message;
                    device = null;
                    return -1;
                }
            }
        }

        public void closeAllSpectrometers()
        {
            lock (sync) device = null;
        }

        public string getLastException()
        {
            lock (sync)
            {
                if (device != null && device.LastError != "") return device.LastError;
                return lastException;
            }
        }

        public void insertKey(string text)
        {
            lock (sync) key = text ?? "";
        }

        private SimulatedSpectrometer Dev(int index)
        {
            lock (sync)
            {
                if (device != null && index == 0) return device;
                lastException = "No spectrometer is open at index " + index + ".";
                return null;
            }
        }

        public string getSerialNumber(int index) { var d = Dev(index); return d == null ? "" : d.Serial; }
        public string getName(int index) { var d = Dev(index); return d == null ? "" : d.Model; }

        public double[] getWavelengths(int index) { var d = Dev(index); return d == null ? new double[0] : d.Wavelengths(); }
        public double[] getSpectrum(int index) { var d = Dev(index); return d == null ? new double[0] : d.Acquire(); }
        public bool isSaturated(int index) { var d = Dev(index); return d != null && d.Saturated; }
        public int getMaximumIntensity(int index) { var d = Dev(index); return d == null ? 0 : d.MaxIntensity; }

        public void setIntegrationTime(int index, int microseconds) { var d = Dev(index); if (d != null) d.SetIntegrationTime(microseconds); }
        public int getMinimumIntegrationTime(int index) { var d = Dev(index); return d == null ? 0 : d.MinIntegrationUs; }
        public int getMaximumIntegrationTime(int index) { var d = Dev(index); return d == null ? 0 : d.MaxIntegrationUs; }
        public void setBoxcarWidth(int index, int width) { var d = Dev(index); if (d != null) d.Set(ref d.Boxcar, Math.Max(0, width)); }
        public void setScansToAverage(int index, int scans) { var d = Dev(index); if (d != null) d.Set(ref d.ScansToAverage, Math.Max(1, scans)); }
        public void setCorrectForElectricalDark(int index, int enable) { var d = Dev(index); if (d != null) d.Set(ref d.ElectricDark, enable != 0 ? 1 : 0); }
        public void setCorrectForDetectorNonlinearity(int index, int enable) { var d = Dev(index); if (d != null) d.Set(ref d.NonlinearityCorrection, enable != 0 ? 1 : 0); }
        public void setStrobeEnable(int index, int enable) { var d = Dev(index); if (d != null) d.Set(ref d.StrobeEnable, enable != 0 ? 1 : 0); }

        public int isFeatureSupportedThermoElectric(int index) { var d = Dev(index); return d != null && d.HasTec ? 1 : 0; }
        public int isFeatureSupportedBoardTemperature(int index) { return Dev(index) != null ? 1 : 0; }
        public int isFeatureSupportedGPIO(int index) { return Dev(index) != null ? 1 : 0; }

        public NETThermoElectric getFeatureControllerThermoElectric(int index) { var d = Dev(index); return d != null && d.HasTec ? d.Tec : null; }
        public NETBoardTemperature getFeatureControllerBoardTemperature(int index) { var d = Dev(index); return d == null ? null : d.Board; }
        public NETGPIO getFeatureControllerGPIO(int index) { var d = Dev(index); return d == null ? null : d.Gpio; }
        public NETContinuousStrobe getFeatureControllerContinuousStrobe(int index) { var d = Dev(index); return d == null ? null : d.Strobe; }
        public NETDataBuffer getFeatureControllerDataBuffer(int index) { var d = Dev(index); return d == null ? null : d.Buffer; }
        public NETI2CBus getFeatureControllerI2CBus(int index) { var d = Dev(index); return d == null ? null : d.I2C; }
        public NETNonlinearityCorrectionProvider getFeatureControllerNonlinearityCorrectionProvider(int index) { var d = Dev(index); return d == null ? null : d.Nonlinearity; }
        public NETWrapperExtensions getWrapperExtensions() { return new NETWrapperExtensions(); }

        public NETCoefficients getCalibrationCoefficientsFromEEProm(int index) { var d = Dev(index); return d == null ? null : d.Coefficients(); }
        public double getWavelengthIntercept(int index) { var d = Dev(index); return d == null ? 0 : d.WavelengthCoefficient(0); }
        public double getWavelengthFirst(int index) { var d = Dev(index); return d == null ? 0 : d.WavelengthCoefficient(1); }
        public double getWavelengthSecond(int index) { var d = Dev(index); return d == null ? 0 : d.WavelengthCoefficient(2); }
        public double getWavelengthThird(int index) { var d = Dev(index); return d == null ? 0 : d.WavelengthCoefficient(3); }

        public string getEEPromInfo(int index, int slot) { var d = Dev(index); return d == null ? "" : d.ReadSlot(slot); }
        public void setEEPromInfo(int index, int slot, string text) { var d = Dev(index); if (d != null) d.WriteSlot(slot, text); }
    }
}
