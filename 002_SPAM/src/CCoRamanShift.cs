/*
 * Wraps a native RamanShift object with construction, Assign from an existing native pointer, raw
 * pointer access and disposal.
 */
using System;

namespace SPAM
{
	public partial class CCoRamanShift : IDisposable
	{
		private unsafe RamanShift* _pRamanShift;

		public unsafe CCoRamanShift(RamanShift* pUnmanagedRamanShift)
			: this()
		{
			NativeMethods.RamanShift_Assign(_pRamanShift, pUnmanagedRamanShift);
		}

		public unsafe CCoRamanShift()
		{
			RamanShift* memory = (RamanShift*)NativeMethods.operatorNew(1056UL);
			bool constructed = false;
			RamanShift* instance;
			try
			{
				instance = memory != null ? NativeMethods.RamanShift_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pRamanShift = instance;
		}

		public unsafe RamanShift* getPointerToUnmanagedObject()
		{
			return _pRamanShift;
		}

		public void Dispose()
		{
			// Calls Dispose(true), then asks the runtime not to call a finalizer for this object,
			// so no finalizer runs after explicit disposal.
			Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
