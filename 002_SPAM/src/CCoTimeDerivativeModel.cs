/*
 * Wraps a native TimeDerivativeModel object, reads its derivative order through a native getter,
 * and releases the native object through the dispose pattern. Dispose() routes into the protected
 * virtual Dispose(bool), which destroys the native object only on the explicit path where
 * disposing is true.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoTimeDerivativeModel : IDisposable
	{
		private unsafe TimeDerivativeModel* _pTimeDerivativeModel;

		public unsafe CCoTimeDerivativeModel(TimeDerivativeModel* pUnmanagedTimeDerivativeModel)
			: this()
		{
			NativeMethods.TimeDerivativeModel_Assign(_pTimeDerivativeModel, pUnmanagedTimeDerivativeModel);
		}

		public unsafe CCoTimeDerivativeModel()
		{
			TimeDerivativeModel* memory = (TimeDerivativeModel*)NativeMethods.operatorNew(1072UL);
			bool constructed = false;
			TimeDerivativeModel* instance;
			try
			{
				instance = memory != null ? NativeMethods.TimeDerivativeModel_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pTimeDerivativeModel = instance;
		}

		public unsafe TimeDerivativeModel* getPointerToUnmanagedObject()
		{
			return _pTimeDerivativeModel;
		}

		public unsafe int getDerivativeOrder()
		{
			return NativeMethods.TimeDerivativeModel_getDerivativeOrder(_pTimeDerivativeModel);
		}

		/// <summary>
		/// MarshalAs U1 marks the flag as a one-byte boolean; passing false does nothing here and
		/// leaves the native object in place.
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
