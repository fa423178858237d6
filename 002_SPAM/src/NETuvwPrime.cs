/*
 * Wraps a native uvwPrime. Construction allocates a fixed-size NativeHeap block and builds the
 * object with uvwPrime_.Construct. The pointer overload also applies uvwPrime_.Assign, with the
 * argument as source. The five getters pass the owned pointer to the matching uvwPrime_ function
 * and return its double, and Dispose(true) leads to ReleaseUnmanagedObject.
 */
using System;
using SPAM.CPP;
using System.Runtime.InteropServices;

namespace SPAM
{
    public unsafe partial class NETuvwPrime : IDisposable
    {
        private unsafe uvwPrime* _puvwPrime;

        public unsafe NETuvwPrime(uvwPrime* pUnmanageduvwPrime)
        {
            _puvwPrime = null;
            uvwPrime* memory = (uvwPrime*)NativeHeap.New(1112ul);
            // Set only after Construct returns. If Construct throws, the finally deletes the raw
            // block and the exception continues.
            bool constructed = false;
            try
            {
                _puvwPrime = memory != null ? uvwPrime_.Construct(memory) : null;
                constructed = true;
            }
            finally
            {
                if (!constructed)
                {
                    NativeHeap.Delete(memory);
                }
            }
            uvwPrime_.Assign(_puvwPrime, pUnmanageduvwPrime);
        }

        public unsafe NETuvwPrime()
        {
            _puvwPrime = null;
            uvwPrime* memory = (uvwPrime*)NativeHeap.New(1112ul);
            bool constructed = false;
            try
            {
                _puvwPrime = memory != null ? uvwPrime_.Construct(memory) : null;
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

        public unsafe uvwPrime* getPointerToUnmanagedObject()
        {
            return _puvwPrime;
        }

        /// <summary>
        /// Forwards _puvwPrime, never the constructor argument, so the value comes from the
        /// wrapper's own object.
        /// </summary>
        public unsafe double get_uPrime()
        {
            return uvwPrime_.get_uPrime(_puvwPrime);
        }
        public unsafe double get_vPrime()
        {
            return uvwPrime_.get_vPrime(_puvwPrime);
        }
        public unsafe double get_wPrime()
        {
            return uvwPrime_.get_wPrime(_puvwPrime);
        }
        public unsafe double getHue()
        {
            return uvwPrime_.getHue(_puvwPrime);
        }
        public unsafe double getSaturation()
        {
            return uvwPrime_.getSaturation(_puvwPrime);
        }

        /// <summary>
        /// Releases the native object only when called with true; the false path leaves it alone.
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
            // Suppresses finalization after explicit disposal.
            GC.SuppressFinalize(this);
        }
    }
}
