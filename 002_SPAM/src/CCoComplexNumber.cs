/*
 * Wraps a native complex number from metrology.dll. The value is set either from another wrapper
 * or from two doubles, and magnitude and phase are read back through exported functions. Every
 * operation acts on the native object behind the stored pointer, and the wrapper itself holds no
 * numeric fields.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoComplexNumber : IDisposable
	{
		[DllImport("metrology.dll")]
		public static unsafe extern ComplexNumber * new_CCoComplexNumber__SWIG_1(ComplexNumber * pUnmanagedComplexNumber);
		[DllImport("metrology.dll")]
		public static unsafe extern ComplexNumber * new_CCoComplexNumber();
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoComplexNumber_setEqualTo__SWIG_0(ComplexNumber * jarg1, ComplexNumber * jarg2);
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoComplexNumber_setEqualTo__SWIG_1(ComplexNumber * jarg1, double jarg2, double jarg3);
		[DllImport("metrology.dll")]
		public static unsafe extern double CCoComplexNumber_getMagnitude(ComplexNumber * jarg1);
		[DllImport("metrology.dll")]
		public static unsafe extern double CCoComplexNumber_getPhase(ComplexNumber * jarg1);
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoComplexNumber_setBitPatterns(ComplexNumber * jarg1, int jarg2);
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoComplexNumber_toStdOut(ComplexNumber * jarg1);

		/// <summary>
		/// setEqualTo also reads this field directly from other instances, which private access
		/// within the class allows.
		/// </summary>
		private unsafe ComplexNumber * _pComplexNumber;

		public unsafe CCoComplexNumber(ComplexNumber * pUnmanagedComplexNumber)
		{
			_pComplexNumber = new_CCoComplexNumber__SWIG_1(pUnmanagedComplexNumber);
		}

		public unsafe CCoComplexNumber()
		{
			_pComplexNumber = new_CCoComplexNumber();
		}

		public unsafe ComplexNumber * getPointerToUnmanagedObject()
		{
			return this._pComplexNumber;
		}

		public unsafe void setEqualTo(CCoComplexNumber c)
		{
			// Reads the field of c directly rather than calling getPointerToUnmanagedObject, so a
			// null c throws NullReferenceException before the native call.
			CCoComplexNumber_setEqualTo__SWIG_0(this._pComplexNumber, c._pComplexNumber);
		}

		/// <summary>
		/// The two doubles go to a different native entry point than the wrapper overload, and C#
		/// overload resolution picks between them by argument types.
		/// </summary>
		public unsafe void setEqualTo(double r, double i)
		{
			CCoComplexNumber_setEqualTo__SWIG_1(this._pComplexNumber, r, i);
		}

		public unsafe double getMagnitude()
		{
			return CCoComplexNumber_getMagnitude(this._pComplexNumber);
		}

		public unsafe double getPhase()
		{
			return CCoComplexNumber_getPhase(this._pComplexNumber);
		}

		public unsafe void setBitPatterns(int bp)
		{
			CCoComplexNumber_setBitPatterns(this._pComplexNumber, bp);
		}

		public unsafe void toStdOut()
		{
			CCoComplexNumber_toStdOut(this._pComplexNumber);
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
