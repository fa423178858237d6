/*
 * Wraps a 1200-byte native spectrum peak. Managed code sizes its buffers, fills x and y values by
 * index, and initialises the peak at a chosen index, optionally with a CCoIntegrationMethod. It
 * then reads widths, centre, centroid, integral and position back from native code. Each getter
 * only forwards the stored pointer, and the managed side keeps no other state.
 */
using System;
using System.Runtime.InteropServices;
using SPAM;

namespace SPAM
{
	public partial class CCoSpectrumPeak : IDisposable
	{
		/// <summary>
		/// Owned native peak; null when allocation returned null, and every accessor then forwards
		/// that null.
		/// </summary>
		private unsafe SpectrumPeak* _pSpectrumPeak;

		/// <summary>
		/// The wrapper builds its own native peak. The caller's pointer only goes to
		/// SpectrumPeak_MakeReference and is never stored.
		/// </summary>
		public unsafe CCoSpectrumPeak(SpectrumPeak* pUnmanagedSpectrumPeak)
		{
			SpectrumPeak* ptr;
			SpectrumPeak* memory = (SpectrumPeak*)Module1.@new(1200uL);
			bool constructed = false;
			try
			{
				ptr = (memory != null) ? Module1.Make_SpectrumPeak(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					Module1.delete(memory);
				}
			}
			this._pSpectrumPeak = ptr;
			Module1.SpectrumPeak_MakeReference(ptr, pUnmanagedSpectrumPeak);
		}

		/// <summary>
		/// Builds a fresh peak, skipping MakeReference.
		/// </summary>
		public unsafe CCoSpectrumPeak()
		{
			SpectrumPeak* ptr;
			SpectrumPeak* memory = (SpectrumPeak*)Module1.@new(1200uL);
			bool constructed = false;
			try
			{
				ptr = (memory != null) ? Module1.Make_SpectrumPeak(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					Module1.delete(memory);
				}
			}
			this._pSpectrumPeak = ptr;
		}

		public unsafe SpectrumPeak* getPointerToUnmanagedObject()
		{
			return this._pSpectrumPeak;
		}

		/// <summary>
		/// numberOfPixels reaches native code as given.
		/// </summary>
		public unsafe void allocateBuffers(int numberOfPixels)
		{
			Module1.SpectrumPeak_AllocateBuffers(this._pSpectrumPeak, numberOfPixels);
		}

		/// <summary>
		/// Stores one x and y pair at index; no managed range check is made.
		/// </summary>
		public unsafe void setBufferElements(int index, double xValue, double yValue)
		{
			Module1.SpectrumPeak_SetBufferElements(this._pSpectrumPeak, index, xValue, yValue);
		}

		/// <summary>
		/// Passes the peak index straight to the native initialiser.
		/// </summary>
		public unsafe void initialize_VB6(int newPeakIndex)
		{
			Module1.SpectrumPeak_Initialize_VB6(this._pSpectrumPeak, newPeakIndex);
		}

		/// <summary>
		/// Passes the method's native pointer, not the wrapper; a null method throws
		/// NullReferenceException before the native call.
		/// </summary>
		public unsafe void initialize2_VB6(int peakIndex, CCoIntegrationMethod method)
		{
			Module1.SpectrumPeak_Initialize2_VB6(this._pSpectrumPeak, peakIndex, method.getPointerToUnmanagedObject());
		}

		/// <summary>
		/// Half-maximum width in wavelength units, as computed by native code.
		/// </summary>
		public unsafe double getWavelengthFullWidthAtHalfMaximum()
		{
			return Module1.SpectrumPeakGetWavelengthFullWidthAtHalfMaximum(this._pSpectrumPeak);
		}

		public unsafe double getWavelengthFullWidthAtQuarterMaximum()
		{
			return Module1.SpectrumPeakGetWavelengthFullWidthAtQuarterMaximum(this._pSpectrumPeak);
		}

		/// <summary>
		/// Same half-maximum width measured in pixels.
		/// </summary>
		public unsafe double getPixelFullWidthAtHalfMaximum()
		{
			return Module1.SpectrumPeakGetPixelFullWidthAtHalfMaximum(this._pSpectrumPeak);
		}

		public unsafe double getPixelFullWidthAtQuarterMaximum()
		{
			return Module1.SpectrumPeakGetPixelFullWidthAtQuarterMaximum(this._pSpectrumPeak);
		}

		public unsafe double getCenterWavelength()
		{
			return Module1.SpectrumPeakGetCenterWavelength(this._pSpectrumPeak);
		}

		public unsafe double getCentroid()
		{
			return Module1.SpectrumPeakGetCentroid(this._pSpectrumPeak);
		}

		public unsafe double getIntegral()
		{
			return Module1.SpectrumPeakGetIntegral(this._pSpectrumPeak);
		}

		/// <summary>
		/// Returns an int pixel number, unlike the double-valued getters.
		/// </summary>
		public unsafe int getPixelNumber()
		{
			return Module1.SpectrumPeakGetPixelNumber(this._pSpectrumPeak);
		}

		public unsafe double getPeakXValue()
		{
			return Module1.SpectrumPeakGetPeakXValue(this._pSpectrumPeak);
		}

		public unsafe double getEnclosingWidth()
		{
			return Module1.SpectrumPeakGetEnclosingWidth(this._pSpectrumPeak);
		}

		/// <summary>
		/// With disposing false nothing is released.
		/// </summary>
		protected virtual void Dispose([MarshalAs(UnmanagedType.U1)] bool disposing)
		{
			if (disposing)
			{
				SpectrumPeak_destroyUnmanagedObject();
			}
		}

		/// <summary>
		/// Runs the disposing path, then suppresses finalization.
		/// </summary>
		public void Dispose()
		{
			this.Dispose(disposing: true);
			GC.SuppressFinalize(this);
		}
	}
}
