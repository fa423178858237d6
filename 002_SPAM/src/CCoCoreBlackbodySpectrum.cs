/*
 * Wraps a native blackbody spectrum object from metrology.dll. Wavelengths are loaded into native
 * buffers through allocateBuffers and setBufferElements, while two calculation methods take a
 * color temperature, one of them also a wavelength, and return a double computed natively. Both
 * calculation methods still pass the stored pointer, so they need a constructed wrapper even
 * though their inputs arrive as arguments.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoCoreBlackbodySpectrum : IDisposable
	{
		[DllImport("metrology.dll")]
		public static unsafe extern CoreBlackbodySpectrum * new_CCoCoreBlackbodySpectrum__SWIG_1(CoreBlackbodySpectrum * pUnmanagedCoreBlackbodySpectrum);
		[DllImport("metrology.dll")]
		public static unsafe extern CoreBlackbodySpectrum * new_CCoCoreBlackbodySpectrum();
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCoreBlackbodySpectrum_allocateBuffers(CoreBlackbodySpectrum * jarg1, int jarg2);
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCoreBlackbodySpectrum_setBufferElements(CoreBlackbodySpectrum * jarg1, int jarg2, double jarg3);
		[DllImport("metrology.dll")]
		public static unsafe extern double CCoCoreBlackbodySpectrum_computeMaxEnergyWavelengthMicrons(CoreBlackbodySpectrum * jarg1, double jarg2);
		[DllImport("metrology.dll")]
		public static unsafe extern double CCoCoreBlackbodySpectrum_calculateBlackbodyAtWavelengthMicrons(CoreBlackbodySpectrum * jarg1, double jarg2, double jarg3);

		/// <summary>
		/// Shared by the buffer setters and both calculations.
		/// </summary>
		private unsafe CoreBlackbodySpectrum * _pCoreBlackbodySpectrum;

		public unsafe CCoCoreBlackbodySpectrum(CoreBlackbodySpectrum * pUnmanagedCoreBlackbodySpectrum)
		{
			_pCoreBlackbodySpectrum = new_CCoCoreBlackbodySpectrum__SWIG_1(pUnmanagedCoreBlackbodySpectrum);
		}

		public unsafe CCoCoreBlackbodySpectrum()
		{
			_pCoreBlackbodySpectrum = new_CCoCoreBlackbodySpectrum();
		}

		public unsafe CoreBlackbodySpectrum * getPointerToUnmanagedObject()
		{
			return this._pCoreBlackbodySpectrum;
		}

		public unsafe void allocateBuffers(int numberOfPixels)
		{
			CCoCoreBlackbodySpectrum_allocateBuffers(this._pCoreBlackbodySpectrum, numberOfPixels);
		}

		/// <summary>
		/// index goes through unchecked; its valid range depends on the earlier allocateBuffers
		/// call.
		/// </summary>
		public unsafe void setBufferElements(int index, double wavelength)
		{
			CCoCoreBlackbodySpectrum_setBufferElements(this._pCoreBlackbodySpectrum, index, wavelength);
		}

		public unsafe double computeMaxEnergyWavelengthMicrons(double colorTemperature)
		{
			return CCoCoreBlackbodySpectrum_computeMaxEnergyWavelengthMicrons(this._pCoreBlackbodySpectrum, colorTemperature);
		}

		/// <summary>
		/// The argument order is wavelength, then color temperature, matching the native signature;
		/// swapping two doubles still compiles, so callers must keep this order.
		/// </summary>
		public unsafe double calculateBlackbodyAtWavelengthMicrons(double wavelength, double colorTemperature)
		{
			return CCoCoreBlackbodySpectrum_calculateBlackbodyAtWavelengthMicrons(this._pCoreBlackbodySpectrum, wavelength, colorTemperature);
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
