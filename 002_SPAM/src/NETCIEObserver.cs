using System;
using System.Runtime.InteropServices;
using PrineRia;

namespace SPAM {

	public partial class NETCIEObserver : IDisposable
	{
		/// <summary>
		/// Owned native observer. Every accessor below dereferences it without a null check.
		/// </summary>
		unsafe private CIEObserver* _pCIEObserver;

		/// <summary>
		/// Creates its own native observer and points it at the supplied one, which stays owned by
		/// the caller.
		/// </summary>
		unsafe public NETCIEObserver(CIEObserver* pUnmanagedCIEObserver)
		{

			// 1152 bytes of raw storage, constructed in place by Make_CIEObserver.
			CIEObserver* pCIEObserver = (CIEObserver*)@new(1152);
			bool constructed = false;
			try
			{
				if (pCIEObserver != null)
					_pCIEObserver = Make_CIEObserver(pCIEObserver);
				else
					_pCIEObserver = null;
				constructed = true;
			}
			finally
			{
				// Frees the storage only when construction threw.
				if (!constructed)
					delete(pCIEObserver);
			}

			CIEObserver_MakeReference(_pCIEObserver, pUnmanagedCIEObserver);
		}

		unsafe public NETCIEObserver()
		{

			CIEObserver* pCIEObserver = (CIEObserver*)@new(1152);
			bool constructed = false;
			try
			{
				if (pCIEObserver != null)
					_pCIEObserver = Make_CIEObserver(pCIEObserver);
				else
					_pCIEObserver = null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
					delete(pCIEObserver);
			}
		}

		unsafe public CIEObserver* getPointerToUnmanagedObject()
		{
			return _pCIEObserver;
		}

		unsafe public double getKm()
		{
			return getCIEObserverKm(_pCIEObserver);
		}

		/// <summary>
		/// Returns the native Int16 flag unchanged, not a bool.
		/// </summary>
		unsafe public Int16 isFromRALTARA()
		{
			return isCIEObserverFromRALTARA(_pCIEObserver);
		}

		//Implement IDisposable.
		// Do not make this method virtual.
		// A derived class should not be able to override this method.
		public void Dispose()
		{
			Dispose(true);
			// This object will be cleaned up by the Dispose method.
			// Therefore, you should call GC.SupressFinalize to
			// take this object off the finalization queue
			// and prevent finalization code for this object
			// from executing a second time.
			GC.SuppressFinalize(this);
		}

		// Dispose(bool disposing) executes in two distinct scenarios.
		// If disposing equals true, the method has been called directly
		// or indirectly by a user's code. Managed and unmanaged resources
		// can be disposed.
		// If disposing equals false, the method has been called by the
		// runtime from inside the finalizer and you should not reference
		// other objects. Only unmanaged resources can be disposed.
		unsafe protected virtual void Dispose([MarshalAs(UnmanagedType.U1)] bool disposing)
		{
			if (disposing && _pCIEObserver != null)
			{
				// Native teardown happens only on explicit disposal.
				Delete_CIEObserver(_pCIEObserver);
				_pCIEObserver = null;
			}
		}
	}
}
