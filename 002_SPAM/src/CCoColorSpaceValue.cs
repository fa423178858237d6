/*
 * Wraps a 1048-byte native colour space value object, giving managed code its raw pointer and
 * releasing it through the native destroy routine on Dispose.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoColorSpaceValue : IDisposable
	{
		/// <summary>
		/// Owned native object; null when the allocation returned null.
		/// </summary>
		private unsafe ColorSpaceValue* _pColorSpaceValue;

		/// <summary>
		/// The wrapper owns a separate native object that it builds itself. The caller's pointer is
		/// only passed to ColorSpaceValue_MakeReference and is never kept.
		/// </summary>
		public unsafe CCoColorSpaceValue(ColorSpaceValue* pUnmanagedColorSpaceValue)
		{
			ColorSpaceValue* ptr;
			ColorSpaceValue* memory = (ColorSpaceValue*)Module1.@new(1048uL);
			bool constructed = false;
			try
			{
				ptr = (memory != null) ? Module1.Make_ColorSpaceValue(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					Module1.delete(memory);
				}
			}
			this._pColorSpaceValue = ptr;
			Module1.ColorSpaceValue_MakeReference(ptr, pUnmanagedColorSpaceValue);
		}

		/// <summary>
		/// Creates a fresh value without MakeReference.
		/// </summary>
		public unsafe CCoColorSpaceValue()
		{
			ColorSpaceValue* ptr;
			ColorSpaceValue* memory = (ColorSpaceValue*)Module1.@new(1048uL);
			bool constructed = false;
			try
			{
				ptr = (memory != null) ? Module1.Make_ColorSpaceValue(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					Module1.delete(memory);
				}
			}
			this._pColorSpaceValue = ptr;
		}

		/// <summary>
		/// Hands out the stored pointer itself; the native object is not copied.
		/// </summary>
		public unsafe ColorSpaceValue* getPointerToUnmanagedObject()
		{
			return this._pColorSpaceValue;
		}

		/// <summary>
		/// With disposing false nothing is released.
		/// </summary>
		protected virtual void Dispose([MarshalAs(UnmanagedType.U1)] bool disposing)
		{
			if (disposing)
			{
				ColorSpaceValue_destroyUnmanagedObject();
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
