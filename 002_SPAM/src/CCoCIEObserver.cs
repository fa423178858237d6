/*
 * Wraps a 1152-byte native observer object, exposing its pointer and two queries; disposal runs
 * the native destroy routine.
 */
using System;
using System.Runtime.InteropServices;
using SPAM;

namespace SPAM
{
	public partial class CCoCIEObserver : IDisposable
	{
		/// <summary>
		/// Owned native object; null if allocation returned null, and that null then reaches each
		/// query.
		/// </summary>
		private unsafe CIEObserver* _pCIEObserver;

		/// <summary>
		/// This builds its own native object and passes the caller's pointer to
		/// CIEObserver_MakeReference. The wrapper never stores or frees that pointer.
		/// </summary>
		public unsafe CCoCIEObserver(CIEObserver* pUnmanagedCIEObserver)
		{
			CIEObserver* ptr;
			CIEObserver* memory = (CIEObserver*)Module1.@new(1152uL);
			bool constructed = false;
			try
			{
				ptr = (memory != null) ? Module1.Make_CIEObserver(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					Module1.delete(memory);
				}
			}
			this._pCIEObserver = ptr;
			Module1.CIEObserver_MakeReference(ptr, pUnmanagedCIEObserver);
		}

		/// <summary>
		/// Constructs a fresh observer, skipping MakeReference.
		/// </summary>
		public unsafe CCoCIEObserver()
		{
			CIEObserver* ptr;
			CIEObserver* memory = (CIEObserver*)Module1.@new(1152uL);
			bool constructed = false;
			try
			{
				ptr = (memory != null) ? Module1.Make_CIEObserver(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					Module1.delete(memory);
				}
			}
			this._pCIEObserver = ptr;
		}

		public unsafe CIEObserver* getPointerToUnmanagedObject()
		{
			return this._pCIEObserver;
		}

		/// <summary>
		/// Reads the observer's Km value from native code.
		/// </summary>
		public unsafe double getKm()
		{
			return Module1.getCIEObserverKm(this._pCIEObserver);
		}

		/// <summary>
		/// The native result is returned as a short, not converted to bool.
		/// </summary>
		public unsafe short isFromRALTARA()
		{
			return Module1.isCIEObserverFromRALTARA(this._pCIEObserver);
		}

		/// <summary>
		/// With disposing false nothing is released, so native cleanup depends on an explicit
		/// Dispose call.
		/// </summary>
		protected virtual void Dispose([MarshalAs(UnmanagedType.U1)] bool disposing)
		{
			if (disposing)
			{
				CIEObserver_destroyUnmanagedObject();
			}
		}

		/// <summary>
		/// Runs the disposing path, then suppresses finalization for this object.
		/// </summary>
		public void Dispose()
		{
			this.Dispose(disposing: true);
			GC.SuppressFinalize(this);
		}
	}
}
