/*
 * Wraps a native daylight factor object from metrology.dll that is filled element by element from
 * managed code. allocateBuffers sizes the native buffers, setBufferElements writes a wavelength
 * and three further values for one index, and setFactors is a further call that passes only the
 * pointer. The managed side enforces no order among these calls, and disposing with disposing set
 * to true calls destroyUnmanagedObject.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoCIEDaylightSPDFactors : IDisposable
	{
		[DllImport("metrology.dll")]
		public static unsafe extern CIEDaylightSPDFactors * new_CCoCIEDaylightSPDFactors__SWIG_1(CIEDaylightSPDFactors * pUnmanagedCIEDaylightSPDFactors);
		[DllImport("metrology.dll")]
		public static unsafe extern CIEDaylightSPDFactors * new_CCoCIEDaylightSPDFactors();
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCIEDaylightSPDFactors_allocateBuffers(CIEDaylightSPDFactors * jarg1, int jarg2);
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCIEDaylightSPDFactors_setBufferElements(CIEDaylightSPDFactors * jarg1, int jarg2, double jarg3, double jarg4, double jarg5, double jarg6);
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCIEDaylightSPDFactors_setFactors(CIEDaylightSPDFactors * jarg1);

		private unsafe CIEDaylightSPDFactors * _pCIEDaylightSPDFactors;

		public unsafe CCoCIEDaylightSPDFactors(CIEDaylightSPDFactors * pUnmanagedCIEDaylightSPDFactors)
		{
			_pCIEDaylightSPDFactors = new_CCoCIEDaylightSPDFactors__SWIG_1(pUnmanagedCIEDaylightSPDFactors);
		}

		public unsafe CCoCIEDaylightSPDFactors()
		{
			_pCIEDaylightSPDFactors = new_CCoCIEDaylightSPDFactors();
		}

		public unsafe CIEDaylightSPDFactors * getPointerToUnmanagedObject()
		{
			return this._pCIEDaylightSPDFactors;
		}

		public unsafe void allocateBuffers(int numberOfPixels)
		{
			CCoCIEDaylightSPDFactors_allocateBuffers(this._pCIEDaylightSPDFactors, numberOfPixels);
		}

		/// <summary>
		/// index is forwarded unchecked; its valid range is whatever the native buffers sized by
		/// allocateBuffers hold.
		/// </summary>
		public unsafe void setBufferElements(int index, double wavelengthPixel, double s0Pixel, double s1Pixel, double s2Pixel)
		{
			CCoCIEDaylightSPDFactors_setBufferElements(this._pCIEDaylightSPDFactors, index, wavelengthPixel, s0Pixel, s1Pixel, s2Pixel);
		}

		public unsafe void setFactors()
		{
			CCoCIEDaylightSPDFactors_setFactors(this._pCIEDaylightSPDFactors);
		}

		/// <summary>
		/// MarshalAs only affects interop marshaling, so it has no effect when this method is
		/// called from managed code such as Dispose().
		/// </summary>
		protected virtual void Dispose([MarshalAs(UnmanagedType.U1)] Boolean disposing)
		{
			// When disposing is false, this method does nothing.
			if (disposing)
			{
				this.destroyUnmanagedObject();
			}
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
