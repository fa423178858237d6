/*
 * Managed handle around a native AdvancedColor object. Either constructor builds a new native
 * object through Module1; the pointer-taking one then links it to an existing native object.
 * Per-pixel data goes in through allocateBuffers with a count, then setBufferElements once per
 * index. getPointerToUnmanagedObject lets other wrappers hand the native object to Module1.
 * Dispose routes through the Dispose(bool) overload and then suppresses finalization.
 */
using System;


namespace SPAM {
    public partial class CCoAdvancedColor : IDisposable
    {
        private unsafe AdvancedColor* _pAdvancedColor;

        public unsafe CCoAdvancedColor( AdvancedColor* pUnmanagedAdvancedColor )
        {
            // Module1.@new supplies the block and Make_AdvancedColor builds the object in it. If
            // that call throws, constructed stays false and the finally block hands the block to
            // Module1.delete. A null block leaves the field null.
            AdvancedColor* memory = (AdvancedColor*)Module1.@new( 0x458 );
            bool constructed = false;
            try {
                _pAdvancedColor = (memory != null) ? Module1.Make_AdvancedColor( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
            // Runs only when construction did not throw. The caller's pointer is never stored;
            // MakeReference is the only tie to it.
            Module1.AdvancedColor_MakeReference( _pAdvancedColor, pUnmanagedAdvancedColor ); 
        }

        public unsafe CCoAdvancedColor()
        {
            AdvancedColor* memory = (AdvancedColor*)Module1.@new( 0x458 );
            bool constructed = false;
            try {
                _pAdvancedColor = (memory != null) ? Module1.Make_AdvancedColor( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
        }

        public unsafe AdvancedColor* getPointerToUnmanagedObject()
        {
            return _pAdvancedColor;
        }

        public unsafe void allocateBuffers( int numberOfPixels )
        {
            Module1.AdvancedColor_AllocateBuffers( _pAdvancedColor, numberOfPixels );
            return;
        }

        public unsafe void setBufferElements( int index, double energyWavelengthPixel, double energySpectrumPixel)
        {
            // The wrapper checks nothing here, so any range check on index rests with the native
            // routine.
            Module1.AdvancedColor_SetBufferElements( _pAdvancedColor, index, energyWavelengthPixel, energySpectrumPixel );
            return;
        }

        public void Dispose( )
        {
            this.Dispose( true );
            GC.SuppressFinalize(this);
            return;
        }
    }
}
