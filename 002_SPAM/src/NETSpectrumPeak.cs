using System;
using System.Runtime.InteropServices;
using PrineRia;

namespace SPAM {

	public partial class NETSpectrumPeak : IDisposable
	{
		/// <summary>
		/// Owned native peak. Accessors assume it is non-null and that the buffers have been
		/// filled.
		/// </summary>
		unsafe private SpectrumPeak* _pSpectrumPeak;

		/// <summary>
		/// Creates its own native peak that refers to the caller's, without taking ownership of the
		/// caller's peak.
		/// </summary>
		unsafe public NETSpectrumPeak(SpectrumPeak* pUnmanagedSpectrumPeak)
		{

			// 1200 bytes of raw storage, constructed in place by Make_SpectrumPeak.
			SpectrumPeak* pSpectrumPeak = (SpectrumPeak*)@new(1200);
			bool constructed = false;
			try
			{
				if (pSpectrumPeak != null)
					_pSpectrumPeak = Make_SpectrumPeak(pSpectrumPeak);
				else
					_pSpectrumPeak = null;
				constructed = true;
			}
			finally
			{
				// Only failed construction frees the storage here.
				if (!constructed)
					delete(pSpectrumPeak);
			}

			SpectrumPeak_MakeReference(_pSpectrumPeak, pUnmanagedSpectrumPeak);
		}

		unsafe public NETSpectrumPeak()
		{

			SpectrumPeak* pSpectrumPeak = (SpectrumPeak*)@new(1200);
			bool constructed = false;
			try
			{
				if (pSpectrumPeak != null)
					_pSpectrumPeak = Make_SpectrumPeak(pSpectrumPeak);
				else
					_pSpectrumPeak = null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
					delete(pSpectrumPeak);
			}
		}

		unsafe public SpectrumPeak* getPointerToUnmanagedObject()
		{
			return _pSpectrumPeak;
		}

		/// <summary>
		/// Call this before setBufferElements, so that indices 0 to numberOfPixels-1 exist
		/// natively. No bounds check is made on the managed side.
		/// </summary>
		unsafe public void allocateBuffers(int numberOfPixels)
		{
			SpectrumPeak_AllocateBuffers(_pSpectrumPeak, numberOfPixels);
		}

		/// <summary>
		/// Stores one x/y pair at index. It relies on allocateBuffers having sized the native
		/// buffers.
		/// </summary>
		unsafe public void setBufferElements(int index, double xValue, double yValue)
		{
			SpectrumPeak_SetBufferElements(_pSpectrumPeak, index, xValue, yValue);
		}

		/// <summary>
		/// Initialises around newPeakIndex using the data already loaded into the buffers.
		/// </summary>
		unsafe public void initialize_VB6(int newPeakIndex)
		{
			SpectrumPeak_Initialize_VB6(_pSpectrumPeak, newPeakIndex);
		}

		/// <summary>
		/// Passes the method's native pointer, so that wrapper must stay undisposed for the
		/// duration of the call. A null method throws before the native call.
		/// </summary>
		unsafe public void initialize2_VB6(int peakIndex, NETIntegrationMethod method)
		{
			SpectrumPeak_Initialize2_VB6(_pSpectrumPeak, peakIndex, method.getPointerToUnmanagedObject());
		}

		/// <summary>
		/// This and the getters below return native results computed from the prior initialisation.
		/// </summary>
		unsafe public double getWavelengthFullWidthAtHalfMaximum()
		{
			return SpectrumPeakGetWavelengthFullWidthAtHalfMaximum(_pSpectrumPeak);
		}

		unsafe public double getWavelengthFullWidthAtQuarterMaximum()
		{
			return SpectrumPeakGetWavelengthFullWidthAtQuarterMaximum(_pSpectrumPeak);
		}

		unsafe public double getPixelFullWidthAtHalfMaximum()
		{
			return SpectrumPeakGetPixelFullWidthAtHalfMaximum(_pSpectrumPeak);
		}

		unsafe public double getPixelFullWidthAtQuarterMaximum()
		{
			return SpectrumPeakGetPixelFullWidthAtQuarterMaximum(_pSpectrumPeak);
		}

		unsafe public double getCenterWavelength()
		{
			return SpectrumPeakGetCenterWavelength(_pSpectrumPeak);
		}

		unsafe public double getCentroid()
		{
			return SpectrumPeakGetCentroid(_pSpectrumPeak);
		}

		unsafe public double getIntegral()
		{
			return SpectrumPeakGetIntegral(_pSpectrumPeak);
		}

		unsafe public int getPixelNumber()
		{
			return SpectrumPeakGetPixelNumber(_pSpectrumPeak);
		}

		unsafe public double getPeakXValue()
		{
			return SpectrumPeakGetPeakXValue(_pSpectrumPeak);
		}

		unsafe public double getEnclosingWidth()
		{
			return SpectrumPeakGetEnclosingWidth(_pSpectrumPeak);
		}

		//Implement IDisposable.
		// Do not make this method virtual.
		// A derived class should not be able to override this method.
		public void Dispose()
		{
			Dispose(true);
			// This object will be cleaned up by the Dispose method.
			// Therefore, you should call GC.SupressFinalize to
			// take this object off the finalization queue
			// and prevent finalization code for this object
			// from executing a second time.
			GC.SuppressFinalize(this);
		}

		// Dispose(bool disposing) executes in two distinct scenarios.
		// If disposing equals true, the method has been called directly
		// or indirectly by a user's code. Managed and unmanaged resources
		// can be disposed.
		// If disposing equals false, the method has been called by the
		// runtime from inside the finalizer and you should not reference
		// other objects. Only unmanaged resources can be disposed.
		unsafe protected virtual void Dispose([MarshalAs(UnmanagedType.U1)] bool disposing)
		{
			if (disposing && _pSpectrumPeak != null)
			{
				// Frees the native peak only when disposing explicitly.
				Delete_SpectrumPeak(_pSpectrumPeak);
				_pSpectrumPeak = null;
			}
		}
	}
}
