using System;
using System.Runtime.InteropServices;
using PrineRia;

namespace SPAM {

	public partial class NETIntegrationMethod : IDisposable
	{
		/// <summary>
		/// Owned native integration method. getPointerToUnmanagedObject exposes it to other
		/// wrappers, such as NETSpectrumPeak.
		/// </summary>
		unsafe private IntegrationMethod* _pIntegrationMethod;

		/// <summary>
		/// Builds its own native method and makes it refer to the caller-owned one.
		/// </summary>
		unsafe public NETIntegrationMethod(IntegrationMethod* pUnmanagedIntegrationMethod)
		{

			// 1136 bytes of raw storage, constructed in place by Make_IntegrationMethod.
			IntegrationMethod* pIntegrationMethod = (IntegrationMethod*)@new(1136);
			bool constructed = false;
			try
			{
				if (pIntegrationMethod != null)
					_pIntegrationMethod = Make_IntegrationMethod(pIntegrationMethod);
				else
					_pIntegrationMethod = null;
				constructed = true;
			}
			finally
			{
				// Frees the storage only if Make_IntegrationMethod threw.
				if (!constructed)
					delete(pIntegrationMethod);
			}

			IntegrationMethod_MakeReference(_pIntegrationMethod, pUnmanagedIntegrationMethod);
		}

		unsafe public NETIntegrationMethod()
		{

			IntegrationMethod* pIntegrationMethod = (IntegrationMethod*)@new(1136);
			bool constructed = false;
			try
			{
				if (pIntegrationMethod != null)
					_pIntegrationMethod = Make_IntegrationMethod(pIntegrationMethod);
				else
					_pIntegrationMethod = null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
					delete(pIntegrationMethod);
			}
		}

		unsafe public IntegrationMethod* getPointerToUnmanagedObject()
		{
			return _pIntegrationMethod;
		}

		unsafe public int getIntegrationMode()
		{
			return IntegrationMethodGetIntegrationMode(_pIntegrationMethod);
		}

		/// <summary>
		/// Compares the native objects and returns the native Int16 result. The argument must be
		/// non-null, because its field is read directly.
		/// </summary>
		unsafe public Int16 equals(NETIntegrationMethod that)
		{
			// Reads the private field of the other instance, which is allowed within the same
			// class.
			IntegrationMethod* thatIntegrationMethod = that._pIntegrationMethod;
			return IntegrationMethod_Equals(_pIntegrationMethod, thatIntegrationMethod);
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
				// Freed only on explicit Dispose; the finalizer path does nothing.
				if (_pIntegrationMethod != null)
					Delete_IntegrationMethod(_pIntegrationMethod);
				_pIntegrationMethod = null;
			}
		}
	}
}
