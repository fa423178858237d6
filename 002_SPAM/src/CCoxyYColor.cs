/*
 * Wraps a native xyYColor object with construction, Assign from an existing native pointer, raw
 * pointer access, and a dispose pattern that destroys the native object.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoxyYColor : IDisposable
	{
		private unsafe xyYColor* _pxyYColor;

		public unsafe CCoxyYColor(xyYColor* pUnmanagedxyYColor)
			: this()
		{
			NativeMethods.xyYColor_Assign(_pxyYColor, pUnmanagedxyYColor);
		}

		public unsafe CCoxyYColor()
		{
			xyYColor* memory = (xyYColor*)NativeMethods.operatorNew(1240UL);
			bool constructed = false;
			xyYColor* instance;
			try
			{
				instance = memory != null ? NativeMethods.xyYColor_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pxyYColor = instance;
		}

		public unsafe xyYColor* getPointerToUnmanagedObject()
		{
			return _pxyYColor;
		}

		/// <summary>
		/// The native object is destroyed only when disposing is true; Dispose() below is the
		/// caller shown that passes true.
		/// </summary>
		protected virtual void Dispose([MarshalAs(UnmanagedType.U1)] bool disposing)
		{
			if (disposing)
			{
				destroyUnmanagedObject();
			}
		}

		public void Dispose()
		{
			Dispose(disposing: true);
			GC.SuppressFinalize(this);
		}
	}
}
