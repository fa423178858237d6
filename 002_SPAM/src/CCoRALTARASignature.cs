/*
 * Wraps a native RALTARASignature object with construction, Assign from an existing native
 * pointer, raw pointer access and disposal.
 */
using System;

namespace SPAM
{
	public partial class CCoRALTARASignature : IDisposable
	{
		private unsafe RALTARASignature* _pRALTARASignature;

		public unsafe CCoRALTARASignature(RALTARASignature* pUnmanagedRALTARASignature)
			: this()
		{
			NativeMethods.RALTARASignature_Assign(_pRALTARASignature, pUnmanagedRALTARASignature);
		}

		public unsafe CCoRALTARASignature()
		{
			// The field stores Construct's return value rather than memory itself, or null when
			// operatorNew returned null.
			RALTARASignature* memory = (RALTARASignature*)NativeMethods.operatorNew(1080UL);
			bool constructed = false;
			RALTARASignature* instance;
			try
			{
				instance = memory != null ? NativeMethods.RALTARASignature_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pRALTARASignature = instance;
		}

		public unsafe RALTARASignature* getPointerToUnmanagedObject()
		{
			return _pRALTARASignature;
		}

		public void Dispose()
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
