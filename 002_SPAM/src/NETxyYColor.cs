/*
 * Wraps a native xyYColor. Each constructor allocates a fixed-size NativeHeap block and builds the
 * object in it with xyYColor_.Construct, freeing the block only when that throws. The pointer
 * overload then calls xyYColor_.Assign with the new object as target and its argument as source.
 */
using System;
using SPAM.CPP;
using System.Runtime.InteropServices;

namespace SPAM
{
    public unsafe partial class NETxyYColor : IDisposable
    {
        private unsafe xyYColor* _pxyYColor;

        public unsafe NETxyYColor(xyYColor* pUnmanagedxyYColor)
        {
            _pxyYColor = null;
            xyYColor* memory = (xyYColor*)NativeHeap.New(1240ul);
            // Left false by a throwing Construct, which makes the finally delete the block; on
            // success the field keeps it.
            bool constructed = false;
            try
            {
                _pxyYColor = memory != null ? xyYColor_.Construct(memory) : null;
                constructed = true;
            }
            finally
            {
                if (!constructed)
                {
                    NativeHeap.Delete(memory);
                }
            }
            xyYColor_.Assign(_pxyYColor, pUnmanagedxyYColor);
        }

        public unsafe NETxyYColor()
        {
            _pxyYColor = null;
            xyYColor* memory = (xyYColor*)NativeHeap.New(1240ul);
            bool constructed = false;
            try
            {
                _pxyYColor = memory != null ? xyYColor_.Construct(memory) : null;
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
        /// Hands out the owned pointer without giving up ownership.
        /// </summary>
        public unsafe xyYColor* getPointerToUnmanagedObject()
        {
            return _pxyYColor;
        }

        /// <summary>
        /// On true, calls ReleaseUnmanagedObject; on false, does nothing. The flag crosses as one
        /// byte.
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
            // No finalizer call follows explicit disposal.
            GC.SuppressFinalize(this);
        }
    }
}
