using System;
using System.Runtime.InteropServices;
using PrineRia;

namespace SPAM {

	public partial class NETXYZColor : IDisposable
	{
		/// <summary>
		/// Owned native XYZ colour, freed by Dispose(true).
		/// </summary>
		unsafe private XYZColor* _pXYZColor;

		/// <summary>
		/// Builds its own native colour that refers to the caller-owned one.
		/// </summary>
		unsafe public NETXYZColor(XYZColor* pUnmanagedXYZColor)
		{

			// 1208 bytes of raw storage, constructed in place by Make_XYZColor.
			XYZColor* pXYZColor = (XYZColor*)@new(1208);
			bool constructed = false;
			try
			{
				if (pXYZColor != null)
					_pXYZColor = Make_XYZColor(pXYZColor);
				else
					_pXYZColor = null;
				constructed = true;
			}
			finally
			{
				// The storage is released only if Make_XYZColor threw.
				if (!constructed)
					delete(pXYZColor);
			}

			XYZColor_MakeReference(_pXYZColor, pUnmanagedXYZColor);
		}

		unsafe public NETXYZColor()
		{

			XYZColor* pXYZColor = (XYZColor*)@new(1208);
			bool constructed = false;
			try
			{
				if (pXYZColor != null)
					_pXYZColor = Make_XYZColor(pXYZColor);
				else
					_pXYZColor = null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
					delete(pXYZColor);
			}
		}

		unsafe public XYZColor* getPointerToUnmanagedObject()
		{
			return _pXYZColor;
		}

		unsafe public double getX()
		{
			return XYZColor_GetX(_pXYZColor);
		}

		unsafe public double getY()
		{
			return XYZColor_GetY(_pXYZColor);
		}

		unsafe public double getZ()
		{
			return XYZColor_GetZ(_pXYZColor);
		}

		/// <summary>
		/// The argument must be non-null, because its private native pointer is read directly.
		/// </summary>
		unsafe public double getColorDifference(NETXYZColor that)
		{
			XYZColor* thatX = that._pXYZColor;
			return XYZColor_GetColorDifference(_pXYZColor, thatX);
		}

		unsafe public double getLittleX()
		{
			return XYZColor_GetLittleX(_pXYZColor);
		}

		unsafe public double getLittleY()
		{
			return XYZColor_GetLittleY(_pXYZColor);
		}

		unsafe public double getLittleZ()
		{
			return XYZColor_GetLittleZ(_pXYZColor);
		}

		/// <summary>
		/// Re-points this colour at a CIEColor's native object. The CIEColor wrapper keeps
		/// ownership and must outlive the use.
		/// </summary>
		unsafe public void makeReference(NETCIEColor that)
		{
			XYZColor_MakeReference(_pXYZColor, that.getPointerToUnmanagedObject());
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
				// Only explicit disposal frees the native colour.
				if (_pXYZColor != null)
					Delete_XYZColor(_pXYZColor);
				_pXYZColor = null;
			}
		}
	}
}
