/*
 * Managed handle around a native CIE1960uv object holding u and v values. The values are only read
 * back through Module1 getters, not computed in managed code. As with the other wrappers,
 * construction builds a native object, and the pointer-taking constructor links it to an existing
 * one.
 */
using System;


namespace SPAM {
    public partial class CCoCIE1960uv : IDisposable
    {
        private unsafe CIE1960uv* _pCIE1960uv;

        public unsafe CCoCIE1960uv( CIE1960uv* pUnmanagedCIE1960uv )
        {
            // Make_CIE1960uv builds the object in memory from Module1.@new. On a throw, the
            // finally block frees that memory because constructed never became true.
            CIE1960uv* memory = (CIE1960uv*)Module1.@new( 0x440 );
            bool constructed = false;
            try {
                _pCIE1960uv = (memory != null) ? Module1.Make_CIE1960uv( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
            // Runs only after a successful build and leaves this wrapper reading through the link
            // to the caller's object.
            Module1.CIE1960uv_MakeReference( _pCIE1960uv, pUnmanagedCIE1960uv ); 
        }

        public unsafe CCoCIE1960uv()
        {
            CIE1960uv* memory = (CIE1960uv*)Module1.@new( 0x440 );
            bool constructed = false;
            try {
                _pCIE1960uv = (memory != null) ? Module1.Make_CIE1960uv( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
        }

        public unsafe CIE1960uv* getPointerToUnmanagedObject()
        {
            return _pCIE1960uv;
        }

        /// <summary>
        /// get_u and get_v each make one native call per read, so no value is cached here.
        /// </summary>
        public unsafe double get_u()
        {
            return Module1.CIE1960uv_get_u( _pCIE1960uv );
        }

        public unsafe double get_v()
        {
            return Module1.CIE1960uv_get_v( _pCIE1960uv );
        }

        public void Dispose( )
        {
            this.Dispose( true );
            GC.SuppressFinalize(this);
            return;
        }
    }
}
