/*
 * Forwards combinatorics and linear interpolation calls to a native NumericalMethods object held
 * by the wrapper, returning the native results unchanged. The wrapper adds no argument checks, so
 * the native code alone decides what happens with invalid n, r or interpolation points.
 */
using System;

namespace SPAM
{
	public partial class CCoNumericalMethods : IDisposable
	{
		private unsafe NumericalMethods* _pNumericalMethods;

		public unsafe CCoNumericalMethods(NumericalMethods* pUnmanagedNumericalMethods)
			: this()
		{
			NativeMethods.NumericalMethods_Assign(_pNumericalMethods, pUnmanagedNumericalMethods);
		}

		public unsafe CCoNumericalMethods()
		{
			NumericalMethods* memory = (NumericalMethods*)NativeMethods.operatorNew(1256UL);
			bool constructed = false;
			NumericalMethods* instance;
			try
			{
				instance = memory != null ? NativeMethods.NumericalMethods_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pNumericalMethods = instance;
		}

		public unsafe NumericalMethods* getPointerToUnmanagedObject()
		{
			return _pNumericalMethods;
		}

		public unsafe int computeCombinations(int n, int r)
		{
			return NativeMethods.NumericalMethods_computeCombinations(_pNumericalMethods, n, r);
		}

		public unsafe int computePermutations(int n, int r)
		{
			return NativeMethods.NumericalMethods_computePermutations(_pNumericalMethods, n, r);
		}

		/// <summary>
		/// The second point's coordinates come before the first's, in the order targetX, x2, x1,
		/// y2, y1, and they are forwarded in exactly that order.
		/// </summary>
		public unsafe double linearInterpolation(double targetX, double x2, double x1, double y2, double y1)
		{
			return NativeMethods.NumericalMethods_linearInterpolation(_pNumericalMethods, targetX, x2, x1, y2, y1);
		}

		public void Dispose()
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
