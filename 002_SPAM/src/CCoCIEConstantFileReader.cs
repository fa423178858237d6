/*
 * Wraps a single native reader object from metrology.dll in a managed IDisposable. A constructor
 * obtains a native instance and keeps its pointer, and each method hands that pointer to the
 * matching exported function and returns the result unchanged. Dispose goes through Dispose(true)
 * and then tells the garbage collector to skip finalization for this instance.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoCIEConstantFileReader : IDisposable
	{
		[DllImport("metrology.dll")]
		public static unsafe extern CIEConstantFileReader * new_CCoCIEConstantFileReader__SWIG_1(CIEConstantFileReader * pUnmanagedCIEConstantFileReader);
		[DllImport("metrology.dll")]
		public static unsafe extern CIEConstantFileReader * new_CCoCIEConstantFileReader();
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCIEConstantFileReader_close(CIEConstantFileReader * jarg1);
		[DllImport("metrology.dll")]
		public static unsafe extern int CCoCIEConstantFileReader_getNumberOfConstants(CIEConstantFileReader * jarg1);

		/// <summary>
		/// Set once by a constructor and never reassigned here, so every later call targets the
		/// same native object.
		/// </summary>
		private unsafe CIEConstantFileReader * _pCIEConstantFileReader;

		public unsafe CCoCIEConstantFileReader(CIEConstantFileReader * pUnmanagedCIEConstantFileReader)
		{
			_pCIEConstantFileReader = new_CCoCIEConstantFileReader__SWIG_1(pUnmanagedCIEConstantFileReader);
		}

		public unsafe CCoCIEConstantFileReader()
		{
			_pCIEConstantFileReader = new_CCoCIEConstantFileReader();
		}

		public unsafe CIEConstantFileReader * getPointerToUnmanagedObject()
		{
			return this._pCIEConstantFileReader;
		}

		public unsafe void close()
		{
			CCoCIEConstantFileReader_close(this._pCIEConstantFileReader);
		}

		public unsafe int getNumberOfConstants()
		{
			return CCoCIEConstantFileReader_getNumberOfConstants(this._pCIEConstantFileReader);
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
