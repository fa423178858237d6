/*
 * Wraps a native CIELAB value object from metrology.dll with read-only accessors. Each getter
 * passes the stored pointer to its exported function and returns the double unchanged, with no
 * caching, so results reflect the native object at call time. The wrapper holds no managed copy of
 * any value.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoCIELAB : IDisposable
	{
		[DllImport("metrology.dll")]
		public static unsafe extern CIELAB * new_CCoCIELAB__SWIG_1(CIELAB * pUnmanagedCIELAB);
		[DllImport("metrology.dll")]
		public static unsafe extern CIELAB * new_CCoCIELAB();
		[DllImport("metrology.dll")]
		public static unsafe extern double CCoCIELAB_getLStar(CIELAB * jarg1);
		[DllImport("metrology.dll")]
		public static unsafe extern double CCoCIELAB_get_aStar(CIELAB * jarg1);
		[DllImport("metrology.dll")]
		public static unsafe extern double CCoCIELAB_get_bStar(CIELAB * jarg1);
		[DllImport("metrology.dll")]
		public static unsafe extern double CCoCIELAB_getHue(CIELAB * jarg1);
		[DllImport("metrology.dll")]
		public static unsafe extern double CCoCIELAB_getChroma(CIELAB * jarg1);

		/// <summary>
		/// Assigned only by the constructors; every accessor reads through it.
		/// </summary>
		private unsafe CIELAB * _pCIELAB;

		public unsafe CCoCIELAB(CIELAB * pUnmanagedCIELAB)
		{
			_pCIELAB = new_CCoCIELAB__SWIG_1(pUnmanagedCIELAB);
		}

		public unsafe CCoCIELAB()
		{
			_pCIELAB = new_CCoCIELAB();
		}

		public unsafe CIELAB * getPointerToUnmanagedObject()
		{
			return this._pCIELAB;
		}

		public unsafe double getLStar()
		{
			return CCoCIELAB_getLStar(this._pCIELAB);
		}

		public unsafe double get_aStar()
		{
			return CCoCIELAB_get_aStar(this._pCIELAB);
		}

		public unsafe double get_bStar()
		{
			return CCoCIELAB_get_bStar(this._pCIELAB);
		}

		/// <summary>
		/// The units and range of the hue come from the native function; nothing here converts
		/// them.
		/// </summary>
		public unsafe double getHue()
		{
			return CCoCIELAB_getHue(this._pCIELAB);
		}

		public unsafe double getChroma()
		{
			return CCoCIELAB_getChroma(this._pCIELAB);
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
