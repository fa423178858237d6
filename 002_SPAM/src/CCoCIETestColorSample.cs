/*
 * Wraps a 1088-byte native test colour sample object, exposing its pointer and sample number;
 * disposal runs the native destroy routine.
 */
using System;
using System.Runtime.InteropServices;
using SPAM;

namespace SPAM
{
	public partial class CCoCIETestColorSample : IDisposable
	{
		/// <summary>
		/// Owned native object; it stays null if allocation returned null, and getSampleNumber then
		/// passes that null on.
		/// </summary>
		private unsafe CIETestColorSample* _pCIETestColorSample;

		/// <summary>
		/// The new object is constructed in place, with the memory freed if construction throws.
		/// The caller's pointer only goes to CIETestColorSample_MakeReference.
		/// </summary>
		public unsafe CCoCIETestColorSample(CIETestColorSample* pUnmanagedCIETestColorSample)
		{
			CIETestColorSample* ptr;
			CIETestColorSample* memory = (CIETestColorSample*)Module1.@new(1088uL);
			bool constructed = false;
			try
			{
				ptr = (memory != null) ? Module1.Make_CIETestColorSample(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					Module1.delete(memory);
				}
			}
			this._pCIETestColorSample = ptr;
			Module1.CIETestColorSample_MakeReference(ptr, pUnmanagedCIETestColorSample);
		}

		/// <summary>
		/// Builds a fresh sample without MakeReference, so it keeps the state
		/// Make_CIETestColorSample sets.
		/// </summary>
		public unsafe CCoCIETestColorSample()
		{
			CIETestColorSample* ptr;
			CIETestColorSample* memory = (CIETestColorSample*)Module1.@new(1088uL);
			bool constructed = false;
			try
			{
				ptr = (memory != null) ? Module1.Make_CIETestColorSample(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					Module1.delete(memory);
				}
			}
			this._pCIETestColorSample = ptr;
		}

		public unsafe CIETestColorSample* getPointerToUnmanagedObject()
		{
			return this._pCIETestColorSample;
		}

		/// <summary>
		/// Returns the sample number read from the native object.
		/// </summary>
		public unsafe int getSampleNumber()
		{
			return Module1.getCIETestColorSampleSampleNumber(this._pCIETestColorSample);
		}

		/// <summary>
		/// Dispose(false) does nothing; only an explicit Dispose destroys the native object.
		/// </summary>
		protected virtual void Dispose([MarshalAs(UnmanagedType.U1)] bool disposing)
		{
			if (disposing)
			{
				CIETestColorSample_destroyUnmanagedObject();
			}
		}

		/// <summary>
		/// Calls the disposing path, then stops the runtime from finalizing this object.
		/// </summary>
		public void Dispose()
		{
			this.Dispose(disposing: true);
			GC.SuppressFinalize(this);
		}
	}
}
