/*
 * Holds a native RamanShift in a block the wrapper allocates itself. Each constructor takes a
 * fixed-size NativeHeap block, runs RamanShift_.Construct in it, and frees it if that throws. The
 * pointer overload then applies RamanShift_.Assign from its argument.
 */
using System;
using SPAM.CPP;

namespace SPAM
{
    public partial class NETRamanShift : IDisposable
    {
        /// <summary>
        /// The field is set from Construct's result, never from the argument passed in.
        /// </summary>
        private unsafe RamanShift* _pRamanShift;

        public unsafe NETRamanShift(RamanShift* pUnmanagedRamanShift)
        {
            _pRamanShift = null;
            RamanShift* memory = (RamanShift*)NativeHeap.New(1056ul);
            // True only once Construct has returned. That lets the finally tell a throwing
            // construction, whose block it deletes, from a successful one.
            bool constructed = false;
            try
            {
                _pRamanShift = memory != null ? RamanShift_.Construct(memory) : null;
                constructed = true;
            }
            finally
            {
                if (!constructed)
                {
                    NativeHeap.Delete(memory);
                }
            }

            RamanShift_.Assign(_pRamanShift,
                               pUnmanagedRamanShift);
        }

        public unsafe NETRamanShift()
        {
            _pRamanShift = null;
            RamanShift* memory = (RamanShift*)NativeHeap.New(1056ul);
            bool constructed = false;
            try
            {
                _pRamanShift = memory != null ? RamanShift_.Construct(memory) : null;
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

        public unsafe RamanShift* getPointerToUnmanagedObject()
        {
            return _pRamanShift;
        }

        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }
    }
}
