/*
 * Wraps a native AdvancedAbsoluteIrradiance object in a managed IDisposable class and keeps its
 * address in one private pointer, which every method passes to the matching native function. Both
 * constructors build a fresh native object. Callers then size its buffers and fill them one pixel
 * at a time through the wrapper.
 */
using System;
using PrineRia;

namespace SPAM {
	public partial class NETAdvancedAbsoluteIrradiance : IDisposable
	{
		unsafe private AdvancedAbsoluteIrradiance* _pAdvancedAbsoluteIrradiance;

		unsafe public NETAdvancedAbsoluteIrradiance(AdvancedAbsoluteIrradiance* pUnmanagedAdvancedAbsoluteIrradiance)
		{

			AdvancedAbsoluteIrradiance* pAdvancedAbsoluteIrradiance = (AdvancedAbsoluteIrradiance*)@new(1112);
			// The flag stays false only if Make_AdvancedAbsoluteIrradiance throws. In that case
			// the finally block frees the raw block and the exception still propagates.
			bool constructed = false;
			try
			{
				if (pAdvancedAbsoluteIrradiance != null)
					_pAdvancedAbsoluteIrradiance = Make_AdvancedAbsoluteIrradiance(pAdvancedAbsoluteIrradiance);
				else
					_pAdvancedAbsoluteIrradiance = null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
					delete(pAdvancedAbsoluteIrradiance);
			}

			// Runs after construction, linking the new native object to the caller's existing
			// instance; the first argument is null here if the allocation returned null.
			AdvancedAbsoluteIrradiance_MakeReference(_pAdvancedAbsoluteIrradiance, pUnmanagedAdvancedAbsoluteIrradiance);
		}

		unsafe public NETAdvancedAbsoluteIrradiance()
		{

			AdvancedAbsoluteIrradiance* pAAI = (AdvancedAbsoluteIrradiance*)@new(1112);
			bool constructed = false;
			try
			{
				if (pAAI != null)
					_pAdvancedAbsoluteIrradiance = Make_AdvancedAbsoluteIrradiance(pAAI);
				else
					_pAdvancedAbsoluteIrradiance = null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
					delete(pAAI);
			}
		}

		unsafe public AdvancedAbsoluteIrradiance* getPointerToUnmanagedObject()
		{
			return _pAdvancedAbsoluteIrradiance;
		}

		unsafe public void allocateBuffers(int numberOfPixels)
		{
			AdvancedAbsoluteIrradiance_AllocateBuffers(_pAdvancedAbsoluteIrradiance, numberOfPixels);
		}

		unsafe public void setBufferElements(int index, double darkPixel, double samplePixel, double wavelengthPixel, double calibrationPixel)
		{
			// Each call passes one pixel's dark, sample, wavelength and calibration values for the
			// given index.
			AdvancedAbsoluteIrradiance_SetBufferElements(_pAdvancedAbsoluteIrradiance, index, darkPixel, samplePixel, wavelengthPixel, calibrationPixel);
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
