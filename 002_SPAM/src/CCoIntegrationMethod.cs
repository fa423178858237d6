/*
 * Wraps a 1136-byte native integration method object, exposing its pointer, its integration mode
 * and a native equality test between two wrappers; Dispose runs the native destroy routine.
 */
using System;
using System.Runtime.InteropServices;
using SPAM;

namespace SPAM
{
	public partial class CCoIntegrationMethod : IDisposable
	{
		/// <summary>
		/// Owned native object; null if allocation returned null.
		/// </summary>
		private unsafe IntegrationMethod* _pIntegrationMethod;

		/// <summary>
		/// The memory is freed only if the in-place construction throws. The source pointer only
		/// goes to IntegrationMethod_MakeReference, and the caller keeps ownership of it.
		/// </summary>
		public unsafe CCoIntegrationMethod(IntegrationMethod* pUnmanagedIntegrationMethod)
		{
			IntegrationMethod* ptr;
			IntegrationMethod* memory = (IntegrationMethod*)Module1.@new(1136uL);
			bool constructed = false;
			try
			{
				ptr = (memory != null) ? Module1.Make_IntegrationMethod(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					Module1.delete(memory);
				}
			}
			this._pIntegrationMethod = ptr;
			Module1.IntegrationMethod_MakeReference(ptr, pUnmanagedIntegrationMethod);
		}

		/// <summary>
		/// Builds a fresh object, skipping MakeReference.
		/// </summary>
		public unsafe CCoIntegrationMethod()
		{
			IntegrationMethod* ptr;
			IntegrationMethod* memory = (IntegrationMethod*)Module1.@new(1136uL);
			bool constructed = false;
			try
			{
				ptr = (memory != null) ? Module1.Make_IntegrationMethod(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					Module1.delete(memory);
				}
			}
			this._pIntegrationMethod = ptr;
		}

		public unsafe IntegrationMethod* getPointerToUnmanagedObject()
		{
			return this._pIntegrationMethod;
		}

		/// <summary>
		/// Returns the mode as the raw int from native code.
		/// </summary>
		public unsafe int getIntegrationMode()
		{
			return Module1.IntegrationMethodGetIntegrationMode(this._pIntegrationMethod);
		}

		/// <summary>
		/// Compares the two native objects by passing both pointers to IntegrationMethod_Equals; a
		/// null that throws NullReferenceException at the field read, before any native call. The
		/// result is a short, not a bool.
		/// </summary>
		public unsafe short equals(CCoIntegrationMethod that)
		{
			IntegrationMethod* other = that._pIntegrationMethod;
			return Module1.IntegrationMethod_Equals(this._pIntegrationMethod, other);
		}

		/// <summary>
		/// Dispose(false) releases nothing.
		/// </summary>
		protected virtual void Dispose([MarshalAs(UnmanagedType.U1)] bool disposing)
		{
			if (disposing)
			{
				IntegrationMethod_destroyUnmanagedObject();
			}
		}

		/// <summary>
		/// Runs the disposing path, then suppresses finalization.
		/// </summary>
		public void Dispose()
		{
			this.Dispose(disposing: true);
			GC.SuppressFinalize(this);
		}
	}
}
