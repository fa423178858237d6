/*
 * Managed handle around a native AdvancedKubelkaMonk object. It follows the same build pattern as
 * the other wrappers: a block from Module1.@new, construction by Make_AdvancedKubelkaMonk, and an
 * optional link to an existing native object. The only per-pixel input is one reflection value per
 * index, written after allocateBuffers has been given the pixel count.
 */
using System;


namespace SPAM {
    public partial class CCoAdvancedKubelkaMonk : IDisposable
    {
        private unsafe AdvancedKubelkaMonk* _pAdvancedKubelkaMonk;

        public unsafe CCoAdvancedKubelkaMonk( AdvancedKubelkaMonk* pUnmanagedAdvancedKubelkaMonk )
        {
            // This class uses a different size constant from the other wrappers, and both
            // constructors must keep it. A throw from Make_AdvancedKubelkaMonk leaves constructed
            // false, so the finally block deletes the block.
            AdvancedKubelkaMonk* memory = (AdvancedKubelkaMonk*)Module1.@new( 0x438 );
            bool constructed = false;
            try {
                _pAdvancedKubelkaMonk = (memory != null) ? Module1.Make_AdvancedKubelkaMonk( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
            // Ties the freshly built object to the caller's native object. The caller's pointer
            // itself is not kept in any field.
            Module1.AdvancedKubelkaMonk_MakeReference( _pAdvancedKubelkaMonk, pUnmanagedAdvancedKubelkaMonk ); 
        }

        public unsafe CCoAdvancedKubelkaMonk()
        {
            AdvancedKubelkaMonk* memory = (AdvancedKubelkaMonk*)Module1.@new( 0x438 );
            bool constructed = false;
            try {
                _pAdvancedKubelkaMonk = (memory != null) ? Module1.Make_AdvancedKubelkaMonk( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
        }

        public unsafe AdvancedKubelkaMonk* getPointerToUnmanagedObject()
        {
            return _pAdvancedKubelkaMonk;
        }

        public unsafe void allocateBuffers( int numberOfPixels )
        {
            Module1.AdvancedKubelkaMonk_AllocateBuffers( _pAdvancedKubelkaMonk, numberOfPixels );
            return;
        }

        /// <summary>
        /// Forwards a single value per call. Loading N pixels takes N calls after allocateBuffers.
        /// </summary>
        public unsafe void setBufferElements( int index, double reflectionPixel)
        {
            Module1.AdvancedKubelkaMonk_SetBufferElements( _pAdvancedKubelkaMonk, index, reflectionPixel );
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
