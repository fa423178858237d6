/*
 * Wraps a native Pixels object in a disposable managed class that constructs its own native
 * instance and exposes it as a raw pointer.
 */
using System;

namespace SPAM
{
	public partial class CCoPixels : IDisposable
	{
		private unsafe Pixels* _pPixels;

		public unsafe CCoPixels(Pixels* pUnmanagedPixels)
			: this()
		{
			// Runs after this() has set the field, so Assign always receives the newly constructed
			// object as its first argument.
			NativeMethods.Pixels_Assign(_pPixels, pUnmanagedPixels);
		}

		public unsafe CCoPixels()
		{
			Pixels* memory = (Pixels*)NativeMethods.operatorNew(1056UL);
			bool constructed = false;
			Pixels* instance;
			try
			{
				instance = memory != null ? NativeMethods.Pixels_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pPixels = instance;
		}

		public unsafe Pixels* getPointerToUnmanagedObject()
		{
			return _pPixels;
		}

		public void Dispose()
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
