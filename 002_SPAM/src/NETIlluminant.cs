using System;
using System.Runtime.InteropServices;
using PrineRia;

namespace SPAM {

	public partial class NETIlluminant : IDisposable
	{
		/// <summary>
		/// Owned native illuminant, released only by Dispose(true).
		/// </summary>
		unsafe private Illuminant* _pIlluminant;

		/// <summary>
		/// The native copy built here refers to the caller's illuminant, and the argument is never
		/// freed here.
		/// </summary>
		unsafe public NETIlluminant(Illuminant* pUnmanagedIlluminant)
		{

			// 1120 bytes of raw storage, constructed in place by Make_Illuminant.
			Illuminant* pIlluminant = (Illuminant*)@new(1120);
			bool constructed = false;
			try
			{
				if (pIlluminant != null)
					_pIlluminant = Make_Illuminant(pIlluminant);
				else
					_pIlluminant = null;
				constructed = true;
			}
			finally
			{
				// Frees the storage only on a construction exception.
				if (!constructed)
					delete(pIlluminant);
			}

			// Must follow construction. If the allocation returned null, this receives a null
			// first argument.
			Illuminant_MakeReference(_pIlluminant, pUnmanagedIlluminant);
		}

		unsafe public NETIlluminant()
		{

			Illuminant* pIlluminant = (Illuminant*)@new(1120);
			bool constructed = false;
			try
			{
				if (pIlluminant != null)
					_pIlluminant = Make_Illuminant(pIlluminant);
				else
					_pIlluminant = null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
					delete(pIlluminant);
			}
		}

		unsafe public Illuminant* getPointerToUnmanagedObject()
		{
			return _pIlluminant;
		}

		/// <summary>
		/// Returns the native Int16 flag as is.
		/// </summary>
		unsafe public Int16 isFromRALTARA()
		{
			return Illuminant_IsFromRALTARA(_pIlluminant);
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
				// Finalization does not reach this, so undisposed instances keep their native
				// memory.
				if (_pIlluminant != null)
				{
					Delete_Illuminant(_pIlluminant);
					_pIlluminant = null;
				}
			}
		}
	}
}
