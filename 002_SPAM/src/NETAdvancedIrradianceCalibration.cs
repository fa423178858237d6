/*
 * Gives managed code an IDisposable handle on a native AdvancedIrradianceCalibration object and
 * keeps its address in one private pointer. Each constructor builds a fresh native object, and the
 * pointer-taking one then links it to an existing native instance. The buffer methods pass a pixel
 * count and per-pixel readings straight through.
 */
using System;
using PrineRia;

namespace SPAM {
	public partial class NETAdvancedIrradianceCalibration : IDisposable
	{
		unsafe private AdvancedIrradianceCalibration* _pAdvancedIrradianceCalibration;

		unsafe public NETAdvancedIrradianceCalibration(AdvancedIrradianceCalibration* pUnmanagedAdvancedIrradianceCalibration)
		{

			AdvancedIrradianceCalibration* pAdvancedIrradianceCalibration = (AdvancedIrradianceCalibration*)@new(1112);
			// Becomes true only once Make_AdvancedIrradianceCalibration returns, so the raw block
			// is freed only when that call throws.
			bool constructed = false;
			try
			{
				if (pAdvancedIrradianceCalibration != null)
					_pAdvancedIrradianceCalibration = Make_AdvancedIrradianceCalibration(pAdvancedIrradianceCalibration);
				else
					_pAdvancedIrradianceCalibration = null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
					delete(pAdvancedIrradianceCalibration);
			}

			AdvancedIrradianceCalibration_MakeReference(_pAdvancedIrradianceCalibration, pUnmanagedAdvancedIrradianceCalibration);
		}

		unsafe public NETAdvancedIrradianceCalibration()
		{

			AdvancedIrradianceCalibration* pAIC = (AdvancedIrradianceCalibration*)@new(1112);
			bool constructed = false;
			try
			{
				if (pAIC != null)
					_pAdvancedIrradianceCalibration = Make_AdvancedIrradianceCalibration(pAIC);
				else
					_pAdvancedIrradianceCalibration = null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
					delete(pAIC);
			}
		}

		/// <summary>
		/// Returns the raw address, which is null if the allocation returned null.
		/// </summary>
		unsafe public AdvancedIrradianceCalibration* getPointerToUnmanagedObject()
		{
			return _pAdvancedIrradianceCalibration;
		}

		unsafe public void allocateBuffers(int numberOfPixels)
		{
			// numberOfPixels is forwarded without any managed check.
			AdvancedIrradianceCalibration_AllocateBuffers(_pAdvancedIrradianceCalibration, numberOfPixels);
		}

		unsafe public void setBufferElements(int index, double darkPixel, double lightPixel, double wavelengthPixel, double interpolatedLampCalibrationPixel)
		{
			// Passes one pixel's dark, light, wavelength and interpolated lamp calibration
			// readings at the given index.
			AdvancedIrradianceCalibration_SetBufferElements(_pAdvancedIrradianceCalibration, index, darkPixel, lightPixel, wavelengthPixel, interpolatedLampCalibrationPixel);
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
