/*
 * Wraps a native ObserverImporter object with construction, Assign from an existing native
 * pointer, raw pointer access and disposal, and no other operations.
 */
using System;

namespace SPAM
{
	public partial class CCoObserverImporter : IDisposable
	{
		private unsafe ObserverImporter* _pObserverImporter;

		public unsafe CCoObserverImporter(ObserverImporter* pUnmanagedObserverImporter)
			: this()
		{
			NativeMethods.ObserverImporter_Assign(_pObserverImporter, pUnmanagedObserverImporter);
		}

		public unsafe CCoObserverImporter()
		{
			// The block goes to the native constructor and is released in finally only if that
			// constructor throws.
			ObserverImporter* memory = (ObserverImporter*)NativeMethods.operatorNew(1048UL);
			bool constructed = false;
			ObserverImporter* instance;
			try
			{
				instance = memory != null ? NativeMethods.ObserverImporter_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pObserverImporter = instance;
		}

		public unsafe ObserverImporter* getPointerToUnmanagedObject()
		{
			return _pObserverImporter;
		}

		public void Dispose()
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
