// Stands in for the native SpectralMath object of SPAM's missing C++ half and adds the
// NETSpectralMath factory methods the program calls; also releases NETCoreReflection's block.
using System;
using System.Runtime.InteropServices;

/// <summary>Native spectral-maths object: a stateless factory.</summary>
public unsafe partial struct SpectralMath
{
}

namespace SPAM.CPP
{
    internal static unsafe partial class SpectralMath_
    {
        public static SpectralMath* Construct(SpectralMath* self)
        {
            *self = default(SpectralMath);
            return self;
        }
    }
}

namespace SPAM
{
    public partial class NETSpectralMath
    {
        public NETAdvancedPeakFinding createAdvancedPeakFindingObject()
        {
            return new NETAdvancedPeakFinding();
        }

        /// <summary>CIE constants with the observer and illuminant tables loaded.</summary>
        public NETCIEConstants createCIEConstantsObject()
        {
            NETCIEConstants constants = new NETCIEConstants();
            constants.loadAllConstants();
            return constants;
        }

        public NETCoreReflection createCoreReflectionObject()
        {
            return new NETCoreReflection();
        }

        public NETAdvancedColor createAdvancedColorObject()
        {
            return new NETAdvancedColor();
        }

        /// <summary>L*a*b* of a colour relative to the reference white it carries.</summary>
        public unsafe NETCIELAB createCIELABObject(NETCIEColor color)
        {
            NETCIELAB lab = new NETCIELAB();
            CIELAB.fromXYZ(lab.getPointerToUnmanagedObject(), color.getPointerToUnmanagedObject());
            return lab;
        }

        /// <summary>A spectrum peak object holding the samples (x, y) and the peak index.</summary>
        public NETSpectrumPeak createSpectrumPeakObject(int peakIndex, double[] x, double[] y)
        {
            NETSpectrumPeak peak = new NETSpectrumPeak();
            int n = Math.Min(x.Length, y.Length);
            peak.allocateBuffers(n);
            for (int i = 0; i < n; i++)
            {
                peak.setBufferElements(i, x[i], y[i]);
            }
            peak.initialize_VB6(peakIndex);
            return peak;
        }

        protected virtual unsafe void Dispose(bool disposing)
        {
            NativeHeap.Delete(_pSpectralMath);
            _pSpectralMath = null;
        }
    }

    public partial class NETCoreReflection
    {
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pCoreReflection != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pCoreReflection));
                _pCoreReflection = null;
            }
        }
    }
}
