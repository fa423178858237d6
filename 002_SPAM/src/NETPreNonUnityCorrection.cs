/*
 * Wraps a native PreNonUnityCorrection under managed ownership. Each constructor allocates a
 * fixed-size NativeHeap block and runs PreNonUnityCorrection_.Construct in it. The overload taking
 * a pointer follows with PreNonUnityCorrection_.Assign, using the new object as target and the
 * argument as source.
 */
using System;
using SPAM.CPP;

namespace SPAM
{
    public partial class NETPreNonUnityCorrection : IDisposable
    {
        private unsafe PreNonUnityCorrection* _pPreNonUnityCorrection;

        public unsafe NETPreNonUnityCorrection(PreNonUnityCorrection* pUnmanagedPreNonUnityCorrection)
        {
            _pPreNonUnityCorrection = null;
            PreNonUnityCorrection* memory = (PreNonUnityCorrection*)NativeHeap.New(1064ul);
            // Stays false if Construct throws, the one case where the finally deletes the block.
            // On success the field owns it.
            bool constructed = false;
            try
            {
                _pPreNonUnityCorrection = memory != null ? PreNonUnityCorrection_.Construct(memory) : null;
                constructed = true;
            }
            finally
            {
                if (!constructed)
                {
                    NativeHeap.Delete(memory);
                }
            }

            // Called after the try/finally, so its target is either the constructed object or
            // null.
            PreNonUnityCorrection_.Assign(_pPreNonUnityCorrection,
                                          pUnmanagedPreNonUnityCorrection);
        }

        public unsafe NETPreNonUnityCorrection()
        {
            _pPreNonUnityCorrection = null;
            PreNonUnityCorrection* memory = (PreNonUnityCorrection*)NativeHeap.New(1064ul);
            bool constructed = false;
            try
            {
                _pPreNonUnityCorrection = memory != null ? PreNonUnityCorrection_.Construct(memory) : null;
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

        public unsafe PreNonUnityCorrection* getPointerToUnmanagedObject()
        {
            return _pPreNonUnityCorrection;
        }

        public void Dispose()
        {
            Dispose(true);
            // Prevents a later finalizer call for an object that is already disposed.
            GC.SuppressFinalize(this);
        }
    }
}
