/*
 * Managed handle around a native AdvancedPhotometrics object. Per-pixel wavelength, irradiance,
 * energy and V-curve values are loaded through allocateBuffers and setBufferElements. Results are
 * then requested by compute calls. The methods come in two forms. The _VB6 ones take a wavelength
 * range and a CCoIntegrationMethod, whose native pointer is extracted and passed along. The plain
 * ones take quantities named like outputs of other methods here, such as uWattPerCmSquared, uWatt,
 * joules and totalPhotons, so results can be chained by the caller. No arithmetic happens in
 * managed code; each method forwards its arguments to the matching Module1 function.
 */
using System;


namespace SPAM {
    public partial class CCoAdvancedPhotometrics : IDisposable
    {
        private unsafe AdvancedPhotometrics* _pAdvancedPhotometrics;

        public unsafe CCoAdvancedPhotometrics( AdvancedPhotometrics* pUnmanagedAdvancedPhotometrics )
        {
            // The build is the same as in the other wrappers: a block from Module1.@new,
            // Make_AdvancedPhotometrics in it, and Module1.delete in the finally block only when
            // that call throws. Both constructors use this size constant.
            AdvancedPhotometrics* memory = (AdvancedPhotometrics*)Module1.@new( 0x6A8 );
            bool constructed = false;
            try {
                _pAdvancedPhotometrics = (memory != null) ? Module1.Make_AdvancedPhotometrics( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
            // Links the new object to the caller's native object. This wrapper keeps only its own
            // pointer.
            Module1.AdvancedPhotometrics_MakeReference( _pAdvancedPhotometrics, pUnmanagedAdvancedPhotometrics ); 
        }

        public unsafe CCoAdvancedPhotometrics()
        {
            AdvancedPhotometrics* memory = (AdvancedPhotometrics*)Module1.@new( 0x6A8 );
            bool constructed = false;
            try {
                _pAdvancedPhotometrics = (memory != null) ? Module1.Make_AdvancedPhotometrics( memory ) : null;
                constructed = true;
            }
            finally {
                if (!constructed) {
                    Module1.delete( memory );
                }
            }
        }

        public unsafe AdvancedPhotometrics* getPointerToUnmanagedObject()
        {
            return _pAdvancedPhotometrics;
        }

        public unsafe void allocateBuffers( int numberOfPixels )
        {
            Module1.AdvancedPhotometrics_AllocateBuffers( _pAdvancedPhotometrics, numberOfPixels );
            return;
        }

        /// <summary>
        /// Loads five values for one index per call: the wavelength, two per-nanometer quantities
        /// and a V wavelength/value pair. The _VB6 computations read these buffers, not their
        /// arguments.
        /// </summary>
        public unsafe void setBufferElements( int index, double wavelengthPixel, double uWPerCmSquaredPerNmPixel, double energyWattsPerNanometerPixel, double V_wavelengthsPixel, double VPixel)
        {
            Module1.AdvancedPhotometrics_SetBufferElements( _pAdvancedPhotometrics, index, wavelengthPixel, uWPerCmSquaredPerNmPixel, energyWattsPerNanometerPixel, V_wavelengthsPixel, VPixel );
            return;
        }

        /// <summary>
        /// Takes only K_m; everything else comes from the loaded buffers.
        /// </summary>
        public unsafe double computeLuminousFluxLumen_VB6(double K_m)
        {
            return Module1.AdvancedPhotometrics_computeLuminousFluxLumen_VB6( _pAdvancedPhotometrics, K_m );
        }

        /// <summary>
        /// The plain overloads take lumens or candela computed earlier by the caller. The _VB6 twin
        /// recomputes from K_m and the buffers.
        /// </summary>
        public unsafe double computeLuminousIntensityCandela( double lumens, double steradians)
        {
            return Module1.AdvancedPhotometrics_computeLuminousIntensityCandela( _pAdvancedPhotometrics, lumens, steradians );
        }

        /// <summary>
        /// Same result kind as the overload above, but starting from K_m rather than a lumen value.
        /// </summary>
        public unsafe double computeLuminousIntensityCandela_VB6( double K_m, double steradians)
        {
            return Module1.AdvancedPhotometrics_computeLuminousIntensityCandela_VB6( _pAdvancedPhotometrics, K_m, steradians );
        }

        /// <summary>
        /// Two forms again: from an already computed lumen value, or from K_m and the buffers.
        /// </summary>
        public unsafe double computeIlluminanceLux( double lumens, double areaSquareMeters)
        {
            return Module1.AdvancedPhotometrics_computeIlluminanceLux( _pAdvancedPhotometrics, lumens, areaSquareMeters );
        }

        public unsafe double computeIlluminanceLux_VB6( double K_m, double areaSquareMeters)
        {
            return Module1.AdvancedPhotometrics_computeIlluminanceLux_VB6( _pAdvancedPhotometrics, K_m, areaSquareMeters );
        }

        /// <summary>
        /// The plain form takes candela; the _VB6 form derives it from K_m and steradians first.
        /// </summary>
        public unsafe double computeLuminanceCandelaPerSquareMeter( double candela, double areaSquareMeters)
        {
            return Module1.AdvancedPhotometrics_computeLuminanceCandelaPerSquareMeter( _pAdvancedPhotometrics, candela, areaSquareMeters );
        }

        public unsafe double computeLuminanceCandelaPerSquareMeter_VB6( double K_m, double steradians, double areaSquareMeters)
        {
            return Module1.AdvancedPhotometrics_computeLuminanceCandelaPerSquareMeter_VB6( _pAdvancedPhotometrics, K_m, steradians, areaSquareMeters );
        }

        /// <summary>
        /// The range bounds and the integration method's native pointer are forwarded.
        /// CCoIntegrationMethod's unmanaged object has to stay alive for the duration of the call.
        /// </summary>
        public unsafe double compute_uWattPerCmSquared_VB6( double startingWavelength, double endingWavelength, CCoIntegrationMethod method)
        {
            // The pointer is read in managed code, so a null method throws NullReferenceException
            // before any native call. The same holds for every method here that takes a
            // CCoIntegrationMethod.
            IntegrationMethod* pMethod = method.getPointerToUnmanagedObject();
            return Module1.AdvancedPhotometrics_compute_uWattPerCmSquared_VB6( _pAdvancedPhotometrics, startingWavelength, endingWavelength, pMethod );
        }

        public unsafe double compute_WattPerMSquared_VB6( double startingWavelengh, double endingWavelength, CCoIntegrationMethod method)
        {
            IntegrationMethod* pMethod = method.getPointerToUnmanagedObject();
            // The parameter spelled startingWavelengh is just a bound passed through; its name has
            // no effect on callers using positional arguments.
            return Module1.AdvancedPhotometrics_compute_WattPerMSquared_VB6( _pAdvancedPhotometrics, startingWavelengh, endingWavelength, pMethod );
        }

        /// <summary>
        /// The plain form multiplies in nothing itself; it forwards an irradiance value and an
        /// integration time. The _VB6 form below starts from the wavelength range instead.
        /// </summary>
        public unsafe double compute_uJoulesPerCmSquared( double uWattPerCmSquared, double integrationTimeSeconds)
        {
            return Module1.AdvancedPhotometrics_compute_uJoulesPerCmSquared( _pAdvancedPhotometrics, uWattPerCmSquared, integrationTimeSeconds );
        }

        public unsafe double compute_uJoulesPerCmSquared_VB6( double startingWavelength, double endingWavelength, CCoIntegrationMethod method, double integrationTimeSeconds)
        {
            IntegrationMethod* pMethod = method.getPointerToUnmanagedObject();
            return Module1.AdvancedPhotometrics_compute_uJoulesPerCmSquared_VB6( _pAdvancedPhotometrics, startingWavelength, endingWavelength, pMethod, integrationTimeSeconds );
        }

        /// <summary>
        /// Takes the same inputs as compute_uJoulesPerCmSquared and returns the result of a
        /// different native function.
        /// </summary>
        public unsafe double compute_JoulesPerMSquared( double uWattPerCmSquared, double integrationTimeSeconds)
        {
            return Module1.AdvancedPhotometrics_compute_JoulesPerMSquared( _pAdvancedPhotometrics, uWattPerCmSquared, integrationTimeSeconds );
        }

        /// <summary>
        /// Combines an irradiance value with a surface area in cm². Its output is the uWatt input
        /// taken by compute_uJoules and compute_dBm.
        /// </summary>
        public unsafe double compute_uWatt( double uWattPerCmSquared, double surfaceAreaCmSquared)
        {
            return Module1.AdvancedPhotometrics_compute_uWatt( _pAdvancedPhotometrics, uWattPerCmSquared, surfaceAreaCmSquared );
        }

        public unsafe double compute_uWatt_VB6( double startingWavelength, double endingWavelength, CCoIntegrationMethod method, double surfaceAreaCmSquared)
        {
            IntegrationMethod* pMethod = method.getPointerToUnmanagedObject();
            return Module1.AdvancedPhotometrics_compute_uWatt_VB6( _pAdvancedPhotometrics, startingWavelength, endingWavelength, pMethod, surfaceAreaCmSquared );
        }

        public unsafe double compute_Watt( double uWattPerCmSquared, double surfaceAreaCmSquared)
        {
            return Module1.AdvancedPhotometrics_compute_Watt( _pAdvancedPhotometrics, uWattPerCmSquared, surfaceAreaCmSquared );
        }

        /// <summary>
        /// Pairs with compute_Joules: both take uWatt and seconds and differ only in the native
        /// function called.
        /// </summary>
        public unsafe double compute_uJoules( double uWatt, double integrationTimeSeconds)
        {
            return Module1.AdvancedPhotometrics_compute_uJoules( _pAdvancedPhotometrics, uWatt, integrationTimeSeconds );
        }

        public unsafe double compute_uJoules_VB6( double startingWavelength, double endingWavelength, CCoIntegrationMethod method, double integrationTimeSeconds, double surfaceAreaCmSquared)
        {
            IntegrationMethod* pMethod = method.getPointerToUnmanagedObject();
            return Module1.AdvancedPhotometrics_compute_uJoules_VB6( _pAdvancedPhotometrics, startingWavelength, endingWavelength, pMethod, integrationTimeSeconds, surfaceAreaCmSquared );
        }

        public unsafe double compute_Joules( double uWatt, double integrationTimeSeconds)
        {
            return Module1.AdvancedPhotometrics_compute_Joules( _pAdvancedPhotometrics, uWatt, integrationTimeSeconds );
        }

        /// <summary>
        /// Takes a joules value, for example one from compute_Joules. The _VB6 form instead takes
        /// range, method, time and area.
        /// </summary>
        public unsafe double computeElectronVolts_eV( double joules)
        {
            return Module1.AdvancedPhotometrics_computeElectronVolts_eV( _pAdvancedPhotometrics, joules );
        }

        public unsafe double computeElectronVolts_eV_VB6( double startingWavelength, double endingWavelength, CCoIntegrationMethod method, double integrationTimeSeconds, double surfaceAreaCmSquared)
        {
            IntegrationMethod* pMethod = method.getPointerToUnmanagedObject();
            return Module1.AdvancedPhotometrics_computeElectronVolts_eV_VB6( _pAdvancedPhotometrics, startingWavelength, endingWavelength, pMethod, integrationTimeSeconds, surfaceAreaCmSquared );
        }

        /// <summary>
        /// Takes uWatt and an area. The _VB6 form replaces uWatt with a wavelength range and
        /// integration method.
        /// </summary>
        public unsafe double compute_dBm( double uWatt, double surfaceAreaCmSquared)
        {
            return Module1.AdvancedPhotometrics_compute_dBm( _pAdvancedPhotometrics, uWatt, surfaceAreaCmSquared );
        }

        public unsafe double compute_dBm_VB6( double startingWavelength, double endingWavelength, CCoIntegrationMethod method, double surfaceAreaCmSquared)
        {
            IntegrationMethod* pMethod = method.getPointerToUnmanagedObject();
            return Module1.AdvancedPhotometrics_compute_dBm_VB6( _pAdvancedPhotometrics, startingWavelength, endingWavelength, pMethod, surfaceAreaCmSquared );
        }

        /// <summary>
        /// Produces the photon rate that computeTotalPhotons takes as its first argument.
        /// </summary>
        public unsafe double computePhotonsPerCmSquaredPerSecond_VB6( double startingWavelength, double endingWavelength, CCoIntegrationMethod method)
        {
            IntegrationMethod* pMethod = method.getPointerToUnmanagedObject();
            return Module1.AdvancedPhotometrics_computePhotonsPerCmSquaredPerSecond_VB6( _pAdvancedPhotometrics, startingWavelength, endingWavelength, pMethod );
        }

        /// <summary>
        /// Scales a per-cm²-per-second photon count by the given time and area in native code.
        /// </summary>
        public unsafe double computeTotalPhotons( double photonsPerCmSquaredPerSecond, double integrationTimeSeconds, double surfaceAreaCmSquared)
        {
            return Module1.AdvancedPhotometrics_computeTotalPhotons( _pAdvancedPhotometrics, photonsPerCmSquaredPerSecond, integrationTimeSeconds, surfaceAreaCmSquared );
        }

        public unsafe double computeTotalPhotons_VB6( double startingWavelength, double endingWavelength, CCoIntegrationMethod method, double integrationTimeSeconds, double surfaceAreaCmSquared)
        {
            IntegrationMethod* pMethod = method.getPointerToUnmanagedObject();
            return Module1.AdvancedPhotometrics_computeTotalPhotons_VB6( _pAdvancedPhotometrics, startingWavelength, endingWavelength, pMethod, integrationTimeSeconds, surfaceAreaCmSquared );
        }

        /// <summary>
        /// Takes a totalPhotons value, such as the output of computeTotalPhotons.
        /// </summary>
        public unsafe double computeMolesOfPhotons( double totalPhotons)
        {
            return Module1.AdvancedPhotometrics_computeMolesOfPhotons( _pAdvancedPhotometrics, totalPhotons );
        }

        public unsafe double computeMolesOfPhotons_VB6( double startingWavelength, double endingWavelength, CCoIntegrationMethod method, double integrationTimeSeconds, double surfaceAreaCmSquared)
        {
            IntegrationMethod* pMethod = method.getPointerToUnmanagedObject();
            return Module1.AdvancedPhotometrics_computeMolesOfPhotons_VB6( _pAdvancedPhotometrics, startingWavelength, endingWavelength, pMethod, integrationTimeSeconds, surfaceAreaCmSquared );
        }

        /// <summary>
        /// This overload passes no wavelength bounds, unlike the one below. It calls a different
        /// native overload, so which range applies is decided there.
        /// </summary>
        public unsafe double computePARmicromoles_VB6( CCoIntegrationMethod method, double integrationTimeSeconds, double surfaceAreaCmSquared)
        {
            IntegrationMethod* pMethod = method.getPointerToUnmanagedObject();
            return Module1.AdvancedPhotometrics_computePARmicromoles_VB6( _pAdvancedPhotometrics, pMethod, integrationTimeSeconds, surfaceAreaCmSquared );
        }

        /// <summary>
        /// Same name and result kind as the previous overload, with explicit start and end
        /// wavelengths added.
        /// </summary>
        public unsafe double computePARmicromoles_VB6( double startWavelength, double endWavelength, CCoIntegrationMethod method, double integrationTimeSeconds, double surfaceAreaCmSquared)
        {
            IntegrationMethod* pMethod = method.getPointerToUnmanagedObject();
            return Module1.AdvancedPhotometrics_computePARmicromoles_VB6( _pAdvancedPhotometrics, startWavelength, endWavelength, pMethod, integrationTimeSeconds, surfaceAreaCmSquared );
        }

        /// <summary>
        /// Per-area-per-time form of the PAR calculation. It likewise has one overload without
        /// bounds and one with them.
        /// </summary>
        public unsafe double computePARmicromolesPerMeterSquaredPerSeconds_VB6( CCoIntegrationMethod method, double integrationTimeSeconds, double surfaceAreaCmSquared)
        {
            IntegrationMethod* pMethod = method.getPointerToUnmanagedObject();
            return Module1.AdvancedPhotometrics_computePARmicromolesPerMeterSquaredPerSeconds_VB6( _pAdvancedPhotometrics, pMethod, integrationTimeSeconds, surfaceAreaCmSquared );
        }

        public unsafe double computePARmicromolesPerMeterSquaredPerSeconds_VB6( double startWavelength, double endWavelength, CCoIntegrationMethod method, double integrationTimeSeconds, double surfaceAreaCmSquared)
        {
            IntegrationMethod* pMethod = method.getPointerToUnmanagedObject();
            return Module1.AdvancedPhotometrics_computePARmicromolesPerMeterSquaredPerSeconds_VB6( _pAdvancedPhotometrics, startWavelength, endWavelength, pMethod, integrationTimeSeconds, surfaceAreaCmSquared );
        }

        /// <summary>
        /// Calls the Dispose(bool) overload with true, then stops the finalizer from running for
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
