/*
 * Wraps a native PreNonUnityCorrection object with construction, Assign from an existing native
 * pointer, raw pointer access and disposal.
 */
using System;

namespace SPAM
{
	public partial class CCoPreNonUnityCorrection : IDisposable
	{
		private unsafe PreNonUnityCorrection* _pPreNonUnityCorrection;

		public unsafe CCoPreNonUnityCorrection(PreNonUnityCorrection* pUnmanagedPreNonUnityCorrection)
			: this()
		{
			NativeMethods.PreNonUnityCorrection_Assign(_pPreNonUnityCorrection, pUnmanagedPreNonUnityCorrection);
		}

		public unsafe CCoPreNonUnityCorrection()
		{
			// Allocation and construction are split so a throwing constructor can be cleaned up:
			// constructed is set only after Construct returns, and otherwise the finally block
			// deletes the block.
			PreNonUnityCorrection* memory = (PreNonUnityCorrection*)NativeMethods.operatorNew(1064UL);
			bool constructed = false;
			PreNonUnityCorrection* instance;
			try
			{
				instance = memory != null ? NativeMethods.PreNonUnityCorrection_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pPreNonUnityCorrection = instance;
		}

		public unsafe PreNonUnityCorrection* getPointerToUnmanagedObject()
		{
			return _pPreNonUnityCorrection;
		}

		public void Dispose()
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
