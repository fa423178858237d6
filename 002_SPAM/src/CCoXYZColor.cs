/*
 * Managed handle around a native XYZColor object. It reads X, Y, Z and the lower-case values
 * through Module1. It compares against another XYZ wrapper and can be linked through makeReference
 * to a native CIEColor. Construction and disposal follow the same pattern as CCoCIEColor, with
 * Dispose(bool) destroying the native object only on an explicit Dispose.
 */
using System;

using System.Runtime.InteropServices;

namespace SPAM {
    public partial class CCoXYZColor : IDisposable
    {
        private unsafe XYZColor* _pXYZColor;

        public unsafe CCoXYZColor( XYZColor* pUnmanagedXYZColor )
        {
            // Module1.@new supplies the memory and Make_XYZColor builds the object in it. A throw
            // leaves constructed false, so the finally block frees the memory.
            XYZColor* memory = (XYZColor*)Module1.@new( 0x4B8 );
            bool constructed = false;
            try {
                _pXYZColor = (memory != null) ? Module1.Make_XYZColor( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
            // XYZColor_MakeReference is called with an XYZColor pointer here and with a CIEColor
            // pointer in makeReference below.
            Module1.XYZColor_MakeReference( _pXYZColor, pUnmanagedXYZColor ); 
        }

        public unsafe CCoXYZColor()
        {
            XYZColor* memory = (XYZColor*)Module1.@new( 0x4B8 );
            bool constructed = false;
            try {
                _pXYZColor = (memory != null) ? Module1.Make_XYZColor( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
        }

        public unsafe XYZColor* getPointerToUnmanagedObject()
        {
            return _pXYZColor;
        }

        public unsafe double getX()
        {
            return Module1.XYZColor_GetX( _pXYZColor );
        }

        public unsafe double getY()
        {
            return Module1.XYZColor_GetY( _pXYZColor );
        }

        public unsafe double getZ()
        {
            return Module1.XYZColor_GetZ( _pXYZColor );
        }

        /// <summary>
        /// Reads the other instance's private field directly, which C# allows within the same
        /// class. A null argument throws NullReferenceException before the native call.
        /// </summary>
        public unsafe double getColorDifference(CCoXYZColor that)
        {
            XYZColor* pThat = that._pXYZColor;
            return Module1.XYZColor_GetColorDifference( _pXYZColor, pThat );
        }

        public unsafe double getLittleX() {
            return Module1.XYZColor_GetLittleX(_pXYZColor);
        }

        public unsafe double getLittleY() {
            return Module1.XYZColor_GetLittleY(_pXYZColor);
        }

        public unsafe double getLittleZ() {
            return Module1.XYZColor_GetLittleZ(_pXYZColor);
        }

        /// <summary>
        /// Replaces the link with one to the given CIEColor's native object. The CCoCIEColor must
        /// not be disposed while this wrapper still reads through it.
        /// </summary>
        public unsafe void makeReference(CCoCIEColor that)
        {
            Module1.XYZColor_MakeReference( _pXYZColor, that.getPointerToUnmanagedObject() );
        }

        /// <summary>
        /// With disposing true, it calls XYZColor_destroyUnmanagedObject. With false, nothing is
        /// released here.
        /// </summary>
        protected virtual void Dispose( [MarshalAs( UnmanagedType.U1 )] bool disposing )
        {
            if (disposing) {
                XYZColor_destroyUnmanagedObject();
            }
            return;
        }

        /// <summary>
        /// Passes true so that the native object is destroyed, then suppresses finalization for
        /// this instance.
        /// </summary>
        public void Dispose( )
        {
            this.Dispose( true );
            GC.SuppressFinalize(this);
            return;
        }
    }
}
