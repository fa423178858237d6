using System;
using System.Runtime.InteropServices;
using PrineRia;

namespace SPAM {

	public partial class NETColorSpaceValue : IDisposable
	{
		/// <summary>
		/// Owned native colour-space value, freed in Dispose(true).
		/// </summary>
		unsafe private ColorSpaceValue* _pColorSpaceValue;

		/// <summary>
		/// The new native value refers to the caller's object rather than taking ownership of it.
		/// </summary>
		unsafe public NETColorSpaceValue(ColorSpaceValue* pUnmanagedColorSpaceValue)
		{

			// 1048 bytes of raw storage, constructed in place by Make_ColorSpaceValue.
			ColorSpaceValue* pColorSpaceValue = (ColorSpaceValue*)@new(1048);
			bool constructed = false;
			try
			{
				if (pColorSpaceValue != null)
					_pColorSpaceValue = Make_ColorSpaceValue(pColorSpaceValue);
				else
					_pColorSpaceValue = null;
				constructed = true;
			}
			finally
			{
				// Frees the raw storage only if construction threw. Otherwise the storage now
				// belongs to the field.
				if (!constructed)
					delete(pColorSpaceValue);
			}

			// Needs the constructed object, so it must stay after the try/finally.
			ColorSpaceValue_MakeReference(_pColorSpaceValue, pUnmanagedColorSpaceValue);
		}

		unsafe public NETColorSpaceValue()
		{

			ColorSpaceValue* pColorSpaceValue = (ColorSpaceValue*)@new(1048);
			bool constructed = false;
			try
			{
				if (pColorSpaceValue != null)
					_pColorSpaceValue = Make_ColorSpaceValue(pColorSpaceValue);
				else
					_pColorSpaceValue = null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
					delete(pColorSpaceValue);
			}
		}

		unsafe public ColorSpaceValue* getPointerToUnmanagedObject()
		{
			return _pColorSpaceValue;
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
				// Called only for explicit disposal, not during finalization.
				Delete_ColorSpaceValue(_pColorSpaceValue);
				_pColorSpaceValue = null;
			}
		}
	}
}
