/*
 * Wraps a native Microns object in a disposable managed class that builds the object itself and
 * exposes it only as a raw pointer.
 */
using System;

namespace SPAM
{
	public partial class CCoMicrons : IDisposable
	{
		private unsafe Microns* _pMicrons;

		public unsafe CCoMicrons(Microns* pUnmanagedMicrons)
			: this()
		{
			NativeMethods.Microns_Assign(_pMicrons, pUnmanagedMicrons);
		}

		public unsafe CCoMicrons()
		{
			// A null result from operatorNew skips Construct and leaves the field null.
			Microns* memory = (Microns*)NativeMethods.operatorNew(1056UL);
			bool constructed = false;
			Microns* instance;
			try
			{
				instance = memory != null ? NativeMethods.Microns_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pMicrons = instance;
		}

		public unsafe Microns* getPointerToUnmanagedObject()
		{
			return _pMicrons;
		}

		public void Dispose()
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
