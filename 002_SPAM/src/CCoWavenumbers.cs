using System;
using System.Runtime.InteropServices;
using PrineRia;

namespace SPAM {

	public partial class CCoWavenumbers : IDisposable
	{
		/// <summary>
		/// Native object owned by this wrapper. It is created in the constructor and passed to
		/// Delete_Wavenumbers on Dispose. It stays null if the allocation returned null.
		/// </summary>
		unsafe private Wavenumbers* _pWavenumbers;

		/// <summary>
		/// Wraps an existing native object by making the freshly built native Wavenumbers refer to
		/// it. The referenced object is never freed here.
		/// </summary>
		unsafe public CCoWavenumbers(Wavenumbers* pUnmanagedWavenumbers)
		{

			// Raw storage of 1056 bytes is allocated first. Make_Wavenumbers then constructs the
			// native object in place.
			Wavenumbers* pWavenumbers = (Wavenumbers*)@new(1056);
			bool constructed = false;
			try
			{
				if (pWavenumbers != null)
					_pWavenumbers = Make_Wavenumbers(pWavenumbers);
				else
					_pWavenumbers = null;
				constructed = true;
			}
			finally
			{
				// The storage is released only if construction threw. On success, ownership passes
				// to _pWavenumbers.
				if (!constructed)
					delete(pWavenumbers);
			}

			// Runs after construction, so _pWavenumbers may be null here if the allocation
			// returned null.
			Wavenumbers_MakeReference(_pWavenumbers, pUnmanagedWavenumbers);
		}

		unsafe public CCoWavenumbers()
		{

			Wavenumbers* pWavenumbers = (Wavenumbers*)@new(1056);
			bool constructed = false;
			try
			{
				if (pWavenumbers != null)
					_pWavenumbers = Make_Wavenumbers(pWavenumbers);
				else
					_pWavenumbers = null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
					delete(pWavenumbers);
			}
		}

		unsafe public Wavenumbers* getPointerToUnmanagedObject()
		{
			return _pWavenumbers;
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
			if (disposing)
			{
				// Frees the native object only on an explicit Dispose. Finalization frees nothing.
				Delete_Wavenumbers(_pWavenumbers);
				_pWavenumbers = null;
			}
		}
	}
}
