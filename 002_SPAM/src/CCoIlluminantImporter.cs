/*
 * Wraps a native IlluminantImporter object with allocation, native construction, Assign from an
 * existing native pointer, raw pointer access and disposal.
 */
using System;

namespace SPAM
{
	public partial class CCoIlluminantImporter : IDisposable
	{
		private unsafe IlluminantImporter* _pIlluminantImporter;

		public unsafe CCoIlluminantImporter(IlluminantImporter* pUnmanagedIlluminantImporter)
			: this()
		{
			NativeMethods.IlluminantImporter_Assign(_pIlluminantImporter, pUnmanagedIlluminantImporter);
		}

		/// <summary>
		/// memory is freed only when Construct throws; on success the block stays allocated and its
		/// constructed object is stored in the field.
		/// </summary>
		public unsafe CCoIlluminantImporter()
		{
			IlluminantImporter* memory = (IlluminantImporter*)NativeMethods.operatorNew(1048UL);
			bool constructed = false;
			IlluminantImporter* instance;
			try
			{
				instance = memory != null ? NativeMethods.IlluminantImporter_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pIlluminantImporter = instance;
		}

		public unsafe IlluminantImporter* getPointerToUnmanagedObject()
		{
			return _pIlluminantImporter;
		}

		public void Dispose()
		{
			// Passes true to Dispose(bool), then asks the runtime not to call a finalizer for this
			// object.
			Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
