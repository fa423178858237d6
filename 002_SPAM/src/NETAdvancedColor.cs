using System;
using PrineRia;

namespace SPAM {
	public partial class NETAdvancedColor : IDisposable
	{
		/// <summary>
		/// Owned native colour processor. Teardown is not shown in this part of the class.
		/// </summary>
		unsafe private AdvancedColor* _pAdvancedColor;

		/// <summary>
		/// The new native object refers to the caller's one, which this wrapper does not free.
		/// </summary>
		unsafe public NETAdvancedColor(AdvancedColor* pUnmanagedAdvancedColor)
		{

			// 1112 bytes of raw storage, constructed in place by Make_AdvancedColor.
			AdvancedColor* pAdvancedColor = (AdvancedColor*)@new(1112);
			bool constructed = false;
			try
			{
				if (pAdvancedColor != null)
					_pAdvancedColor = Make_AdvancedColor(pAdvancedColor);
				else
					_pAdvancedColor = null;
				constructed = true;
			}
			finally
			{
				// Frees the storage only if construction threw.
				if (!constructed)
					delete(pAdvancedColor);
			}

			AdvancedColor_MakeReference(_pAdvancedColor, pUnmanagedAdvancedColor);
		}

		unsafe public NETAdvancedColor()
		{

			AdvancedColor* pAdvancedColor = (AdvancedColor*)@new(1112);
			bool constructed = false;
			try
			{
				if (pAdvancedColor != null)
					_pAdvancedColor = Make_AdvancedColor(pAdvancedColor);
				else
					_pAdvancedColor = null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
					delete(pAdvancedColor);
			}
		}

		unsafe public AdvancedColor* getPointerToUnmanagedObject()
		{
			return _pAdvancedColor;
		}

		/// <summary>
		/// Call this before setBufferElements to size the native buffers to numberOfPixels.
		/// </summary>
		unsafe public void allocateBuffers(int numberOfPixels)
		{
			AdvancedColor_AllocateBuffers(_pAdvancedColor, numberOfPixels);
		}

		/// <summary>
		/// Stores one wavelength/energy pair at index. There is no managed bounds check.
		/// </summary>
		unsafe public void setBufferElements(int index, double energyWavelengthPixel, double energySpectrumPixel)
		{
			AdvancedColor_SetBufferElements(_pAdvancedColor, index, energyWavelengthPixel, energySpectrumPixel);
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
