/*
 * Exposes a native correlated color temperature calculator. computeCorrelatedColorTemperature
 * passes the native object behind a CCoCIEColor wrapper to native code, and
 * getCorrelatedColorTemperature reads a value back from the same native instance. The pointer
 * constructor first builds a fresh native object, then passes it with the given pointer to the
 * native Assign routine.
 */
using System;

namespace SPAM
{
	public partial class CCoCorrelatedColorTemperature : IDisposable
	{
		private unsafe CorrelatedColorTemperature* _pCorrelatedColorTemperature;

		public unsafe CCoCorrelatedColorTemperature(CorrelatedColorTemperature* pUnmanagedCorrelatedColorTemperature)
			: this()
		{
			NativeMethods.CorrelatedColorTemperature_Assign(_pCorrelatedColorTemperature, pUnmanagedCorrelatedColorTemperature);
		}

		public unsafe CCoCorrelatedColorTemperature()
		{
			CorrelatedColorTemperature* memory = (CorrelatedColorTemperature*)NativeMethods.operatorNew(1088UL);
			bool constructed = false;
			CorrelatedColorTemperature* instance;
			try
			{
				instance = memory != null ? NativeMethods.CorrelatedColorTemperature_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pCorrelatedColorTemperature = instance;
		}

		public unsafe CorrelatedColorTemperature* getPointerToUnmanagedObject()
		{
			return _pCorrelatedColorTemperature;
		}

		public unsafe double getCorrelatedColorTemperature()
		{
			return NativeMethods.CorrelatedColorTemperature_getCorrelatedColorTemperature(_pCorrelatedColorTemperature);
		}

		public unsafe double computeCorrelatedColorTemperature(CCoCIEColor color)
		{
			// A null color throws NullReferenceException here before any native call; the pointer
			// belongs to the color wrapper, not to this one.
			CIEColor* unmanagedPtr = color.getPointerToUnmanagedObject();
			return NativeMethods.CorrelatedColorTemperature_computeCorrelatedColorTemperature(_pCorrelatedColorTemperature, unmanagedPtr);
		}

		public void Dispose()
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
