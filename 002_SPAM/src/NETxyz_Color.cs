/*
 * Wraps a native xyz_Color. Construction allocates a fixed-size NativeHeap block, builds the
 * object with xyz_Color_.Construct and frees the block if that throws. The pointer overload then
 * applies xyz_Color_.Assign from its argument. The three getters forward the owned pointer to
 * xyz_Color_ functions and return their doubles.
 */
using System;
using SPAM.CPP;
using System.Runtime.InteropServices;

namespace SPAM
{
    public unsafe partial class NETxyz_Color : IDisposable
    {
        /// <summary>
        /// The owned object, or null if NativeHeap.New returned null; the argument pointer is not
        /// kept.
        /// </summary>
        private unsafe xyz_Color* _pxyz_Color;

        public unsafe NETxyz_Color(xyz_Color* pUnmanagedxyz_Color)
        {
            _pxyz_Color = null;
            xyz_Color* memory = (xyz_Color*)NativeHeap.New(1104ul);
            bool constructed = false;
            try
            {
                _pxyz_Color = memory != null ? xyz_Color_.Construct(memory) : null;
                constructed = true;
            }
            finally
            {
                if (!constructed)
                {
                    NativeHeap.Delete(memory);
                }
            }
            xyz_Color_.Assign(_pxyz_Color, pUnmanagedxyz_Color);
        }

        public unsafe NETxyz_Color()
        {
            _pxyz_Color = null;
            xyz_Color* memory = (xyz_Color*)NativeHeap.New(1104ul);
            bool constructed = false;
            try
            {
                _pxyz_Color = memory != null ? xyz_Color_.Construct(memory) : null;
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

        public unsafe xyz_Color* getPointerToUnmanagedObject()
        {
            return _pxyz_Color;
        }

        /// <summary>
        /// Like get_y and get_z, this passes the wrapper's own pointer, so it reads the instance it
        /// constructed.
        /// </summary>
        public unsafe double get_x()
        {
            return xyz_Color_.get_x(_pxyz_Color);
        }
        public unsafe double get_y()
        {
            return xyz_Color_.get_y(_pxyz_Color);
        }
        public unsafe double get_z()
        {
            return xyz_Color_.get_z(_pxyz_Color);
        }

        /// <summary>
        /// ReleaseUnmanagedObject runs only for disposing equal to true, which Dispose() always
        /// passes.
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
            // The runtime will not finalize this object once it is disposed.
            GC.SuppressFinalize(this);
        }
    }
}
