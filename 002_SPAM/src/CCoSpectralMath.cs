using System;
using PrineRia;

namespace SPAM {
	public partial class CCoSpectralMath : IDisposable
	{
		/// <summary>
		/// Native object owned by this wrapper. No Dispose(bool) is shown here, so the teardown is
		/// defined elsewhere in the partial class.
		/// </summary>
		unsafe private SpectralMath* _pSpectralMath;

		/// <summary>
		/// Builds a native object of its own, then makes it refer to the passed-in one.
		/// </summary>
		unsafe public CCoSpectralMath(SpectralMath* pUnmanagedSpectralMath)
		{

			// 1520 bytes of raw storage, constructed in place by Make_SpectralMath.
			SpectralMath* pSpectralMath = (SpectralMath*)@new(1520);
			bool constructed = false;
			try
			{
				if (pSpectralMath != null)
					_pSpectralMath = Make_SpectralMath(pSpectralMath);
				else
					_pSpectralMath = null;
				constructed = true;
			}
			finally
			{
				// Frees the storage only if Make_SpectralMath threw before ownership was taken.
				if (!constructed)
					delete(pSpectralMath);
			}

			SpectralMath_MakeReference(_pSpectralMath, pUnmanagedSpectralMath);
		}

		unsafe public CCoSpectralMath()
		{

			SpectralMath* pSpectralMath = (SpectralMath*)@new(1520);
			bool constructed = false;
			try
			{
				if (pSpectralMath != null)
					_pSpectralMath = Make_SpectralMath(pSpectralMath);
				else
					_pSpectralMath = null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
					delete(pSpectralMath);
			}
		}

		unsafe public SpectralMath* getPointerToUnmanagedObject()
		{
			return _pSpectralMath;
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
