/*
 * Wraps a native constants object from metrology.dll and exposes counts of illuminants and
 * observers plus a loadAllConstants call. Each method forwards the stored pointer to an exported
 * function and returns its int result as is. The wrapper keeps no managed state beyond the
 * pointer, so the counts are read from the native object again on every call.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoCIEConstants : IDisposable
	{
		[DllImport("metrology.dll")]
		public static unsafe extern CIEConstants * new_CCoCIEConstants__SWIG_1(CIEConstants * pUnmanagedCIEConstants);
		[DllImport("metrology.dll")]
		public static unsafe extern CIEConstants * new_CCoCIEConstants();
		[DllImport("metrology.dll")]
		public static unsafe extern int CCoCIEConstants_getNumberOfIlluminants(CIEConstants * jarg1);
		[DllImport("metrology.dll")]
		public static unsafe extern int CCoCIEConstants_getNumberOfObservers(CIEConstants * jarg1);
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCIEConstants_loadAllConstants(CIEConstants * jarg1);

        /// <summary>
        /// This is the only state this wrapper holds; the constructors assign it and nothing here
        /// changes it later.
        /// </summary>
        private unsafe CIEConstants * _pCIEConstants;
		public unsafe CCoCIEConstants(CIEConstants * pUnmanagedCIEConstants)
		{
			_pCIEConstants = new_CCoCIEConstants__SWIG_1(pUnmanagedCIEConstants);
		}

		public unsafe CCoCIEConstants()
		{
			_pCIEConstants = new_CCoCIEConstants();
		}

		public unsafe CIEConstants * getPointerToUnmanagedObject()
		{
			return this._pCIEConstants;
		}

		public unsafe int getNumberOfIlluminants()
		{
			return CCoCIEConstants_getNumberOfIlluminants(this._pCIEConstants);
		}

		public unsafe int getNumberOfObservers()
		{
			return CCoCIEConstants_getNumberOfObservers(this._pCIEConstants);
		}

		public unsafe void loadAllConstants()
		{
			CCoCIEConstants_loadAllConstants(this._pCIEConstants);
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
