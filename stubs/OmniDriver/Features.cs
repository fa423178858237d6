// Stand-in for the feature controllers and value classes of the Ocean Optics OmniDriver .NET wrapper
// (NETGPIO, NETBitSet, NETContinuousStrobe, NETDataBuffer, NETI2CBus, NETCoefficients,
// NETNonlinearityCorrectionProvider, the thermo-electric and board-temperature controllers, the wrapper
// extensions): the members the program calls, each keeping its settings as state of the simulated device.
using System;

namespace OmniDriver
{
    public class NETGPIO
    {
        private readonly object sync = new object();
        private uint mux, direction, value;

        private static uint Mask(int bit)
        {
            if (bit < 0 || bit > 31) throw new ArgumentOutOfRangeException("bit", bit, "GPIO bit must be 0..31");
            return 1u << bit;
        }

        public void setMuxBit(int bit, int alternate)
        {
            lock (sync) mux = alternate != 0 ? mux | Mask(bit) : mux & ~Mask(bit);
        }

        public void setDirectionBit(int bit, bool output)
        {
            lock (sync) direction = output ? direction | Mask(bit) : direction & ~Mask(bit);
        }

        public void setValueBit(int bit, bool high)
        {
            lock (sync) value = high ? value | Mask(bit) : value & ~Mask(bit);
        }

        public NETBitSet getValueBits()
        {
            lock (sync) return new NETBitSet(value);
        }

        internal bool Value(int bit)
        {
            lock (sync) return (value & Mask(bit)) != 0;
        }
    }

    public class NETBitSet
    {
        private readonly uint bits;

        internal NETBitSet(uint bits)
        {
            this.bits = bits;
        }

        public bool get(int bit)
        {
            return bit >= 0 && bit < 32 && (bits & (1u << bit)) != 0;
        }
    }

    public class NETContinuousStrobe
    {
        private int delayMicroseconds;

        public void setContinuousStrobeDelay(int microseconds)
        {
            if (microseconds < 0) throw new ArgumentOutOfRangeException("microseconds");
            delayMicroseconds = microseconds;
        }
    }

    public class NETDataBuffer
    {
        private int capacity = 1;
        private int stored;

        public void setBufferCapacity(int spectra)
        {
            capacity = Math.Max(1, spectra);
            stored = Math.Min(stored, capacity);
        }

        public void clearBuffer()
        {
            stored = 0;
        }
    }

    public class NETI2CBus
    {
        internal sbyte Address;
        internal sbyte[] LastWritten = new sbyte[0];
    }

    public class NETNonlinearityCorrectionProvider
    {
    }

    public class NETWrapperExtensions
    {
        // Writes the bytes to the bus; 1 when the length matches the bytes given, else 0 (nothing written).
        public int setI2CBytes(NETI2CBus bus, sbyte address, sbyte length, sbyte[] bytes)
        {
            if (bus == null || bytes == null || length != bytes.Length) return 0;
            bus.Address = address;
            bus.LastWritten = (sbyte[])bytes.Clone();
            return 1;
        }
    }

    public class NETCoefficients
    {
        private readonly double[] wl = new double[4];
        internal readonly double[] Nl = new double[8];

        public void CreateCoefficients()
        {
            Array.Clear(wl, 0, wl.Length);
            Array.Clear(Nl, 0, Nl.Length);
        }

        public void setWlIntercept(double v) { wl[0] = v; }
        public void setWlFirst(double v) { wl[1] = v; }
        public void setWlSecond(double v) { wl[2] = v; }
        public void setWlThird(double v) { wl[3] = v; }
        public double getWlIntercept() { return wl[0]; }
        public double getWlFirst() { return wl[1]; }
        public double getWlSecond() { return wl[2]; }
        public double getWlThird() { return wl[3]; }

        public double getNlCoef0() { return Nl[0]; }
        public double getNlCoef1() { return Nl[1]; }
        public double getNlCoef2() { return Nl[2]; }
        public double getNlCoef3() { return Nl[3]; }
        public double getNlCoef4() { return Nl[4]; }
        public double getNlCoef5() { return Nl[5]; }
        public double getNlCoef6() { return Nl[6]; }
        public double getNlCoef7() { return Nl[7]; }
    }

    public class NETThermoElectric
    {
        private readonly SimulatedSpectrometer device;

        internal NETThermoElectric(SimulatedSpectrometer device)
        {
            this.device = device;
        }

        public double getDetectorTemperatureCelsius()
        {
            return device.DetectorCelsius();
        }

        public void setTECEnable(bool enable)
        {
            device.DetectorCelsius(); // settle the temperature up to now under the old state
            lock (device.Sync) device.TecEnabled = enable;
        }

        public void setFanEnable(bool enable)
        {
            lock (device.Sync) device.FanEnabled = enable;
        }

        public void setDetectorSetPointCelsius(double celsius)
        {
            device.DetectorCelsius();
            lock (device.Sync) device.SetpointCelsius = celsius;
        }
    }

    public class NETBoardTemperature
    {
        private readonly double celsius;

        internal NETBoardTemperature(double celsius)
        {
            this.celsius = celsius;
        }

        public double getBoardTemperatureCelsius()
        {
            return celsius;
        }
    }
}
