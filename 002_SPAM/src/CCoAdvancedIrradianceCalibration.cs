/*
 * Managed handle around a native AdvancedIrradianceCalibration object. Both constructors create
 * the native object in memory from Module1.@new. The pointer-taking constructor then links it to a
 * caller-supplied native object through MakeReference. Calibration data is loaded by calling
 * allocateBuffers with a pixel count, then setBufferElements for each index with four values.
 * Dispose passes true to the Dispose(bool) overload and suppresses finalization.
 */
using System;


namespace SPAM {
    public partial class CCoAdvancedIrradianceCalibration : IDisposable
    {
        private unsafe AdvancedIrradianceCalibration* _pAdvancedIrradianceCalibration;

        public unsafe CCoAdvancedIrradianceCalibration( AdvancedIrradianceCalibration* pUnmanagedAdvancedIrradianceCalibration )
        {
            // The try/finally returns the block to Module1.delete only when
            // Make_AdvancedIrradianceCalibration throws. After success the object owns the block.
            // Both constructors use the same size constant.
            AdvancedIrradianceCalibration* memory = (AdvancedIrradianceCalibration*)Module1.@new( 0x458 );
            bool constructed = false;
            try {
                _pAdvancedIrradianceCalibration = (memory != null) ? Module1.Make_AdvancedIrradianceCalibration( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
            // Reached only after a successful build. If @new returned null, the field is null when
            // it is passed here.
            Module1.AdvancedIrradianceCalibration_MakeReference( _pAdvancedIrradianceCalibration, pUnmanagedAdvancedIrradianceCalibration ); 
        }

        public unsafe CCoAdvancedIrradianceCalibration()
        {
            AdvancedIrradianceCalibration* memory = (AdvancedIrradianceCalibration*)Module1.@new( 0x458 );
            bool constructed = false;
            try {
                _pAdvancedIrradianceCalibration = (memory != null) ? Module1.Make_AdvancedIrradianceCalibration( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
        }

        public unsafe AdvancedIrradianceCalibration* getPointerToUnmanagedObject()
        {
            return _pAdvancedIrradianceCalibration;
        }

        public unsafe void allocateBuffers( int numberOfPixels )
        {
            Module1.AdvancedIrradianceCalibration_AllocateBuffers( _pAdvancedIrradianceCalibration, numberOfPixels );
            return;
        }

        /// <summary>
        /// Writes four per-pixel values for one index in a single native call. Nothing in the
        /// wrapper compares index with the count given to allocateBuffers.
        /// </summary>
        public unsafe void setBufferElements( int index, double darkPixel, double lightPixel, double wavelengthPixel, double interpolatedLampCalibrationPixel)
        {
            Module1.AdvancedIrradianceCalibration_SetBufferElements( _pAdvancedIrradianceCalibration, index, darkPixel, lightPixel, wavelengthPixel, interpolatedLampCalibrationPixel );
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
