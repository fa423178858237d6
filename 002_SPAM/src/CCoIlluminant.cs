/*
 * Managed handle around a native Illuminant object. The only query is isFromRALTARA. The object is
 * built through Module1, optionally linked to an existing native Illuminant, and destroyed by
 * Dispose(bool) when Dispose is called.
 */
using System;

using System.Runtime.InteropServices;

namespace SPAM {
    public partial class CCoIlluminant : IDisposable
    {
        private unsafe Illuminant* _pIlluminant;

        public unsafe CCoIlluminant( Illuminant* pUnmanagedIlluminant )
        {
            // The size is written in decimal here, unlike the hex constants in the other wrappers,
            // and both constructors use it. If Make_Illuminant throws, the finally block deletes
            // the block.
            Illuminant* memory = (Illuminant*)Module1.@new( 1120 );
            bool constructed = false;
            try {
                _pIlluminant = (memory != null) ? Module1.Make_Illuminant( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
            // Skipped when the build threw. It links to the caller's object without keeping the
            // caller's pointer.
            Module1.Illuminant_MakeReference( _pIlluminant, pUnmanagedIlluminant ); 
        }

        public unsafe CCoIlluminant()
        {
            Illuminant* memory = (Illuminant*)Module1.@new( 1120 );
            bool constructed = false;
            try {
                _pIlluminant = (memory != null) ? Module1.Make_Illuminant( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
        }

        public unsafe Illuminant* getPointerToUnmanagedObject()
        {
            return _pIlluminant;
        }

        /// <summary>
        /// Returns the native short value as is, without converting it to bool.
        /// </summary>
        public unsafe short isFromRALTARA()
        {
            return Module1.Illuminant_IsFromRALTARA( _pIlluminant );
        }

        /// <summary>
        /// Only the disposing path destroys the native object. When disposing is false, the method
        /// returns without releasing anything.
        /// </summary>
        protected virtual void Dispose( [MarshalAs( UnmanagedType.U1 )] bool disposing )
        {
            if (disposing) {
                Illuminant_destroyUnmanagedObject();
            }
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
