using System;
using System.Runtime.InteropServices;
using SPAM;

namespace SPAM
{
	public partial class CCoCIEIlluminant : IDisposable
	{
		private unsafe CIEIlluminant* _pCIEIlluminant;

		/// <summary>
		/// Allocates native storage and constructs the object in place. If construction throws, the
		/// raw memory is freed. The source pointer is passed to CIEIlluminant_MakeReference and is
		/// never stored.
		/// </summary>
		public unsafe CCoCIEIlluminant(CIEIlluminant* pUnmanagedCIEIlluminant)
		{
			CIEIlluminant* ptr;
			// 1144 bytes must match the native object size.
			CIEIlluminant* memory = (CIEIlluminant*)Module1.@new(1144uL);
			bool constructed = false;
			try
			{
				ptr = (memory != null) ? Module1.Make_CIEIlluminant(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					Module1.delete(memory);
				}
			}
			this._pCIEIlluminant = ptr;
			Module1.CIEIlluminant_MakeReference(ptr, pUnmanagedCIEIlluminant);
		}

		public unsafe CCoCIEIlluminant()
		{
			CIEIlluminant* ptr;
			CIEIlluminant* memory = (CIEIlluminant*)Module1.@new(1144uL);
			bool constructed = false;
			try
			{
				ptr = (memory != null) ? Module1.Make_CIEIlluminant(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					Module1.delete(memory);
				}
			}
			this._pCIEIlluminant = ptr;
		}

		public unsafe CIEIlluminant* getPointerToUnmanagedObject()
		{
			return this._pCIEIlluminant;
		}

		/// <summary>
		/// Dispose(false) releases nothing. Native cleanup happens only through
		/// CIEIlluminant_destroyUnmanagedObject.
		/// </summary>
		protected virtual void Dispose([MarshalAs(UnmanagedType.U1)] bool disposing)
		{
			if (disposing)
			{
				CIEIlluminant_destroyUnmanagedObject();
			}
		}

		public void Dispose()
		{
			this.Dispose(disposing: true);
			GC.SuppressFinalize(this);
		}
	}
}
