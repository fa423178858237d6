/*
 * Owns a native Wavenumbers object. Both constructors allocate a fixed-size NativeHeap block and
 * build the object there with Wavenumbers_.Construct, deleting the block if that throws. The
 * pointer overload then calls Wavenumbers_.Assign from its argument. Dispose(true) leads to
 * ReleaseUnmanagedObject.
 */
using System;
using SPAM.CPP;
using System.Runtime.InteropServices;

namespace SPAM
{
    public unsafe partial class NETWavenumbers : IDisposable
    {
        /// <summary>
        /// Always the block this wrapper allocated, or null if allocation failed; the caller's
        /// pointer is never stored.
        /// </summary>
        private unsafe Wavenumbers* _pWavenumbers;

        public unsafe NETWavenumbers(Wavenumbers* pUnmanagedWavenumbers)
        {
            _pWavenumbers = null;
            Wavenumbers* memory = (Wavenumbers*)NativeHeap.New(1056ul);
            bool constructed = false;
            try
            {
                _pWavenumbers = memory != null ? Wavenumbers_.Construct(memory) : null;
                constructed = true;
            }
            finally
            {
                if (!constructed)
                {
                    NativeHeap.Delete(memory);
                }
            }
            // Placed after the try/finally, so it runs only once construction has succeeded.
            Wavenumbers_.Assign(_pWavenumbers, pUnmanagedWavenumbers);
        }

        public unsafe NETWavenumbers()
        {
            _pWavenumbers = null;
            Wavenumbers* memory = (Wavenumbers*)NativeHeap.New(1056ul);
            bool constructed = false;
            try
            {
                _pWavenumbers = memory != null ? Wavenumbers_.Construct(memory) : null;
                constructed = true;
            }
            finally
            {
                if (!constructed)
                {
                    NativeHeap.Delete(memory);
                }
            }
        }

        public unsafe Wavenumbers* getPointerToUnmanagedObject()
        {
            return _pWavenumbers;
        }

        /// <summary>
        /// ReleaseUnmanagedObject runs only when disposing is true. The bool is marshalled as a
        /// single byte.
        /// </summary>
        protected virtual void Dispose([MarshalAsAttribute(UnmanagedType.U1)] Boolean disposing)
        {
            if (disposing)
            {
                ReleaseUnmanagedObject();
            }
        }
        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }
    }
}
