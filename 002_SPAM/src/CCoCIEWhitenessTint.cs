/*
 * Wraps a native whiteness and tint object from metrology.dll. Both getters forward the stored
 * pointer to an exported function and return its double as is, reading the native object again
 * each time. The wrapper keeps no other state.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoCIEWhitenessTint : IDisposable
	{
		[DllImport("metrology.dll")]
		public static unsafe extern CIEWhitenessTint * new_CCoCIEWhitenessTint__SWIG_1(CIEWhitenessTint * pUnmanagedCIEWhitenessTint);
		[DllImport("metrology.dll")]
		public static unsafe extern CIEWhitenessTint * new_CCoCIEWhitenessTint();
		[DllImport("metrology.dll")]
		public static unsafe extern double CCoCIEWhitenessTint_getCIEWhiteness(CIEWhitenessTint * jarg1);
		[DllImport("metrology.dll")]
		public static unsafe extern double CCoCIEWhitenessTint_getCIETint(CIEWhitenessTint * jarg1);

		/// <summary>
		/// Set only by the constructors and passed to both exported getters.
		/// </summary>
		private unsafe CIEWhitenessTint * _pCIEWhitenessTint;

		public unsafe CCoCIEWhitenessTint(CIEWhitenessTint * pUnmanagedCIEWhitenessTint)
		{
			_pCIEWhitenessTint = new_CCoCIEWhitenessTint__SWIG_1(pUnmanagedCIEWhitenessTint);
		}

		public unsafe CCoCIEWhitenessTint()
		{
			_pCIEWhitenessTint = new_CCoCIEWhitenessTint();
		}

		public unsafe CIEWhitenessTint * getPointerToUnmanagedObject()
		{
			return this._pCIEWhitenessTint;
		}

		/// <summary>
		/// Whiteness and tint are fetched by two separate native calls; on the managed side,
		/// neither depends on the other having been called first.
		/// </summary>
		public unsafe double getCIEWhiteness()
		{
			return CCoCIEWhitenessTint_getCIEWhiteness(this._pCIEWhitenessTint);
		}

		public unsafe double getCIETint()
		{
			return CCoCIEWhitenessTint_getCIETint(this._pCIEWhitenessTint);
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
