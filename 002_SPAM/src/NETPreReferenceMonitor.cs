/*
 * Wraps a native PreReferenceMonitor. Both constructors allocate a fixed-size NativeHeap block and
 * build the object in it with PreReferenceMonitor_.Construct, deleting the block only if Construct
 * throws. The pointer overload then passes the new object and its argument to
 * PreReferenceMonitor_.Assign.
 */
using System;
using SPAM.CPP;

namespace SPAM
{
    public partial class NETPreReferenceMonitor : IDisposable
    {
        /// <summary>
        /// Holds only the wrapper's own block; the constructor argument goes to Assign and is not
        /// kept.
        /// </summary>
        private unsafe PreReferenceMonitor* _pPreReferenceMonitor;

        public unsafe NETPreReferenceMonitor(PreReferenceMonitor* pUnmanagedPreReferenceMonitor)
        {
            _pPreReferenceMonitor = null;
            PreReferenceMonitor* memory = (PreReferenceMonitor*)NativeHeap.New(1072ul);
            bool constructed = false;
            try
            {
                _pPreReferenceMonitor = memory != null ? PreReferenceMonitor_.Construct(memory) : null;
                constructed = true;
            }
            finally
            {
                if (!constructed)
                {
                    NativeHeap.Delete(memory);
                }
            }

            PreReferenceMonitor_.Assign(_pPreReferenceMonitor,
                                        pUnmanagedPreReferenceMonitor);
        }

        public unsafe NETPreReferenceMonitor()
        {
            _pPreReferenceMonitor = null;
            // Same allocation as the pointer constructor, minus the Assign step, so this instance
            // holds only what Construct produced.
            PreReferenceMonitor* memory = (PreReferenceMonitor*)NativeHeap.New(1072ul);
            bool constructed = false;
            try
            {
                _pPreReferenceMonitor = memory != null ? PreReferenceMonitor_.Construct(memory) : null;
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

        public unsafe PreReferenceMonitor* getPointerToUnmanagedObject()
        {
            return _pPreReferenceMonitor;
        }

        public void Dispose()
        {
            Dispose(true);
            // The runtime will not finalize this object after explicit disposal.
            GC.SuppressFinalize(this);
        }
    }
}
