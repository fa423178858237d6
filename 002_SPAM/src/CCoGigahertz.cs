/*
 * Wraps a native Gigahertz object so it can be created, passed with an existing native pointer to
 * Assign, handed out as a raw pointer and disposed.
 */
using System;

namespace SPAM
{
	public partial class CCoGigahertz : IDisposable
	{
		private unsafe Gigahertz* _pGigahertz;

		public unsafe CCoGigahertz(Gigahertz* pUnmanagedGigahertz)
			: this()
		{
			NativeMethods.Gigahertz_Assign(_pGigahertz, pUnmanagedGigahertz);
		}

		public unsafe CCoGigahertz()
		{
			Gigahertz* memory = (Gigahertz*)NativeMethods.operatorNew(1056UL);
			bool constructed = false;
			Gigahertz* instance;
			try
			{
				// If Construct throws, constructed stays false and the finally block releases the
				// block before the exception propagates.
				instance = memory != null ? NativeMethods.Gigahertz_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pGigahertz = instance;
		}

		public unsafe Gigahertz* getPointerToUnmanagedObject()
		{
			return _pGigahertz;
		}

		public void Dispose()
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
