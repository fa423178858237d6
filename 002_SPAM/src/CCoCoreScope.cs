/*
 * Wraps a native scope object from metrology.dll that receives dark, reference and sample values
 * per pixel. allocateBuffers sizes the native buffers and setBufferElements writes one set at a
 * given index, both through the same stored pointer. No bounds or order checks happen before the
 * native calls.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoCoreScope : IDisposable
	{
		[DllImport("metrology.dll")]
		public static unsafe extern CoreScope * new_CCoCoreScope__SWIG_1(CoreScope * pUnmanagedCoreScope);
		[DllImport("metrology.dll")]
		public static unsafe extern CoreScope * new_CCoCoreScope();
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCoreScope_allocateBuffers(CoreScope * jarg1, int jarg2);
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCoreScope_setBufferElements(CoreScope * jarg1, int jarg2, double jarg3, double jarg4, double jarg5);

		private unsafe CoreScope * _pCoreScope;

		public unsafe CCoCoreScope(CoreScope * pUnmanagedCoreScope)
		{
			_pCoreScope = new_CCoCoreScope__SWIG_1(pUnmanagedCoreScope);
		}

		public unsafe CCoCoreScope()
		{
			_pCoreScope = new_CCoCoreScope();
		}

		public unsafe CoreScope * getPointerToUnmanagedObject()
		{
			return this._pCoreScope;
		}

		public unsafe void allocateBuffers(int numberOfPixels)
		{
			CCoCoreScope_allocateBuffers(this._pCoreScope, numberOfPixels);
		}

		/// <summary>
		/// The managed side does no arithmetic on the three values; they reach the native call
		/// exactly as given.
		/// </summary>
		public unsafe void setBufferElements(int index, double darkPixel, double referencePixel, double samplePixel)
		{
			CCoCoreScope_setBufferElements(this._pCoreScope, index, darkPixel, referencePixel, samplePixel);
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
