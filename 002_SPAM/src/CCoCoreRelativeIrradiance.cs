/*
 * Wraps a native relative irradiance object from metrology.dll that is filled one pixel at a time.
 * allocateBuffers sizes the native buffers, and setBufferElements writes dark, reference and
 * sample values plus a wavelength for each index. Every call forwards the same stored pointer, and
 * the managed side checks neither call order nor index range.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoCoreRelativeIrradiance : IDisposable
	{
		[DllImport("metrology.dll")]
		public static unsafe extern CoreRelativeIrradiance * new_CCoCoreRelativeIrradiance__SWIG_1(CoreRelativeIrradiance * pUnmanagedCoreRelativeIrradiance);
		[DllImport("metrology.dll")]
		public static unsafe extern CoreRelativeIrradiance * new_CCoCoreRelativeIrradiance();
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCoreRelativeIrradiance_allocateBuffers(CoreRelativeIrradiance * jarg1, int jarg2);
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCoreRelativeIrradiance_setBufferElements(CoreRelativeIrradiance * jarg1, int jarg2, double jarg3, double jarg4, double jarg5, double jarg6);

		/// <summary>
		/// Set once in a constructor and used by both buffer methods.
		/// </summary>
		private unsafe CoreRelativeIrradiance * _pCoreRelativeIrradiance;

		public unsafe CCoCoreRelativeIrradiance(CoreRelativeIrradiance * pUnmanagedCoreRelativeIrradiance)
		{
			_pCoreRelativeIrradiance = new_CCoCoreRelativeIrradiance__SWIG_1(pUnmanagedCoreRelativeIrradiance);
		}

		public unsafe CCoCoreRelativeIrradiance()
		{
			_pCoreRelativeIrradiance = new_CCoCoreRelativeIrradiance();
		}

		public unsafe CoreRelativeIrradiance * getPointerToUnmanagedObject()
		{
			return this._pCoreRelativeIrradiance;
		}

		public unsafe void allocateBuffers(int numberOfPixels)
		{
			CCoCoreRelativeIrradiance_allocateBuffers(this._pCoreRelativeIrradiance, numberOfPixels);
		}

		/// <summary>
		/// Unlike the reflection and absorbance wrappers, this one also takes a wavelength per
		/// pixel, placed last in the argument list.
		/// </summary>
		public unsafe void setBufferElements(int index, double darkPixel, double referencePixel, double samplePixel, double wavelength)
		{
			CCoCoreRelativeIrradiance_setBufferElements(this._pCoreRelativeIrradiance, index, darkPixel, referencePixel, samplePixel, wavelength);
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
