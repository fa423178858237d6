using System;
using System.Runtime.InteropServices;
using PrineRia;

namespace SPAM {

	public partial class NETCIETestColorSample : IDisposable
	{
		/// <summary>
		/// Owned native test colour sample, released by Dispose(true).
		/// </summary>
		unsafe private CIETestColorSample* _pCIETestColorSample;

		/// <summary>
		/// Wraps a caller-owned native sample through a reference from a newly constructed one. The
		/// argument is not freed by this wrapper.
		/// </summary>
		unsafe public NETCIETestColorSample(CIETestColorSample* pUnmanagedCIETestColorSample)
		{

			// 1088 bytes of raw storage, constructed in place by Make_CIETestColorSample.
			CIETestColorSample* pCIETestColorSample = (CIETestColorSample*)@new(1088);
			bool constructed = false;
			try
			{
				if (pCIETestColorSample != null)
					_pCIETestColorSample = Make_CIETestColorSample(pCIETestColorSample);
				else
					_pCIETestColorSample = null;
				constructed = true;
			}
			finally
			{
				// The storage is released only if Make_CIETestColorSample threw.
				if (!constructed)
					delete(pCIETestColorSample);
			}

			// Applied after construction, so a null allocation leaves _pCIETestColorSample null at
			// this call.
			CIETestColorSample_MakeReference(_pCIETestColorSample, pUnmanagedCIETestColorSample);
		}

		unsafe public NETCIETestColorSample()
		{

			CIETestColorSample* pCIETestColorSample = (CIETestColorSample*)@new(1088);
			bool constructed = false;
			try
			{
				if (pCIETestColorSample != null)
					_pCIETestColorSample = Make_CIETestColorSample(pCIETestColorSample);
				else
					_pCIETestColorSample = null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
					delete(pCIETestColorSample);
			}
		}

		unsafe public CIETestColorSample* getPointerToUnmanagedObject()
		{
			return _pCIETestColorSample;
		}

		/// <summary>
		/// Value read straight from the native object; no range is enforced here.
		/// </summary>
		unsafe public int getSampleNumber()
		{
			return getCIETestColorSampleSampleNumber(_pCIETestColorSample);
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
				// Only the disposing path frees the native sample.
				if (_pCIETestColorSample != null)
					Delete_CIETestColorSample(_pCIETestColorSample);
				_pCIETestColorSample = null;
			}
		}
	}
}
