/*
 * Wraps a native TimeDerivativeModel. The constructors build it in a fixed-size NativeHeap block
 * via TimeDerivativeModel_.Construct, freeing the block only if Construct throws, and the pointer
 * overload then applies TimeDerivativeModel_.Assign. getDerivativeOrder forwards to the native
 * object, and disposal runs ReleaseUnmanagedObject only on the explicit Dispose path.
 */
using System;
using SPAM.CPP;
using System.Runtime.InteropServices;

namespace SPAM
{
    public unsafe partial class NETTimeDerivativeModel : IDisposable
    {
        private unsafe TimeDerivativeModel* _pTimeDerivativeModel;

        public unsafe NETTimeDerivativeModel(TimeDerivativeModel* pUnmanagedTimeDerivativeModel)
        {
            _pTimeDerivativeModel = null;
            TimeDerivativeModel* memory = (TimeDerivativeModel*)NativeHeap.New(1072ul);
            // False until Construct returns; the finally uses it to tell a failed construction
            // from a successful one.
            bool constructed = false;
            try
            {
                _pTimeDerivativeModel = memory != null ? TimeDerivativeModel_.Construct(memory) : null;
                constructed = true;
            }
            finally
            {
                if (!constructed)
                {
                    NativeHeap.Delete(memory);
                }
            }
            TimeDerivativeModel_.Assign(_pTimeDerivativeModel, pUnmanagedTimeDerivativeModel);
        }

        public unsafe NETTimeDerivativeModel()
        {
            _pTimeDerivativeModel = null;
            TimeDerivativeModel* memory = (TimeDerivativeModel*)NativeHeap.New(1072ul);
            bool constructed = false;
            try
            {
                _pTimeDerivativeModel = memory != null ? TimeDerivativeModel_.Construct(memory) : null;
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

        public unsafe TimeDerivativeModel* getPointerToUnmanagedObject()
        {
            return _pTimeDerivativeModel;
        }

        /// <summary>
        /// Returns the int from TimeDerivativeModel_.getDerivativeOrder for the wrapper's own
        /// object.
        /// </summary>
        public unsafe int getDerivativeOrder()
        {
            return TimeDerivativeModel_.getDerivativeOrder(_pTimeDerivativeModel);
        }

        /// <summary>
        /// The flag is marshalled as a one-byte value. With true the native object is released;
        /// with false this method does nothing.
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
            // Keeps the finalizer from running after explicit disposal.
            GC.SuppressFinalize(this);
        }
    }
}
