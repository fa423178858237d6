/*
 * Wraps a native uvwPrime object, reading its u', v' and w' coordinates plus hue and saturation
 * through native getters. Each value is fetched from native code on every call, with nothing
 * cached in the managed class. The wrapper builds its own native instance at construction and
 * destroys it when Dispose() calls Dispose(true).
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCouvwPrime : IDisposable
	{
		private unsafe uvwPrime* _puvwPrime;

		public unsafe CCouvwPrime(uvwPrime* pUnmanageduvwPrime)
			: this()
		{
			NativeMethods.uvwPrime_Assign(_puvwPrime, pUnmanageduvwPrime);
		}

		public unsafe CCouvwPrime()
		{
			uvwPrime* memory = (uvwPrime*)NativeMethods.operatorNew(1112UL);
			bool constructed = false;
			uvwPrime* instance;
			try
			{
				instance = memory != null ? NativeMethods.uvwPrime_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_puvwPrime = instance;
		}

		public unsafe uvwPrime* getPointerToUnmanagedObject()
		{
			return _puvwPrime;
		}

		public unsafe double get_uPrime()
		{
			return NativeMethods.uvwPrime_get_uPrime(_puvwPrime);
		}

		public unsafe double get_vPrime()
		{
			return NativeMethods.uvwPrime_get_vPrime(_puvwPrime);
		}

		public unsafe double get_wPrime()
		{
			return NativeMethods.uvwPrime_get_wPrime(_puvwPrime);
		}

		public unsafe double getHue()
		{
			return NativeMethods.uvwPrime_getHue(_puvwPrime);
		}

		public unsafe double getSaturation()
		{
			return NativeMethods.uvwPrime_getSaturation(_puvwPrime);
		}

		/// <summary>
		/// Only the disposing == true path destroys the native object; a call with false leaves it
		/// alive.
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
