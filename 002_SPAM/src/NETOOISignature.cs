/*
 * Wraps a native RALTARASignature in a managed IDisposable. Both constructors allocate a
 * fixed-size block from NativeHeap and build the object in it with RALTARASignature_.Construct.
 * The pointer constructor then passes that new object and the caller's pointer to
 * RALTARASignature_.Assign.
 */
using System;
using SPAM.CPP;

namespace SPAM
{
    public partial class NETOOISignature : IDisposable
    {
        /// <summary>
        /// Always the wrapper's own block, never the caller's pointer. It is null when
        /// NativeHeap.New returned null.
        /// </summary>
        private unsafe RALTARASignature* _pRALTARASignature;

        public unsafe NETOOISignature(RALTARASignature* pUnmanagedRALTARASignature)
        {
            _pRALTARASignature = null;
            RALTARASignature* memory = (RALTARASignature*)NativeHeap.New(1080ul);
            // Becomes true only after Construct returns. So the finally deletes the block just
            // when Construct throws, and the exception still propagates.
            bool constructed = false;
            try
            {
                _pRALTARASignature = memory != null ? RALTARASignature_.Construct(memory) : null;
                constructed = true;
            }
            finally
            {
                if (!constructed)
                {
                    NativeHeap.Delete(memory);
                }
            }

            RALTARASignature_.Assign(_pRALTARASignature,
                                 pUnmanagedRALTARASignature);
        }

        public unsafe NETOOISignature()
        {
            _pRALTARASignature = null;
            RALTARASignature* memory = (RALTARASignature*)NativeHeap.New(1080ul);
            bool constructed = false;
            try
            {
                _pRALTARASignature = memory != null ? RALTARASignature_.Construct(memory) : null;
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

        public unsafe RALTARASignature* getPointerToUnmanagedObject()
        {
            return _pRALTARASignature;
        }

        public void Dispose()
        {
            Dispose(true);
            // Tells the runtime not to finalize an object that is already disposed.
            GC.SuppressFinalize(this);
        }
    }
}
