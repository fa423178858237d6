/*
 * Wraps a native reflection object from metrology.dll that takes dark, reference and sample values
 * per pixel. allocateBuffers sizes the native buffers and setBufferElements writes one triple at a
 * given index. Both act through the same stored pointer, and nothing on the managed side checks
 * the index against the allocated size.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoCoreReflection : IDisposable
	{
		[DllImport("metrology.dll")]
		public static unsafe extern CoreReflection * new_CCoCoreReflection__SWIG_1(CoreReflection * pUnmanagedCoreReflection);
		[DllImport("metrology.dll")]
		public static unsafe extern CoreReflection * new_CCoCoreReflection();
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCoreReflection_allocateBuffers(CoreReflection * jarg1, int jarg2);
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCoreReflection_setBufferElements(CoreReflection * jarg1, int jarg2, double jarg3, double jarg4, double jarg5);

		private unsafe CoreReflection * _pCoreReflection;

		public unsafe CCoCoreReflection(CoreReflection * pUnmanagedCoreReflection)
		{
			_pCoreReflection = new_CCoCoreReflection__SWIG_1(pUnmanagedCoreReflection);
		}

		public unsafe CCoCoreReflection()
		{
			_pCoreReflection = new_CCoCoreReflection();
		}

		public unsafe CoreReflection * getPointerToUnmanagedObject()
		{
			return this._pCoreReflection;
		}

		public unsafe void allocateBuffers(int numberOfPixels)
		{
			CCoCoreReflection_allocateBuffers(this._pCoreReflection, numberOfPixels);
		}

		public unsafe void setBufferElements(int index, double darkPixel, double referencePixel, double samplePixel)
		{
			// The three doubles are positional, so darkPixel, referencePixel and samplePixel must
			// reach the native call in that order.
			CCoCoreReflection_setBufferElements(this._pCoreReflection, index, darkPixel, referencePixel, samplePixel);
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
