/*
 * Wraps a 1112-byte native object so managed code can size its per-pixel buffers, fill them one
 * index at a time with four values, and pass the raw pointer on to native routines. Each
 * constructor allocates and builds its own native object.
 */
using System;

namespace SPAM
{
	public partial class CCoAdvancedAbsoluteIrradiance : IDisposable
	{
		/// <summary>
		/// Owned native object, left null when the allocation returns null; the methods forward it
		/// unchanged.
		/// </summary>
		private unsafe AdvancedAbsoluteIrradiance* _pAdvancedAbsoluteIrradiance;

		/// <summary>
		/// The wrapper builds its own native object, freeing the memory if construction throws. The
		/// caller's pointer only goes to AdvancedAbsoluteIrradiance_MakeReference.
		/// </summary>
		public unsafe CCoAdvancedAbsoluteIrradiance(AdvancedAbsoluteIrradiance* pUnmanagedAdvancedAbsoluteIrradiance)
		{
			AdvancedAbsoluteIrradiance* ptr;
			AdvancedAbsoluteIrradiance* memory = (AdvancedAbsoluteIrradiance*)Module1.@new(1112uL);
			bool constructed = false;
			try
			{
				ptr = (memory != null) ? Module1.Make_AdvancedAbsoluteIrradiance(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					Module1.delete(memory);
				}
			}
			this._pAdvancedAbsoluteIrradiance = ptr;
			Module1.AdvancedAbsoluteIrradiance_MakeReference(ptr, pUnmanagedAdvancedAbsoluteIrradiance);
		}

		/// <summary>
		/// Builds a fresh object without calling MakeReference.
		/// </summary>
		public unsafe CCoAdvancedAbsoluteIrradiance()
		{
			AdvancedAbsoluteIrradiance* ptr;
			AdvancedAbsoluteIrradiance* memory = (AdvancedAbsoluteIrradiance*)Module1.@new(1112uL);
			bool constructed = false;
			try
			{
				ptr = (memory != null) ? Module1.Make_AdvancedAbsoluteIrradiance(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					Module1.delete(memory);
				}
			}
			this._pAdvancedAbsoluteIrradiance = ptr;
		}

		public unsafe AdvancedAbsoluteIrradiance* getPointerToUnmanagedObject()
		{
			return this._pAdvancedAbsoluteIrradiance;
		}

		/// <summary>
		/// numberOfPixels goes to native code as given.
		/// </summary>
		public unsafe void allocateBuffers(int numberOfPixels)
		{
			Module1.AdvancedAbsoluteIrradiance_AllocateBuffers(this._pAdvancedAbsoluteIrradiance, numberOfPixels);
		}

		/// <summary>
		/// index is passed on without any managed range check.
		/// </summary>
		public unsafe void setBufferElements(int index, double darkPixel, double samplePixel, double wavelengthPixel, double calibrationPixel)
		{
			Module1.AdvancedAbsoluteIrradiance_SetBufferElements(this._pAdvancedAbsoluteIrradiance, index, darkPixel, samplePixel, wavelengthPixel, calibrationPixel);
		}

		/// <summary>
		/// Runs the disposing path, then stops the runtime from finalizing this object.
		/// </summary>
		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
