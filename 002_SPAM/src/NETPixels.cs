/*
 * Owns a native Pixels instance. Both constructors allocate a fixed-size NativeHeap block and
 * build the instance with Pixels_.Construct, deleting the block if that throws. The pointer
 * overload then calls Pixels_.Assign, with the argument as source and the new instance as target.
 */
using System;
using SPAM.CPP;

namespace SPAM
{
    public partial class NETPixels : IDisposable
    {
        /// <summary>
        /// Null when NativeHeap.New returns null; otherwise it holds the constructed block.
        /// </summary>
        private unsafe Pixels* _pPixels;

        public unsafe NETPixels(Pixels* pUnmanagedPixels)
        {
            _pPixels = null;
            Pixels* memory = (Pixels*)NativeHeap.New(1056ul);
            bool constructed = false;
            try
            {
                _pPixels = memory != null ? Pixels_.Construct(memory) : null;
                constructed = true;
            }
            finally
            {
                if (!constructed)
                {
                    NativeHeap.Delete(memory);
                }
            }

            Pixels_.Assign(_pPixels,
                           pUnmanagedPixels);
        }

        public unsafe NETPixels()
        {
            _pPixels = null;
            Pixels* memory = (Pixels*)NativeHeap.New(1056ul);
            bool constructed = false;
            try
            {
                _pPixels = memory != null ? Pixels_.Construct(memory) : null;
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

        /// <summary>
        /// Returns the owned pointer itself; the wrapper still holds it after the call.
        /// </summary>
        public unsafe Pixels* getPointerToUnmanagedObject()
        {
            return _pPixels;
        }

        public void Dispose()
        {
            Dispose(true);
            // Skips finalization once the object is disposed.
            GC.SuppressFinalize(this);
        }
    }
}
