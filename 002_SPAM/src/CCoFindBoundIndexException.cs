/*
 * Holds a native FindBoundIndexException object behind a disposable managed wrapper that offers
 * only construction, access to the raw pointer and disposal.
 */
using System;

namespace SPAM
{
	public partial class CCoFindBoundIndexException : IDisposable
	{
		private unsafe FindBoundIndexException* _pFindBoundIndexException;

		public unsafe CCoFindBoundIndexException(FindBoundIndexException* pUnmanagedFindBoundIndexException)
			: this()
		{
			NativeMethods.FindBoundIndexException_Assign(_pFindBoundIndexException, pUnmanagedFindBoundIndexException);
		}

		/// <summary>
		/// The pointer constructor chains to this one, so every instance owns a freshly constructed
		/// native object.
		/// </summary>
		public unsafe CCoFindBoundIndexException()
		{
			FindBoundIndexException* memory = (FindBoundIndexException*)NativeMethods.operatorNew(1056UL);
			bool constructed = false;
			FindBoundIndexException* instance;
			try
			{
				instance = memory != null ? NativeMethods.FindBoundIndexException_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pFindBoundIndexException = instance;
		}

		/// <summary>
		/// Returns the stored pointer without any checks; it is null when operatorNew returned
		/// null.
		/// </summary>
		public unsafe FindBoundIndexException* getPointerToUnmanagedObject()
		{
			return _pFindBoundIndexException;
		}

		public void Dispose()
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
