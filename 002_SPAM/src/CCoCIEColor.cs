/*
 * Managed handle around a native CIEColor object that reports reference and sample X, Y, Z values,
 * lower-case coordinates and a color difference. Each getter is one Module1 call per read, with no
 * caching. The color difference takes an XYZ wrapper and passes its native pointer. Unlike the
 * wrappers without one, this class has its own Dispose(bool), which destroys the native object
 * only on an explicit Dispose.
 */
using System;

using System.Runtime.InteropServices;

namespace SPAM {
    public partial class CCoCIEColor : IDisposable
    {
        private unsafe CIEColor* _pCIEColor;

        public unsafe CCoCIEColor( CIEColor* pUnmanagedCIEColor )
        {
            // A throw from Make_CIEColor leaves constructed false, and the finally block returns
            // the block through Module1.delete. A null block leaves the field null.
            CIEColor* memory = (CIEColor*)Module1.@new( 0x568 );
            bool constructed = false;
            try {
                _pCIEColor = (memory != null) ? Module1.Make_CIEColor( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
            // Links the newly built object to the caller's native object. Only the wrapper's own
            // pointer is kept.
            Module1.CIEColor_MakeReference( _pCIEColor, pUnmanagedCIEColor ); 
        }

        public unsafe CCoCIEColor()
        {
            CIEColor* memory = (CIEColor*)Module1.@new( 0x568 );
            bool constructed = false;
            try {
                _pCIEColor = (memory != null) ? Module1.Make_CIEColor( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
        }

        public unsafe CIEColor* getPointerToUnmanagedObject()
        {
            return _pCIEColor;
        }

        /// <summary>
        /// The three reference getters sit apart from getX/getY/getZ below, which read the sample's
        /// own values.
        /// </summary>
        public unsafe double getXReference()
        {
            return Module1.getCIEColorXReference( _pCIEColor );
        }

        public unsafe double getYReference()
        {
            return Module1.getCIEColorYReference( _pCIEColor );
        }

        public unsafe double getZReference()
        {
            return Module1.getCIEColorZReference( _pCIEColor );
        }

        public unsafe double getX()
        {
            return Module1.getCIEColorX( _pCIEColor );
        }

        public unsafe double getY()
        {
            return Module1.getCIEColorY( _pCIEColor );
        }

        public unsafe double getZ()
        {
            return Module1.getCIEColorZ( _pCIEColor );
        }

        /// <summary>
        /// Uses the other wrapper's public getter for its pointer. A null argument throws
        /// NullReferenceException before the native call.
        /// </summary>
        public unsafe double getColorDifference(CCoXYZColor that)
        {
            XYZColor* pThat = that.getPointerToUnmanagedObject();
            return Module1.getCIEColorColorDifference( _pCIEColor, pThat );
        }

        /// <summary>
        /// getLittleX, getLittleY and getLittleZ read the lower-case values, separate from the
        /// upper-case X, Y and Z.
        /// </summary>
        public unsafe double getLittleX() {
            return Module1.getCIEColorLittleX(_pCIEColor);
        }

        public unsafe double getLittleY() {
            return Module1.getCIEColorLittleY(_pCIEColor);
        }

        public unsafe double getLittleZ() {
            return Module1.getCIEColorLittleZ(_pCIEColor);
        }

        /// <summary>
        /// Destroys the native object only when disposing is true. A call with false returns
        /// without touching it, and Dispose() always passes true.
        /// </summary>
        protected virtual void Dispose( [MarshalAs( UnmanagedType.U1 )] bool disposing )
        {
            if (disposing) {
                CIEColor_destroyUnmanagedObject();
            }
            return;
        }

        /// <summary>
        /// SuppressFinalize follows the destroy call, so the finalizer does not run again on an
        /// already released object.
        /// </summary>
        public void Dispose( )
        {
            this.Dispose( true );
            GC.SuppressFinalize(this);
            return;
        }
    }
}
