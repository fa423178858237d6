// Stands in for the native AdvancedPeakFinding and SpectrumPeak objects of SPAM's missing C++ half:
// sample storage and the next-peak search the program calls. The other peak analyses are in
// NotHere.cs.
using SPAM;
using SPAM.Native;

public unsafe partial struct AdvancedPeakFinding
{
    private SampleBuffers buffers;

    public static AdvancedPeakFinding* construct(AdvancedPeakFinding* self)
    {
        *self = default(AdvancedPeakFinding);
        return self;
    }

    internal static void destroy(AdvancedPeakFinding* self)
    {
        self->buffers.Release();
    }

    public static void allocateBuffers(AdvancedPeakFinding* self, int numberOfPixels)
    {
        self->buffers.Allocate(numberOfPixels);
    }

    public static void setBufferElements(AdvancedPeakFinding* self, int index, double spectrumPixel, double wavelengthPixel)
    {
        self->buffers.Set(index, wavelengthPixel, spectrumPixel);
    }

    /// <summary>
    /// The peak with the smallest stored x at or above startingWavelength, returned as that exact
    /// stored x. A peak is a sample whose y is above the baseline, higher than the samples up to
    /// minIndicesBetweenPeaks before it and not lower than those up to that far after it (the first
    /// sample of a flat top counts); the first and last samples are never peaks. Returns 0 when no
    /// peak is left.
    /// </summary>
    public static double getNextPeakWavelength(AdvancedPeakFinding* self, double startingWavelength, int minIndicesBetweenPeaks, double baseline)
    {
        double* x = self->buffers.x;
        double* y = self->buffers.y;
        int n = self->buffers.count;
        int window = minIndicesBetweenPeaks < 1 ? 1 : minIndicesBetweenPeaks;
        int best = -1;
        for (int i = 1; i < n - 1; i++)
        {
            if (!(x[i] >= startingWavelength) || !(y[i] > baseline) || (best >= 0 && x[i] >= x[best]))
            {
                continue;
            }
            bool peak = true;
            for (int j = i - window; j <= i + window && peak; j++)
            {
                if (j < 0 || j >= n || j == i)
                {
                    continue;
                }
                peak = j < i ? y[j] < y[i] : y[j] <= y[i];
            }
            if (peak)
            {
                best = i;
            }
        }
        return best < 0 ? 0.0 : x[best];
    }
}

public unsafe partial struct SpectrumPeak
{
    internal SampleBuffers buffers;
    internal int peakIndex;
}

namespace SPAM
{
    public partial class NETAdvancedPeakFinding
    {
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pAdvancedPeakFinding != null)
            {
                AdvancedPeakFinding.destroy(_pAdvancedPeakFinding);
                NativeHeap.free(_pAdvancedPeakFinding);
                _pAdvancedPeakFinding = null;
            }
        }
    }

    internal static unsafe partial class Natives
    {
        public static SpectrumPeak* Make_SpectrumPeak(SpectrumPeak* self)
        {
            *self = default(SpectrumPeak);
            return self;
        }

        public static void Delete_SpectrumPeak(SpectrumPeak* self)
        {
            if (self != null)
            {
                self->buffers.Release();
                delete(self);
            }
        }

        public static void SpectrumPeak_AllocateBuffers(SpectrumPeak* self, int numberOfPixels)
        {
            self->buffers.Allocate(numberOfPixels);
        }

        public static void SpectrumPeak_SetBufferElements(SpectrumPeak* self, int index, double xValue, double yValue)
        {
            self->buffers.Set(index, xValue, yValue);
        }

        /// <summary>Records the peak index; the analyses that would use it are not here.</summary>
        public static void SpectrumPeak_Initialize_VB6(SpectrumPeak* self, int newPeakIndex)
        {
            self->peakIndex = newPeakIndex;
        }
    }
}
