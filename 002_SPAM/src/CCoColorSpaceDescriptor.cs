/*
 * Wraps a native color space descriptor from metrology.dll, exposing only its construction, its
 * raw pointer for passing to other native calls, and Dispose.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoColorSpaceDescriptor : IDisposable
	{
		[DllImport("metrology.dll")]
		public static unsafe extern ColorSpaceDescriptor * new_CCoColorSpaceDescriptor__SWIG_1(ColorSpaceDescriptor * pUnmanagedColorSpaceDescriptor);
		[DllImport("metrology.dll")]
		public static unsafe extern ColorSpaceDescriptor * new_CCoColorSpaceDescriptor();

		private unsafe ColorSpaceDescriptor * _pColorSpaceDescriptor;

		public unsafe CCoColorSpaceDescriptor(ColorSpaceDescriptor * pUnmanagedColorSpaceDescriptor)
		{
			_pColorSpaceDescriptor = new_CCoColorSpaceDescriptor__SWIG_1(pUnmanagedColorSpaceDescriptor);
		}

		public unsafe CCoColorSpaceDescriptor()
		{
			_pColorSpaceDescriptor = new_CCoColorSpaceDescriptor();
		}

		/// <summary>
		/// Returns the stored pointer itself, so other native calls operate on the same object this
		/// wrapper holds.
		/// </summary>
		public unsafe ColorSpaceDescriptor * getPointerToUnmanagedObject()
		{
			return this._pColorSpaceDescriptor;
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
