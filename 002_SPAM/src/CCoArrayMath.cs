/*
 * Managed handle around a native ArrayMath object that exposes no operations of its own in this
 * part of the class. Its constructors build the native object, optionally linking it to an
 * existing one. getPointerToUnmanagedObject hands that pointer to other code. Dispose forwards to
 * Dispose(bool) and suppresses finalization.
 */
using System;


namespace SPAM {
    public partial class CCoArrayMath : IDisposable
    {
        private unsafe ArrayMath* _pArrayMath;

        public unsafe CCoArrayMath( ArrayMath* pUnmanagedArrayMath )
        {
            // If Make_ArrayMath throws, constructed is still false and the finally block deletes
            // the block from @new. A null block leaves _pArrayMath null.
            ArrayMath* memory = (ArrayMath*)Module1.@new( 0x468 );
            bool constructed = false;
            try {
                _pArrayMath = (memory != null) ? Module1.Make_ArrayMath( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
            // Skipped when the build threw. It joins this wrapper's object to the caller's native
            // object without storing the caller's pointer.
            Module1.ArrayMath_MakeReference( _pArrayMath, pUnmanagedArrayMath ); 
        }

        public unsafe CCoArrayMath()
        {
            ArrayMath* memory = (ArrayMath*)Module1.@new( 0x468 );
            bool constructed = false;
            try {
                _pArrayMath = (memory != null) ? Module1.Make_ArrayMath( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
        }

        /// <summary>
        /// Returns the wrapper's own native object, not the one passed to the constructor. It stays
        /// valid only until disposal.
        /// </summary>
        public unsafe ArrayMath* getPointerToUnmanagedObject()
        {
            return _pArrayMath;
        }

        public void Dispose( )
        {
            this.Dispose( true );
            GC.SuppressFinalize(this);
            return;
        }
    }
}
