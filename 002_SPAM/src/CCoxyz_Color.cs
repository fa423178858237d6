/*
 * Wraps a native xyz_Color object and reads its x, y and z values as doubles through native
 * getters, each call going through to native code. The parameterless constructor builds the native
 * object, the pointer constructor also hands an existing native object to Assign, and Dispose()
 * destroys the native object through Dispose(true).
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoxyz_Color : IDisposable
	{
		private unsafe xyz_Color* _pxyz_Color;

		public unsafe CCoxyz_Color(xyz_Color* pUnmanagedxyz_Color)
			: this()
		{
			NativeMethods.xyz_Color_Assign(_pxyz_Color, pUnmanagedxyz_Color);
		}

		public unsafe CCoxyz_Color()
		{
			xyz_Color* memory = (xyz_Color*)NativeMethods.operatorNew(1104UL);
			bool constructed = false;
			xyz_Color* instance;
			try
			{
				// On a null block from operatorNew, the field becomes null and no constructor
				// runs.
				instance = memory != null ? NativeMethods.xyz_Color_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pxyz_Color = instance;
		}

		public unsafe xyz_Color* getPointerToUnmanagedObject()
		{
			return _pxyz_Color;
		}

		public unsafe double get_x()
		{
			return NativeMethods.xyz_Color_get_x(_pxyz_Color);
		}

		public unsafe double get_y()
		{
			return NativeMethods.xyz_Color_get_y(_pxyz_Color);
		}

		public unsafe double get_z()
		{
			return NativeMethods.xyz_Color_get_z(_pxyz_Color);
		}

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
