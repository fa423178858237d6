/*
 * Wraps a native object from metrology.dll that takes only dark and sample values per pixel, with
 * no reference value. allocateBuffers sizes the native buffers and setBufferElements writes a pair
 * at a given index, both through the stored pointer. Neither method validates its arguments before
 * the native call.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoCoreScopeMinusDark : IDisposable
	{
		[DllImport("metrology.dll")]
		public static unsafe extern CoreScopeMinusDark * new_CCoCoreScopeMinusDark__SWIG_1(CoreScopeMinusDark * pUnmanagedCoreScopeMinusDark);
		[DllImport("metrology.dll")]
		public static unsafe extern CoreScopeMinusDark * new_CCoCoreScopeMinusDark();
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCoreScopeMinusDark_allocateBuffers(CoreScopeMinusDark * jarg1, int jarg2);
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCoreScopeMinusDark_setBufferElements(CoreScopeMinusDark * jarg1, int jarg2, double jarg3, double jarg4);

		/// <summary>
		/// This is the only state here; every buffer call targets the native object it points to.
		/// </summary>
		private unsafe CoreScopeMinusDark * _pCoreScopeMinusDark;

		public unsafe CCoCoreScopeMinusDark(CoreScopeMinusDark * pUnmanagedCoreScopeMinusDark)
		{
			_pCoreScopeMinusDark = new_CCoCoreScopeMinusDark__SWIG_1(pUnmanagedCoreScopeMinusDark);
		}

		public unsafe CCoCoreScopeMinusDark()
		{
			_pCoreScopeMinusDark = new_CCoCoreScopeMinusDark();
		}

		public unsafe CoreScopeMinusDark * getPointerToUnmanagedObject()
		{
			return this._pCoreScopeMinusDark;
		}

		public unsafe void allocateBuffers(int numberOfPixels)
		{
			CCoCoreScopeMinusDark_allocateBuffers(this._pCoreScopeMinusDark, numberOfPixels);
		}

		/// <summary>
		/// Takes two doubles rather than three like the scope wrapper, so code switching between
		/// the two must drop the reference value.
		/// </summary>
		public unsafe void setBufferElements(int index, double darkPixel, double samplePixel)
		{
			CCoCoreScopeMinusDark_setBufferElements(this._pCoreScopeMinusDark, index, darkPixel, samplePixel);
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
