/*
 * Managed handle around a native AdvancedPeakFinding object that searches for peaks. Spectrum and
 * wavelength values are loaded per index through allocateBuffers and setBufferElements, or come
 * from a native object linked by the pointer-taking constructor. The query methods pass only
 * search parameters, never data, so they act on whatever the native object already holds. Index
 * queries return int and wavelength queries return double. Every query takes a minimum index gap
 * between peaks and a baseline, both passed through unchanged.
 */
using System;


namespace SPAM {
    public partial class CCoAdvancedPeakFinding : IDisposable
    {
        private unsafe AdvancedPeakFinding* _pAdvancedPeakFinding;

        public unsafe CCoAdvancedPeakFinding( AdvancedPeakFinding* pUnmanagedAdvancedPeakFinding )
        {
            // A throw from Make_AdvancedPeakFinding leaves constructed false, and the finally
            // block frees the block through Module1.delete. A null block from @new yields a null
            // field instead of an exception.
            AdvancedPeakFinding* memory = (AdvancedPeakFinding*)Module1.@new( 0x4B8 );
            bool constructed = false;
            try {
                _pAdvancedPeakFinding = (memory != null) ? Module1.Make_AdvancedPeakFinding( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
            // Skipped if the build threw. After it, the wrapper's object refers to the caller's
            // native object, whose pointer is not stored.
            Module1.AdvancedPeakFinding_MakeReference( _pAdvancedPeakFinding, pUnmanagedAdvancedPeakFinding ); 
        }

        public unsafe CCoAdvancedPeakFinding()
        {
            AdvancedPeakFinding* memory = (AdvancedPeakFinding*)Module1.@new( 0x4B8 );
            bool constructed = false;
            try {
                _pAdvancedPeakFinding = (memory != null) ? Module1.Make_AdvancedPeakFinding( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
        }

        public unsafe AdvancedPeakFinding* getPointerToUnmanagedObject()
        {
            return _pAdvancedPeakFinding;
        }

        public unsafe void allocateBuffers( int numberOfPixels )
        {
            Module1.AdvancedPeakFinding_AllocateBuffers( _pAdvancedPeakFinding, numberOfPixels );
            return;
        }

        /// <summary>
        /// Stores one spectrum value and its wavelength at the same index. The pairing by index is
        /// how the searches can relate the two.
        /// </summary>
        public unsafe void setBufferElements( int index, double spectrumPixel, double wavelengthPixel)
        {
            Module1.AdvancedPeakFinding_SetBufferElements( _pAdvancedPeakFinding, index, spectrumPixel, wavelengthPixel );
            return;
        }

        /// <summary>
        /// The target is a wavelength but the result is an index.
        /// getPeakWavelengthClosestToWavelength makes the same search and returns a wavelength
        /// instead.
        /// </summary>
        public unsafe int getPeakIndexClosestToWavelength( double targetWavelength, int minIndicesBetweenPeaks, double baseline )
        {
            return Module1.AdvancedPeakFinding_getPeakIndexClosestToWavelength( _pAdvancedPeakFinding, targetWavelength, minIndicesBetweenPeaks, baseline );
        }

        public unsafe int getPeakIndexClosestToIndex( int targetIndex, int minIndicesBetweenPeaks, double baseline )
        {
            return Module1.AdvancedPeakFinding_getPeakIndexClosestToIndex( _pAdvancedPeakFinding, targetIndex, minIndicesBetweenPeaks, baseline );
        }

        public unsafe double getPeakWavelengthClosestToWavelength( double targetWavelength, int minIndicesBetweenPeaks, double baseline )
        {
            return Module1.AdvancedPeakFinding_getPeakWavelengthClosestToWavelength( _pAdvancedPeakFinding, targetWavelength, minIndicesBetweenPeaks, baseline );
        }

        /// <summary>
        /// Walks forward from startingIndex; getPreviousPeakIndex walks backward with the same
        /// parameters. Both the start and the result are indices.
        /// </summary>
        public unsafe int getNextPeakIndex( int startingIndex, int minIndicesBetweenPeaks, double baseline )
        {
            return Module1.AdvancedPeakFinding_getNextPeakIndex( _pAdvancedPeakFinding, startingIndex, minIndicesBetweenPeaks, baseline );
        }

        public unsafe int getPreviousPeakIndex( int startingIndex, int minIndicesBetweenPeaks, double baseline )
        {
            return Module1.AdvancedPeakFinding_getPreviousPeakIndex( _pAdvancedPeakFinding, startingIndex, minIndicesBetweenPeaks, baseline );
        }

        /// <summary>
        /// The wavelength forms of the next/previous search take and return wavelengths and share
        /// the same gap and baseline parameters.
        /// </summary>
        public unsafe double getNextPeakWavelength( double startingWavelength, int minIndicesBetweenPeaks, double baseline )
        {
            return Module1.AdvancedPeakFinding_getNextPeakWavelength( _pAdvancedPeakFinding, startingWavelength, minIndicesBetweenPeaks, baseline );
        }

        public unsafe double getPreviousPeakWavelength( double startingWavelength, int minIndicesBetweenPeaks, double baseline )
        {
            return Module1.AdvancedPeakFinding_getPreviousPeakWavelength( _pAdvancedPeakFinding, startingWavelength, minIndicesBetweenPeaks, baseline );
        }

        public void Dispose( )
        {
            this.Dispose( true );
            GC.SuppressFinalize(this);
            return;
        }
    }
}
