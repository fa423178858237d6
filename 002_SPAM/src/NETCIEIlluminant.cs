using System;
using System.Runtime.InteropServices;
using PrineRia;

namespace SPAM {

	public partial class NETCIEIlluminant : IDisposable
	{
		/// <summary>
		/// Owned native illuminant, freed by Dispose(true). It is null if allocation returned null.
		/// </summary>
		unsafe private CIEIlluminant* _pCIEIlluminant;

		/// <summary>
		/// Wraps an existing native illuminant through a reference held by a newly constructed
		/// copy. The caller keeps ownership of the argument.
		/// </summary>
		unsafe public NETCIEIlluminant(CIEIlluminant* pUnmanagedCIEIlluminant)
		{

			// 1144 bytes of raw storage, constructed in place by Make_CIEIlluminant.
			CIEIlluminant* pCIEIlluminant = (CIEIlluminant*)@new(1144);
			bool constructed = false;
			try
			{
				if (pCIEIlluminant != null)
					_pCIEIlluminant = Make_CIEIlluminant(pCIEIlluminant);
				else
					_pCIEIlluminant = null;
				constructed = true;
			}
			finally
			{
				// Only a failed construction frees the storage here.
				if (!constructed)
					delete(pCIEIlluminant);
			}

			// Must follow construction, because the reference is stored into the object just
			// built.
			CIEIlluminant_MakeReference(_pCIEIlluminant, pUnmanagedCIEIlluminant);
		}

		unsafe public NETCIEIlluminant()
		{

			CIEIlluminant* pCIEIlluminant = (CIEIlluminant*)@new(1144);
			bool constructed = false;
			try
			{
				if (pCIEIlluminant != null)
					_pCIEIlluminant = Make_CIEIlluminant(pCIEIlluminant);
				else
					_pCIEIlluminant = null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
					delete(pCIEIlluminant);
			}
		}

		unsafe public CIEIlluminant* getPointerToUnmanagedObject()
		{
			return _pCIEIlluminant;
		}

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
				// Reached only from Dispose(). The finalizer path releases nothing.
				Delete_CIEIlluminant(_pCIEIlluminant);
				_pCIEIlluminant = null;
			}
		}
	}
}
