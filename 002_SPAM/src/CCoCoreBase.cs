/*
 * Wraps a native base object from metrology.dll with only construction, raw pointer access and
 * Dispose.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoCoreBase : IDisposable
	{
		[DllImport("metrology.dll")]
		public static unsafe extern CoreBase * new_CCoCoreBase__SWIG_1(CoreBase * pUnmanagedCoreBase);
		[DllImport("metrology.dll")]
		public static unsafe extern CoreBase * new_CCoCoreBase();

		private unsafe CoreBase * _pCoreBase;

		/// <summary>
		/// Stores the pointer the native entry returns, which need not equal the one passed in.
		/// </summary>
		public unsafe CCoCoreBase(CoreBase * pUnmanagedCoreBase)
		{
			_pCoreBase = new_CCoCoreBase__SWIG_1(pUnmanagedCoreBase);
		}

		public unsafe CCoCoreBase()
		{
			_pCoreBase = new_CCoCoreBase();
		}

		public unsafe CoreBase * getPointerToUnmanagedObject()
		{
			return this._pCoreBase;
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
