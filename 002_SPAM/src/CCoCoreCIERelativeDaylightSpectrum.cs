/*
 * Wraps a native relative daylight spectrum object from metrology.dll that is filled with
 * wavelengths from managed code. allocateBuffers sizes the native buffers and setBufferElements
 * writes one wavelength per index, and both forward the same stored pointer. The wrapper has no
 * method to read values back, so other code reaches the results only through
 * getPointerToUnmanagedObject.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoCoreCIERelativeDaylightSpectrum : IDisposable
	{
		[DllImport("metrology.dll")]
		public static unsafe extern CoreCIERelativeDaylightSpectrum * new_CCoCoreCIERelativeDaylightSpectrum__SWIG_1(CoreCIERelativeDaylightSpectrum * pUnmanagedCoreCIERelativeDaylightSpectrum);
		[DllImport("metrology.dll")]
		public static unsafe extern CoreCIERelativeDaylightSpectrum * new_CCoCoreCIERelativeDaylightSpectrum();
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCoreCIERelativeDaylightSpectrum_allocateBuffers(CoreCIERelativeDaylightSpectrum * jarg1, int jarg2);
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCoreCIERelativeDaylightSpectrum_setBufferElements(CoreCIERelativeDaylightSpectrum * jarg1, int jarg2, double jarg3);

		/// <summary>
		/// Assigned only by the constructors, so all buffer calls go to one native object.
		/// </summary>
		private unsafe CoreCIERelativeDaylightSpectrum * _pCoreCIERelativeDaylightSpectrum;

		public unsafe CCoCoreCIERelativeDaylightSpectrum(CoreCIERelativeDaylightSpectrum * pUnmanagedCoreCIERelativeDaylightSpectrum)
		{
			_pCoreCIERelativeDaylightSpectrum = new_CCoCoreCIERelativeDaylightSpectrum__SWIG_1(pUnmanagedCoreCIERelativeDaylightSpectrum);
		}

		public unsafe CCoCoreCIERelativeDaylightSpectrum()
		{
			_pCoreCIERelativeDaylightSpectrum = new_CCoCoreCIERelativeDaylightSpectrum();
		}

		public unsafe CoreCIERelativeDaylightSpectrum * getPointerToUnmanagedObject()
		{
			return this._pCoreCIERelativeDaylightSpectrum;
		}

		/// <summary>
		/// numberOfPixels is passed as is, so how a zero or negative count is handled is left to
		/// the native function.
		/// </summary>
		public unsafe void allocateBuffers(int numberOfPixels)
		{
			CCoCoreCIERelativeDaylightSpectrum_allocateBuffers(this._pCoreCIERelativeDaylightSpectrum, numberOfPixels);
		}

		public unsafe void setBufferElements(int index, double wavelength)
		{
			CCoCoreCIERelativeDaylightSpectrum_setBufferElements(this._pCoreCIERelativeDaylightSpectrum, index, wavelength);
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
