using System;
using System.Runtime.InteropServices;
using PrineRia;

namespace SPAM {

	public partial class NETCIEColor : IDisposable
	{
		/// <summary>
		/// Owned native CIE colour, released in Dispose(true).
		/// </summary>
		unsafe private CIEColor* _pCIEColor;

		/// <summary>
		/// Wraps a caller-owned native colour through a reference from a newly built one.
		/// </summary>
		unsafe public NETCIEColor(CIEColor* pUnmanagedCIEColor)
		{

			// 1384 bytes of raw storage, constructed in place by Make_CIEColor.
			CIEColor* pCIEColor = (CIEColor*)@new(1384);
			bool constructed = false;
			try
			{
				if (pCIEColor != null)
					_pCIEColor = Make_CIEColor(pCIEColor);
				else
					_pCIEColor = null;
				constructed = true;
			}
			finally
			{
				// Frees the storage only when construction threw.
				if (!constructed)
					delete(pCIEColor);
			}

			// Depends on the constructed object, so it stays after the try/finally.
			CIEColor_MakeReference(_pCIEColor, pUnmanagedCIEColor);
		}

		unsafe public NETCIEColor()
		{

			CIEColor* pCIEColor = (CIEColor*)@new(1384);
			bool constructed = false;
			try
			{
				if (pCIEColor != null)
					_pCIEColor = Make_CIEColor(pCIEColor);
				else
					_pCIEColor = null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
					delete(pCIEColor);
			}
		}

		unsafe public CIEColor* getPointerToUnmanagedObject()
		{
			return _pCIEColor;
		}

		/// <summary>
		/// Reference values are read separately from the X, Y and Z getters below.
		/// </summary>
		unsafe public double getXReference()
		{
			return getCIEColorXReference(_pCIEColor);
		}

		unsafe public double getYReference()
		{
			return getCIEColorYReference(_pCIEColor);
		}

		unsafe public double getZReference()
		{
			return getCIEColorZReference(_pCIEColor);
		}

		unsafe public double getX()
		{
			return getCIEColorX(_pCIEColor);
		}

		unsafe public double getY()
		{
			return getCIEColorY(_pCIEColor);
		}

		unsafe public double getZ()
		{
			return getCIEColorZ(_pCIEColor);
		}

		/// <summary>
		/// Uses the public pointer accessor of NETXYZColor. That wrapper must not be disposed
		/// before this call.
		/// </summary>
		unsafe public double getColorDifference(NETXYZColor that)
		{
			XYZColor* thatX = that.getPointerToUnmanagedObject();
			return getCIEColorColorDifference(_pCIEColor, thatX);
		}

		unsafe public double getLittleX()
		{
			return getCIEColorLittleX(_pCIEColor);
		}

		unsafe public double getLittleY()
		{
			return getCIEColorLittleY(_pCIEColor);
		}

		unsafe public double getLittleZ()
		{
			return getCIEColorLittleZ(_pCIEColor);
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
				// Runs only when disposing explicitly.
				if (_pCIEColor != null)
				{
					Delete_CIEColor(_pCIEColor);
					_pCIEColor = null;
				}
			}
		}
	}
}
