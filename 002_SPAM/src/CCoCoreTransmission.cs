/*
 * Wraps a native CoreTransmission object so managed code can create one, size its pixel buffers
 * and fill them pixel by pixel with dark, reference and sample readings. Both constructors go
 * through the parameterless one, so the field only ever holds an object this wrapper allocated.
 */
using System;

namespace SPAM
{
	public partial class CCoCoreTransmission : IDisposable
	{
		private unsafe CoreTransmission* _pCoreTransmission;

		public unsafe CCoCoreTransmission(CoreTransmission* pUnmanagedCoreTransmission)
			: this()
		{
			NativeMethods.CoreTransmission_Assign(_pCoreTransmission, pUnmanagedCoreTransmission);
		}

		public unsafe CCoCoreTransmission()
		{
			CoreTransmission* memory = (CoreTransmission*)NativeMethods.operatorNew(1112UL);
			bool constructed = false;
			CoreTransmission* instance;
			try
			{
				// A null block from operatorNew leaves the field null instead of throwing; if
				// Construct throws, the finally block frees the block.
				instance = memory != null ? NativeMethods.CoreTransmission_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pCoreTransmission = instance;
		}

		public unsafe CoreTransmission* getPointerToUnmanagedObject()
		{
			return _pCoreTransmission;
		}

		public unsafe void allocateBuffers(int numberOfPixels)
		{
			NativeMethods.CoreTransmission_allocateBuffers(_pCoreTransmission, numberOfPixels);
		}

		public unsafe void setBufferElements(int index, double darkPixel, double referencePixel, double samplePixel)
		{
			NativeMethods.CoreTransmission_setBufferElements(_pCoreTransmission, index, darkPixel, referencePixel, samplePixel);
		}

		public void Dispose()
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
