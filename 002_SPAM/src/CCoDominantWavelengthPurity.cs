/*
 * Wraps a native DominantWavelengthPurity object and exposes its dominant wavelength and purity as
 * doubles read straight from native getters. Construction allocates a block with operatorNew, runs
 * the native constructor in it, and frees the block again if that constructor throws. The pointer
 * constructor then calls the native Assign routine with the new object and the given one.
 */
using System;

namespace SPAM
{
	public partial class CCoDominantWavelengthPurity : IDisposable
	{
		private unsafe DominantWavelengthPurity* _pDominantWavelengthPurity;

		public unsafe CCoDominantWavelengthPurity(DominantWavelengthPurity* pUnmanagedDominantWavelengthPurity)
			: this()
		{
			// The argument pointer is not kept; only the object built by this() is stored.
			NativeMethods.DominantWavelengthPurity_Assign(_pDominantWavelengthPurity, pUnmanagedDominantWavelengthPurity);
		}

		public unsafe CCoDominantWavelengthPurity()
		{
			DominantWavelengthPurity* memory = (DominantWavelengthPurity*)NativeMethods.operatorNew(1088UL);
			bool constructed = false;
			DominantWavelengthPurity* instance;
			try
			{
				instance = memory != null ? NativeMethods.DominantWavelengthPurity_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pDominantWavelengthPurity = instance;
		}

		public unsafe DominantWavelengthPurity* getPointerToUnmanagedObject()
		{
			return _pDominantWavelengthPurity;
		}

		public unsafe double getDominantWavelength()
		{
			return NativeMethods.DominantWavelengthPurity_getDominantWavelength(_pDominantWavelengthPurity);
		}

		public unsafe double getPurity()
		{
			return NativeMethods.DominantWavelengthPurity_getPurity(_pDominantWavelengthPurity);
		}

		public void Dispose()
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
