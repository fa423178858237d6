/*
 * Wraps a native absorbance object from metrology.dll that is loaded one pixel at a time. A caller
 * sizes the native buffers with allocateBuffers and then writes a dark, reference and sample value
 * for each index with setBufferElements. Nothing on the managed side checks the order of these
 * calls or the index.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoCoreAbsorbance : IDisposable
	{
		[DllImport("metrology.dll")]
		public static unsafe extern CoreAbsorbance * new_CCoCoreAbsorbance__SWIG_1(CoreAbsorbance * pUnmanagedCoreAbsorbance);
		[DllImport("metrology.dll")]
		public static unsafe extern CoreAbsorbance * new_CCoCoreAbsorbance();
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCoreAbsorbance_allocateBuffers(CoreAbsorbance * jarg1, int jarg2);
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCoreAbsorbance_setBufferElements(CoreAbsorbance * jarg1, int jarg2, double jarg3, double jarg4, double jarg5);

		/// <summary>
		/// Shared by allocateBuffers and setBufferElements, so both act on the same native buffers.
		/// </summary>
		private unsafe CoreAbsorbance * _pCoreAbsorbance;

		public unsafe CCoCoreAbsorbance(CoreAbsorbance * pUnmanagedCoreAbsorbance)
		{
			_pCoreAbsorbance = new_CCoCoreAbsorbance__SWIG_1(pUnmanagedCoreAbsorbance);
		}

		public unsafe CCoCoreAbsorbance()
		{
			_pCoreAbsorbance = new_CCoCoreAbsorbance();
		}

		public unsafe CoreAbsorbance * getPointerToUnmanagedObject()
		{
			return this._pCoreAbsorbance;
		}

		public unsafe void allocateBuffers(int numberOfPixels)
		{
			CCoCoreAbsorbance_allocateBuffers(this._pCoreAbsorbance, numberOfPixels);
		}

		/// <summary>
		/// Each call crosses into native code once, so filling N pixels costs N interop calls.
		/// </summary>
		public unsafe void setBufferElements(int index, double darkPixel, double referencePixel, double samplePixel)
		{
			CCoCoreAbsorbance_setBufferElements(this._pCoreAbsorbance, index, darkPixel, referencePixel, samplePixel);
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
