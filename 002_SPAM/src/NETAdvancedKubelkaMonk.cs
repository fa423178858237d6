using System;
using PrineRia;

namespace SPAM {
	public partial class NETAdvancedKubelkaMonk : IDisposable
	{
		/// <summary>
		/// Owned native reflectance processor. Teardown is not shown in this part of the class.
		/// </summary>
		unsafe private AdvancedKubelkaMonk* _pAdvancedKubelkaMonk;

		/// <summary>
		/// The new native object references the caller's one and does not take ownership of it.
		/// </summary>
		unsafe public NETAdvancedKubelkaMonk(AdvancedKubelkaMonk* pUnmanagedAdvancedKubelkaMonk)
		{

			// 1080 bytes of raw storage, constructed in place by Make_AdvancedKubelkaMonk.
			AdvancedKubelkaMonk* pAdvancedKubelkaMonk = (AdvancedKubelkaMonk*)@new(1080);
			bool constructed = false;
			try
			{
				if (pAdvancedKubelkaMonk != null)
					_pAdvancedKubelkaMonk = Make_AdvancedKubelkaMonk(pAdvancedKubelkaMonk);
				else
					_pAdvancedKubelkaMonk = null;
				constructed = true;
			}
			finally
			{
				// Frees the storage only if construction threw.
				if (!constructed)
					delete(pAdvancedKubelkaMonk);
			}

			AdvancedKubelkaMonk_MakeReference(_pAdvancedKubelkaMonk, pUnmanagedAdvancedKubelkaMonk);
		}

		unsafe public NETAdvancedKubelkaMonk()
		{

			AdvancedKubelkaMonk* pAKM = (AdvancedKubelkaMonk*)@new(1080);
			bool constructed = false;
			try
			{
				if (pAKM != null)
					_pAdvancedKubelkaMonk = Make_AdvancedKubelkaMonk(pAKM);
				else
					_pAdvancedKubelkaMonk = null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
					delete(pAKM);
			}
		}

		unsafe public AdvancedKubelkaMonk* getPointerToUnmanagedObject()
		{
			return _pAdvancedKubelkaMonk;
		}

		/// <summary>
		/// Allocate the buffers before any setBufferElements call.
		/// </summary>
		unsafe public void allocateBuffers(int numberOfPixels)
		{
			AdvancedKubelkaMonk_AllocateBuffers(_pAdvancedKubelkaMonk, numberOfPixels);
		}

		/// <summary>
		/// Stores one reflection value at index, within the range set by allocateBuffers.
		/// </summary>
		unsafe public void setBufferElements(int index, double reflectionPixel)
		{
			AdvancedKubelkaMonk_SetBufferElements(_pAdvancedKubelkaMonk, index, reflectionPixel);
		}
		//Implement IDisposable.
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
	}
}
