/*
 * Wraps a native PreReferenceMonitor object with construction, Assign from an existing native
 * pointer, raw pointer access and disposal.
 */
using System;

namespace SPAM
{
	public partial class CCoPreReferenceMonitor : IDisposable
	{
		private unsafe PreReferenceMonitor* _pPreReferenceMonitor;

		/// <summary>
		/// The new wrapper keeps its own native object; the argument is only passed to Assign.
		/// </summary>
		public unsafe CCoPreReferenceMonitor(PreReferenceMonitor* pUnmanagedPreReferenceMonitor)
			: this()
		{
			NativeMethods.PreReferenceMonitor_Assign(_pPreReferenceMonitor, pUnmanagedPreReferenceMonitor);
		}

		public unsafe CCoPreReferenceMonitor()
		{
			PreReferenceMonitor* memory = (PreReferenceMonitor*)NativeMethods.operatorNew(1072UL);
			bool constructed = false;
			PreReferenceMonitor* instance;
			try
			{
				instance = memory != null ? NativeMethods.PreReferenceMonitor_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pPreReferenceMonitor = instance;
		}

		public unsafe PreReferenceMonitor* getPointerToUnmanagedObject()
		{
			// Returns the stored pointer as is, with no copy and no null check.
			return _pPreReferenceMonitor;
		}

		public void Dispose()
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
