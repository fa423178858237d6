/*
 * Wraps a native HunterLab object and reads its L, a and b components as doubles through native
 * getters. Every getter goes through the stored pointer without a null check, so they depend on
 * operatorNew having returned a block.
 */
using System;

namespace SPAM
{
	public partial class CCoHunterLab : IDisposable
	{
		private unsafe HunterLab* _pHunterLab;

		public unsafe CCoHunterLab(HunterLab* pUnmanagedHunterLab)
			: this()
		{
			// The given pointer is passed to Assign but never stored in the field.
			NativeMethods.HunterLab_Assign(_pHunterLab, pUnmanagedHunterLab);
		}

		public unsafe CCoHunterLab()
		{
			HunterLab* memory = (HunterLab*)NativeMethods.operatorNew(1096UL);
			bool constructed = false;
			HunterLab* instance;
			try
			{
				instance = memory != null ? NativeMethods.HunterLab_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pHunterLab = instance;
		}

		public unsafe HunterLab* getPointerToUnmanagedObject()
		{
			return _pHunterLab;
		}

		public unsafe double get_L()
		{
			return NativeMethods.HunterLab_get_L(_pHunterLab);
		}

		public unsafe double get_a()
		{
			return NativeMethods.HunterLab_get_a(_pHunterLab);
		}

		public unsafe double get_b()
		{
			return NativeMethods.HunterLab_get_b(_pHunterLab);
		}

		public void Dispose()
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
