/*
 * Wraps a native SpectralMath. Construction allocates a fixed-size NativeHeap block, builds the
 * object there with SpectralMath_.Construct and frees the block if that throws. The pointer
 * overload then hands the new object and its argument to SpectralMath_.Assign.
 */
using System;
using SPAM.CPP;

namespace SPAM
{
    public partial class NETSpectralMath : IDisposable
    {
        private unsafe SpectralMath* _pSpectralMath;

        public unsafe NETSpectralMath(SpectralMath* pUnmanagedSpectralMath)
        {
            _pSpectralMath = null;
            SpectralMath* memory = (SpectralMath*)NativeHeap.New(1520ul);
            bool constructed = false;
            try
            {
                _pSpectralMath = memory != null ? SpectralMath_.Construct(memory) : null;
                constructed = true;
            }
            finally
            {
                if (!constructed)
                {
                    NativeHeap.Delete(memory);
                }
            }

            // Runs after construction has completed, with the owned object first and the caller's
            // pointer second.
            SpectralMath_.Assign(_pSpectralMath,
                                 pUnmanagedSpectralMath);
        }

        public unsafe NETSpectralMath()
        {
            _pSpectralMath = null;
            SpectralMath* memory = (SpectralMath*)NativeHeap.New(1520ul);
            bool constructed = false;
            try
            {
                _pSpectralMath = memory != null ? SpectralMath_.Construct(memory) : null;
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
        /// Gives out the owned pointer as is; ownership stays with this wrapper.
        /// </summary>
        public unsafe SpectralMath* getPointerToUnmanagedObject()
        {
            return _pSpectralMath;
        }

        public void Dispose()
        {
            Dispose(true);
            // Suppresses finalization for an object that has been disposed.
            GC.SuppressFinalize(this);
        }
    }
}
