/*
 * Wraps a native writer object from metrology.dll and feeds it native illuminant and observer
 * objects. Each write call takes another wrapper, pulls out its raw pointer with
 * getPointerToUnmanagedObject and passes both pointers to the library, so the writer works on
 * native objects rather than managed copies. close and finalize are plain forwards that carry only
 * the writer's own pointer.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoCIEConstantFileWriter : IDisposable
	{
		[DllImport("metrology.dll")]
		public static unsafe extern CIEConstantFileWriter * new_CCoCIEConstantFileWriter__SWIG_1(CIEConstantFileWriter * pUnmanagedCIEConstantFileWriter);
		[DllImport("metrology.dll")]
		public static unsafe extern CIEConstantFileWriter * new_CCoCIEConstantFileWriter();
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCIEConstantFileWriter_writeIlluminant(CIEConstantFileWriter * jarg1, CIEIlluminant * jarg2);
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCIEConstantFileWriter_writeObserver(CIEConstantFileWriter * jarg1, CIEObserver * jarg2);
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCIEConstantFileWriter_close(CIEConstantFileWriter * jarg1);
		[DllImport("metrology.dll")]
		public static unsafe extern void CCoCIEConstantFileWriter_finalize(CIEConstantFileWriter * jarg1);

		/// <summary>
		/// Target of every call below; it is set only in the constructors.
		/// </summary>
		private unsafe CIEConstantFileWriter * _pCIEConstantFileWriter;

		public unsafe CCoCIEConstantFileWriter(CIEConstantFileWriter * pUnmanagedCIEConstantFileWriter)
		{
			_pCIEConstantFileWriter = new_CCoCIEConstantFileWriter__SWIG_1(pUnmanagedCIEConstantFileWriter);
		}

		public unsafe CCoCIEConstantFileWriter()
		{
			_pCIEConstantFileWriter = new_CCoCIEConstantFileWriter();
		}

		public unsafe CIEConstantFileWriter * getPointerToUnmanagedObject()
		{
			return this._pCIEConstantFileWriter;
		}

		public unsafe void writeIlluminant(CCoCIEIlluminant illuminant)
		{
			// A null illuminant throws NullReferenceException here, before any native call is
			// made.
			CCoCIEConstantFileWriter_writeIlluminant(this._pCIEConstantFileWriter, illuminant.getPointerToUnmanagedObject());
		}

		public unsafe void writeObserver(CCoCIEObserver observer)
		{
			CCoCIEConstantFileWriter_writeObserver(this._pCIEConstantFileWriter, observer.getPointerToUnmanagedObject());
		}

		public unsafe void close()
		{
			CCoCIEConstantFileWriter_close(this._pCIEConstantFileWriter);
		}

		/// <summary>
		/// This is an ordinary public method, because C# finalizers use destructor syntax, so the
		/// garbage collector never calls this one.
		/// </summary>
		public unsafe void finalize()
		{
			CCoCIEConstantFileWriter_finalize(this._pCIEConstantFileWriter);
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
