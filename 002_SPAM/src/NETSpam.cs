/*
 * Wraps a set of native objects, one wrapper class per native type, so managed code can create
 * them, call them and dispose them. Each wrapper gets a fixed-size block from NativeHeap,
 * constructs the native object in place and keeps only the resulting pointer. Every public method
 * then forwards its arguments to that object, either as a member call through the pointer or as a
 * static call that takes the pointer as its first argument. Wrappers hand raw pointers to one
 * another: photometrics methods and the constant file writer pass the pointers of their
 * NETIntegrationMethod, NETCIEIlluminant and NETCIEObserver arguments into native calls.
 * Buffer-based types expose allocateBuffers with a pixel count and a per-index setBufferElements,
 * and nothing here enforces the order in which they are called.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class NETAdvancedPeakFinding : IDisposable
	{
		/// <summary>
		/// Native object owned by this wrapper. Either constructor sets it once from
		/// createUnmanagedObject, and this class never reassigns it. It is null if the native
		/// allocation returned null.
		/// </summary>
		private unsafe AdvancedPeakFinding* _pAdvancedPeakFinding;

		/// <summary>
		/// Builds a new native object of its own, then calls assign with that object first and the
		/// given pointer second. The field keeps the new object, not the argument, so this wrapper
		/// does not hold the caller's pointer after construction.
		/// </summary>
		public unsafe NETAdvancedPeakFinding(AdvancedPeakFinding* pUnmanagedAdvancedPeakFinding)
		{
			this._pAdvancedPeakFinding = createUnmanagedObject();
			AdvancedPeakFinding.assign(this._pAdvancedPeakFinding, pUnmanagedAdvancedPeakFinding);
		}

		/// <summary>
		/// The native object is left in whatever state AdvancedPeakFinding.construct produces. No
		/// buffers have been requested through this wrapper yet.
		/// </summary>
		public unsafe NETAdvancedPeakFinding()
		{
			this._pAdvancedPeakFinding = createUnmanagedObject();
		}

		/// <summary>
		/// Allocates and constructs in two steps so that a failure in either step leaves no block
		/// behind. A null block is returned as null without calling construct. If construct throws,
		/// the block is freed before the exception is rethrown. On success the pointer returned is
		/// whatever construct returns.
		/// </summary>
		private static unsafe AdvancedPeakFinding* createUnmanagedObject()
		{
			// The byte count is fixed per class (1208 here) and is the only size handed to the
			// native heap for this type. The cast to AdvancedPeakFinding* relies on that block
			// being big enough.
			AdvancedPeakFinding* memory = (AdvancedPeakFinding*)NativeHeap.allocate(1208UL);
			// On a null block construct is skipped. The constructors store the null, and later
			// forwarding calls pass it on unchanged.
			if (memory == null)
			{
				return null;
			}
			// The bare throw rethrows the original exception with its stack trace to the
			// constructor's caller, after NativeHeap.free has released the block.
			try
			{
				return AdvancedPeakFinding.construct(memory);
			}
			catch
			{
				NativeHeap.free(memory);
				throw;
			}
		}

		/// <summary>
		/// Returns the held pointer itself, not a copy of the object. Other wrappers in this file
		/// call this to pass the object into their own native calls. The pointer stays with this
		/// wrapper.
		/// </summary>
		public unsafe AdvancedPeakFinding* getPointerToUnmanagedObject()
		{
			return this._pAdvancedPeakFinding;
		}

		/// <summary>
		/// Forwards the pixel count unchanged. No check for zero or negative counts is made here.
		/// </summary>
		public unsafe void allocateBuffers(int numberOfPixels)
		{
			AdvancedPeakFinding.allocateBuffers(this._pAdvancedPeakFinding, numberOfPixels);
		}

		/// <summary>
		/// Writes one spectrum value and its matching wavelength at position index, so both values
		/// for a pixel are always set in one call. The index is passed on with no range check here.
		/// </summary>
		public unsafe void setBufferElements(int index, double spectrumPixel, double wavelengthPixel)
		{
			AdvancedPeakFinding.setBufferElements(this._pAdvancedPeakFinding, index, spectrumPixel, wavelengthPixel);
		}

		/// <summary>
		/// Every peak search below takes the same minIndicesBetweenPeaks and baseline pair. This
		/// one takes the target as a wavelength and returns an int index. The next one takes and
		/// returns indices, and the one after returns a wavelength as a double.
		/// </summary>
		public unsafe int getPeakIndexClosestToWavelength(double targetWavelength, int minIndicesBetweenPeaks, double baseline)
		{
			return AdvancedPeakFinding.getPeakIndexClosestToWavelength(this._pAdvancedPeakFinding, targetWavelength, minIndicesBetweenPeaks, baseline);
		}

		public unsafe int getPeakIndexClosestToIndex(int targetIndex, int minIndicesBetweenPeaks, double baseline)
		{
			return AdvancedPeakFinding.getPeakIndexClosestToIndex(this._pAdvancedPeakFinding, targetIndex, minIndicesBetweenPeaks, baseline);
		}

		public unsafe double getPeakWavelengthClosestToWavelength(double targetWavelength, int minIndicesBetweenPeaks, double baseline)
		{
			return AdvancedPeakFinding.getPeakWavelengthClosestToWavelength(this._pAdvancedPeakFinding, targetWavelength, minIndicesBetweenPeaks, baseline);
		}

		/// <summary>
		/// Next and previous searches start from a given position and return the native result
		/// unchanged. The Index forms work in pixel indices; the Wavelength forms further down take
		/// and return wavelengths as doubles.
		/// </summary>
		public unsafe int getNextPeakIndex(int startingIndex, int minIndicesBetweenPeaks, double baseline)
		{
			return AdvancedPeakFinding.getNextPeakIndex(this._pAdvancedPeakFinding, startingIndex, minIndicesBetweenPeaks, baseline);
		}

		public unsafe int getPreviousPeakIndex(int startingIndex, int minIndicesBetweenPeaks, double baseline)
		{
			return AdvancedPeakFinding.getPreviousPeakIndex(this._pAdvancedPeakFinding, startingIndex, minIndicesBetweenPeaks, baseline);
		}

		public unsafe double getNextPeakWavelength(double startingWavelength, int minIndicesBetweenPeaks, double baseline)
		{
			return AdvancedPeakFinding.getNextPeakWavelength(this._pAdvancedPeakFinding, startingWavelength, minIndicesBetweenPeaks, baseline);
		}

		public unsafe double getPreviousPeakWavelength(double startingWavelength, int minIndicesBetweenPeaks, double baseline)
		{
			return AdvancedPeakFinding.getPreviousPeakWavelength(this._pAdvancedPeakFinding, startingWavelength, minIndicesBetweenPeaks, baseline);
		}

		/// <summary>
		/// Calls Dispose(true) and then GC.SuppressFinalize, so a disposed wrapper is not left
		/// queued for finalization. If Dispose(true) throws, SuppressFinalize is skipped.
		/// </summary>
		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
	public partial class NETAdvancedPhotometrics : IDisposable
	{
		/// <summary>
		/// Native photometrics object owned by this wrapper. It follows the same construction and
		/// copy rules as the peak-finding wrapper, with a 1704-byte block.
		/// </summary>
		private unsafe AdvancedPhotometrics* _pAdvancedPhotometrics;

		public unsafe NETAdvancedPhotometrics(AdvancedPhotometrics* pUnmanagedAdvancedPhotometrics)
		{
			this._pAdvancedPhotometrics = createUnmanagedObject();
			AdvancedPhotometrics.assign(this._pAdvancedPhotometrics, pUnmanagedAdvancedPhotometrics);
		}

		public unsafe NETAdvancedPhotometrics()
		{
			this._pAdvancedPhotometrics = createUnmanagedObject();
		}

		private static unsafe AdvancedPhotometrics* createUnmanagedObject()
		{
			AdvancedPhotometrics* memory = (AdvancedPhotometrics*)NativeHeap.allocate(1704UL);
			if (memory == null)
			{
				return null;
			}
			try
			{
				return AdvancedPhotometrics.construct(memory);
			}
			catch
			{
				NativeHeap.free(memory);
				throw;
			}
		}

		public unsafe AdvancedPhotometrics* getPointerToUnmanagedObject()
		{
			return this._pAdvancedPhotometrics;
		}

		public unsafe void allocateBuffers(int numberOfPixels)
		{
			AdvancedPhotometrics.allocateBuffers(this._pAdvancedPhotometrics, numberOfPixels);
		}

		/// <summary>
		/// Sets five doubles for one pixel in a single call, in the parameter order shown. All are
		/// doubles, so passing them in the wrong order compiles and fills the wrong values without
		/// any error.
		/// </summary>
		public unsafe void setBufferElements(int index, double wavelengthPixel, double uWPerCmSquaredPerNmPixel, double energyWattsPerNanometerPixel, double V_wavelengthsPixel, double VPixel)
		{
			AdvancedPhotometrics.setBufferElements(this._pAdvancedPhotometrics, index, wavelengthPixel, uWPerCmSquaredPerNmPixel, energyWattsPerNanometerPixel, V_wavelengthsPixel, VPixel);
		}

		/// <summary>
		/// Takes only K_m; no lumens value is supplied, so the result depends on K_m and the native
		/// object's own state.
		/// </summary>
		public unsafe double computeLuminousFluxLumen_VB6(double K_m)
		{
			return AdvancedPhotometrics.computeLuminousFluxLumen_VB6(this._pAdvancedPhotometrics, K_m);
		}

		/// <summary>
		/// Methods here mostly come in pairs. The plain form takes a quantity already worked out
		/// (lumens, candela, microwatts and so on). The _VB6 form takes K_m, or a wavelength range
		/// with an integration method, in that quantity's place. Both return the native double
		/// unchanged.
		/// </summary>
		public unsafe double computeLuminousIntensityCandela(double lumens, double steradians)
		{
			return AdvancedPhotometrics.computeLuminousIntensityCandela(this._pAdvancedPhotometrics, lumens, steradians);
		}

		public unsafe double computeLuminousIntensityCandela_VB6(double K_m, double steradians)
		{
			return AdvancedPhotometrics.computeLuminousIntensityCandela_VB6(this._pAdvancedPhotometrics, K_m, steradians);
		}

		public unsafe double computeIlluminanceLux(double lumens, double areaSquareMeters)
		{
			return AdvancedPhotometrics.computeIlluminanceLux(this._pAdvancedPhotometrics, lumens, areaSquareMeters);
		}

		public unsafe double computeIlluminanceLux_VB6(double K_m, double areaSquareMeters)
		{
			return AdvancedPhotometrics.computeIlluminanceLux_VB6(this._pAdvancedPhotometrics, K_m, areaSquareMeters);
		}

		public unsafe double computeLuminanceCandelaPerSquareMeter(double candela, double areaSquareMeters)
		{
			return AdvancedPhotometrics.computeLuminanceCandelaPerSquareMeter(this._pAdvancedPhotometrics, candela, areaSquareMeters);
		}

		public unsafe double computeLuminanceCandelaPerSquareMeter_VB6(double K_m, double steradians, double areaSquareMeters)
		{
			return AdvancedPhotometrics.computeLuminanceCandelaPerSquareMeter_VB6(this._pAdvancedPhotometrics, K_m, steradians, areaSquareMeters);
		}

		/// <summary>
		/// The wavelength range is passed as given. Nothing in the wrapper checks that
		/// startingWavelength is below endingWavelength.
		/// </summary>
		public unsafe double compute_uWattPerCmSquared_VB6(double startingWavelength, double endingWavelength, NETIntegrationMethod method)
		{
			// Converts the NETIntegrationMethod wrapper to its raw pointer before the native call.
			// A null method throws NullReferenceException here, before any native code runs. Every
			// _VB6 method taking a method argument does the same.
			IntegrationMethod* methodunmanaged = method.getPointerToUnmanagedObject();
			return AdvancedPhotometrics.compute_uWattPerCmSquared_VB6(this._pAdvancedPhotometrics, startingWavelength, endingWavelength, methodunmanaged);
		}

		/// <summary>
		/// startingWavelengh sits in the same position as startingWavelength in the other range
		/// methods and is forwarded the same way.
		/// </summary>
		public unsafe double compute_WattPerMSquared_VB6(double startingWavelengh, double endingWavelength, NETIntegrationMethod method)
		{
			IntegrationMethod* methodunmanaged = method.getPointerToUnmanagedObject();
			return AdvancedPhotometrics.compute_WattPerMSquared_VB6(this._pAdvancedPhotometrics, startingWavelengh, endingWavelength, methodunmanaged);
		}

		/// <summary>
		/// The plain energy and power forms do no arithmetic in the wrapper. For example,
		/// compute_uJoulesPerCmSquared(50, 2) hands 50 and 2 to the native call and returns its
		/// result as is.
		/// </summary>
		public unsafe double compute_uJoulesPerCmSquared(double uWattPerCmSquared, double integrationTimeSeconds)
		{
			return AdvancedPhotometrics.compute_uJoulesPerCmSquared(this._pAdvancedPhotometrics, uWattPerCmSquared, integrationTimeSeconds);
		}

		public unsafe double compute_uJoulesPerCmSquared_VB6(double startingWavelength, double endingWavelength, NETIntegrationMethod method, double integrationTimeSeconds)
		{
			IntegrationMethod* methodunmanaged = method.getPointerToUnmanagedObject();
			return AdvancedPhotometrics.compute_uJoulesPerCmSquared_VB6(this._pAdvancedPhotometrics, startingWavelength, endingWavelength, methodunmanaged, integrationTimeSeconds);
		}

		/// <summary>
		/// Takes the same uWattPerCmSquared and integrationTimeSeconds inputs as
		/// compute_uJoulesPerCmSquared. Only the native method called differs.
		/// </summary>
		public unsafe double compute_JoulesPerMSquared(double uWattPerCmSquared, double integrationTimeSeconds)
		{
			return AdvancedPhotometrics.compute_JoulesPerMSquared(this._pAdvancedPhotometrics, uWattPerCmSquared, integrationTimeSeconds);
		}

		public unsafe double compute_uWatt(double uWattPerCmSquared, double surfaceAreaCmSquared)
		{
			return AdvancedPhotometrics.compute_uWatt(this._pAdvancedPhotometrics, uWattPerCmSquared, surfaceAreaCmSquared);
		}

		public unsafe double compute_uWatt_VB6(double startingWavelength, double endingWavelength, NETIntegrationMethod method, double surfaceAreaCmSquared)
		{
			IntegrationMethod* methodunmanaged = method.getPointerToUnmanagedObject();
			return AdvancedPhotometrics.compute_uWatt_VB6(this._pAdvancedPhotometrics, startingWavelength, endingWavelength, methodunmanaged, surfaceAreaCmSquared);
		}

		public unsafe double compute_Watt(double uWattPerCmSquared, double surfaceAreaCmSquared)
		{
			return AdvancedPhotometrics.compute_Watt(this._pAdvancedPhotometrics, uWattPerCmSquared, surfaceAreaCmSquared);
		}

		/// <summary>
		/// compute_uJoules and compute_Joules share the same uWatt and integrationTimeSeconds
		/// inputs and differ only in which native method they call.
		/// </summary>
		public unsafe double compute_uJoules(double uWatt, double integrationTimeSeconds)
		{
			return AdvancedPhotometrics.compute_uJoules(this._pAdvancedPhotometrics, uWatt, integrationTimeSeconds);
		}

		public unsafe double compute_uJoules_VB6(double startingWavelength, double endingWavelength, NETIntegrationMethod method, double integrationTimeSeconds, double surfaceAreaCmSquared)
		{
			IntegrationMethod* methodunmanaged = method.getPointerToUnmanagedObject();
			return AdvancedPhotometrics.compute_uJoules_VB6(this._pAdvancedPhotometrics, startingWavelength, endingWavelength, methodunmanaged, integrationTimeSeconds, surfaceAreaCmSquared);
		}

		public unsafe double compute_Joules(double uWatt, double integrationTimeSeconds)
		{
			return AdvancedPhotometrics.compute_Joules(this._pAdvancedPhotometrics, uWatt, integrationTimeSeconds);
		}

		public unsafe double computeElectronVolts_eV(double joules)
		{
			return AdvancedPhotometrics.computeElectronVolts_eV(this._pAdvancedPhotometrics, joules);
		}

		/// <summary>
		/// The VB6 form takes a wavelength range, method, time and area where
		/// computeElectronVolts_eV takes a single joules value.
		/// </summary>
		public unsafe double computeElectronVolts_eV_VB6(double startingWavelength, double endingWavelength, NETIntegrationMethod method, double integrationTimeSeconds, double surfaceAreaCmSquared)
		{
			IntegrationMethod* methodunmanaged = method.getPointerToUnmanagedObject();
			return AdvancedPhotometrics.computeElectronVolts_eV_VB6(this._pAdvancedPhotometrics, startingWavelength, endingWavelength, methodunmanaged, integrationTimeSeconds, surfaceAreaCmSquared);
		}

		/// <summary>
		/// Both dBm forms take surfaceAreaCmSquared. The plain form takes a uWatt value where the
		/// VB6 form takes a wavelength range and integration method.
		/// </summary>
		public unsafe double compute_dBm(double uWatt, double surfaceAreaCmSquared)
		{
			return AdvancedPhotometrics.compute_dBm(this._pAdvancedPhotometrics, uWatt, surfaceAreaCmSquared);
		}

		public unsafe double compute_dBm_VB6(double startingWavelength, double endingWavelength, NETIntegrationMethod method, double surfaceAreaCmSquared)
		{
			IntegrationMethod* methodunmanaged = method.getPointerToUnmanagedObject();
			return AdvancedPhotometrics.compute_dBm_VB6(this._pAdvancedPhotometrics, startingWavelength, endingWavelength, methodunmanaged, surfaceAreaCmSquared);
		}

		public unsafe double computePhotonsPerCmSquaredPerSecond_VB6(double startingWavelength, double endingWavelength, NETIntegrationMethod method)
		{
			IntegrationMethod* methodunmanaged = method.getPointerToUnmanagedObject();
			return AdvancedPhotometrics.computePhotonsPerCmSquaredPerSecond_VB6(this._pAdvancedPhotometrics, startingWavelength, endingWavelength, methodunmanaged);
		}

		/// <summary>
		/// Multiplies nothing here; the three inputs go straight to the native computeTotalPhotons
		/// in the order given.
		/// </summary>
		public unsafe double computeTotalPhotons(double photonsPerCmSquaredPerSecond, double integrationTimeSeconds, double surfaceAreaCmSquared)
		{
			return AdvancedPhotometrics.computeTotalPhotons(this._pAdvancedPhotometrics, photonsPerCmSquaredPerSecond, integrationTimeSeconds, surfaceAreaCmSquared);
		}

		public unsafe double computeTotalPhotons_VB6(double startingWavelength, double endingWavelength, NETIntegrationMethod method, double integrationTimeSeconds, double surfaceAreaCmSquared)
		{
			IntegrationMethod* methodunmanaged = method.getPointerToUnmanagedObject();
			return AdvancedPhotometrics.computeTotalPhotons_VB6(this._pAdvancedPhotometrics, startingWavelength, endingWavelength, methodunmanaged, integrationTimeSeconds, surfaceAreaCmSquared);
		}

		public unsafe double computeMolesOfPhotons(double totalPhotons)
		{
			return AdvancedPhotometrics.computeMolesOfPhotons(this._pAdvancedPhotometrics, totalPhotons);
		}

		public unsafe double computeMolesOfPhotons_VB6(double startingWavelength, double endingWavelength, NETIntegrationMethod method, double integrationTimeSeconds, double surfaceAreaCmSquared)
		{
			IntegrationMethod* methodunmanaged = method.getPointerToUnmanagedObject();
			return AdvancedPhotometrics.computeMolesOfPhotons_VB6(this._pAdvancedPhotometrics, startingWavelength, endingWavelength, methodunmanaged, integrationTimeSeconds, surfaceAreaCmSquared);
		}

		/// <summary>
		/// Two overloads share this name. This one takes no wavelength arguments, only method, time
		/// and area. The next one adds startWavelength and endWavelength. C# picks between them by
		/// the number and types of arguments.
		/// </summary>
		public unsafe double computePARmicromoles_VB6(NETIntegrationMethod method, double integrationTimeSeconds, double surfaceAreaCmSquared)
		{
			IntegrationMethod* methodunmanaged = method.getPointerToUnmanagedObject();
			return AdvancedPhotometrics.computePARmicromoles_VB6(this._pAdvancedPhotometrics, methodunmanaged, integrationTimeSeconds, surfaceAreaCmSquared);
		}

		public unsafe double computePARmicromoles_VB6(double startWavelength, double endWavelength, NETIntegrationMethod method, double integrationTimeSeconds, double surfaceAreaCmSquared)
		{
			IntegrationMethod* methodunmanaged = method.getPointerToUnmanagedObject();
			return AdvancedPhotometrics.computePARmicromoles_VB6(this._pAdvancedPhotometrics, startWavelength, endWavelength, methodunmanaged, integrationTimeSeconds, surfaceAreaCmSquared);
		}

		/// <summary>
		/// The same two-overload split as computePARmicromoles_VB6, again chosen by whether a start
		/// and end wavelength are supplied.
		/// </summary>
		public unsafe double computePARmicromolesPerMeterSquaredPerSeconds_VB6(NETIntegrationMethod method, double integrationTimeSeconds, double surfaceAreaCmSquared)
		{
			IntegrationMethod* methodunmanaged = method.getPointerToUnmanagedObject();
			return AdvancedPhotometrics.computePARmicromolesPerMeterSquaredPerSeconds_VB6(this._pAdvancedPhotometrics, methodunmanaged, integrationTimeSeconds, surfaceAreaCmSquared);
		}

		public unsafe double computePARmicromolesPerMeterSquaredPerSeconds_VB6(double startWavelength, double endWavelength, NETIntegrationMethod method, double integrationTimeSeconds, double surfaceAreaCmSquared)
		{
			IntegrationMethod* methodunmanaged = method.getPointerToUnmanagedObject();
			return AdvancedPhotometrics.computePARmicromolesPerMeterSquaredPerSeconds_VB6(this._pAdvancedPhotometrics, startWavelength, endWavelength, methodunmanaged, integrationTimeSeconds, surfaceAreaCmSquared);
		}

		/// <summary>
		/// Uses the same explicit-dispose sequence as the peak-finding wrapper.
		/// </summary>
		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
	public partial class NETArrayMath : IDisposable
	{
		/// <summary>
		/// This wrapper forwards no native operations itself; the object is reachable only through
		/// getPointerToUnmanagedObject.
		/// </summary>
		private unsafe ArrayMath* _pArrayMath;

		public unsafe NETArrayMath(ArrayMath* pUnmanagedArrayMath)
		{
			this._pArrayMath = createUnmanagedObject();
			ArrayMath.assign(this._pArrayMath, pUnmanagedArrayMath);
		}

		public unsafe NETArrayMath()
		{
			this._pArrayMath = createUnmanagedObject();
		}

		private static unsafe ArrayMath* createUnmanagedObject()
		{
			// Uses a 1128-byte block with the same null and exception handling as the other
			// createUnmanagedObject methods.
			ArrayMath* memory = (ArrayMath*)NativeHeap.allocate(1128UL);
			if (memory == null)
			{
				return null;
			}
			try
			{
				return ArrayMath.construct(memory);
			}
			catch
			{
				NativeHeap.free(memory);
				throw;
			}
		}

		public unsafe ArrayMath* getPointerToUnmanagedObject()
		{
			return this._pArrayMath;
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
	public partial class NETCIE1960uv : IDisposable
	{
		/// <summary>
		/// Unlike the buffer types, the getters here call through the pointer as member calls. They
		/// take no arguments and return whatever u and v the native object currently holds.
		/// </summary>
		private unsafe CIE1960uv* _pCIE1960uv;

		public unsafe NETCIE1960uv(CIE1960uv* pUnmanagedCIE1960uv)
		{
			this._pCIE1960uv = createUnmanagedObject();
			CIE1960uv.assign(this._pCIE1960uv, pUnmanagedCIE1960uv);
		}

		public unsafe NETCIE1960uv()
		{
			this._pCIE1960uv = createUnmanagedObject();
		}

		private static unsafe CIE1960uv* createUnmanagedObject()
		{
			CIE1960uv* memory = (CIE1960uv*)NativeHeap.allocate(1088UL);
			if (memory == null)
			{
				return null;
			}
			try
			{
				return CIE1960uv.construct(memory);
			}
			catch
			{
				NativeHeap.free(memory);
				throw;
			}
		}

		public unsafe CIE1960uv* getPointerToUnmanagedObject()
		{
			return this._pCIE1960uv;
		}

		public unsafe double get_u()
		{
			return this._pCIE1960uv->get_u();
		}

		public unsafe double get_v()
		{
			return this._pCIE1960uv->get_v();
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
	public partial class NETCIEConstantFileReader : IDisposable
	{
		/// <summary>
		/// Owned native reader object. close and getNumberOfConstants below call it directly
		/// through the pointer.
		/// </summary>
		private unsafe CIEConstantFileReader* _pCIEConstantFileReader;

		public unsafe NETCIEConstantFileReader(CIEConstantFileReader* pUnmanagedCIEConstantFileReader)
		{
			this._pCIEConstantFileReader = createUnmanagedObject();
			CIEConstantFileReader.assign(this._pCIEConstantFileReader, pUnmanagedCIEConstantFileReader);
		}

		public unsafe NETCIEConstantFileReader()
		{
			this._pCIEConstantFileReader = createUnmanagedObject();
		}

		private static unsafe CIEConstantFileReader* createUnmanagedObject()
		{
			CIEConstantFileReader* memory = (CIEConstantFileReader*)NativeHeap.allocate(1064UL);
			if (memory == null)
			{
				return null;
			}
			try
			{
				return CIEConstantFileReader.construct(memory);
			}
			catch
			{
				NativeHeap.free(memory);
				throw;
			}
		}

		public unsafe CIEConstantFileReader* getPointerToUnmanagedObject()
		{
			return this._pCIEConstantFileReader;
		}

		/// <summary>
		/// Forwarded directly. Calling getNumberOfConstants after close still reaches the native
		/// object, because this wrapper keeps no open or closed state of its own.
		/// </summary>
		public unsafe void close()
		{
			this._pCIEConstantFileReader->close();
		}

		public unsafe int getNumberOfConstants()
		{
			return this._pCIEConstantFileReader->getNumberOfConstants();
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
	public partial class NETCIEConstantFileWriter : IDisposable
	{
		/// <summary>
		/// Owned native writer object. Illuminants and observers to write arrive as wrappers and
		/// are unwrapped to pointers per call.
		/// </summary>
		private unsafe CIEConstantFileWriter* _pCIEConstantFileWriter;

		public unsafe NETCIEConstantFileWriter(CIEConstantFileWriter* pUnmanagedCIEConstantFileWriter)
		{
			this._pCIEConstantFileWriter = createUnmanagedObject();
			CIEConstantFileWriter.assign(this._pCIEConstantFileWriter, pUnmanagedCIEConstantFileWriter);
		}

		public unsafe NETCIEConstantFileWriter()
		{
			this._pCIEConstantFileWriter = createUnmanagedObject();
		}

		private static unsafe CIEConstantFileWriter* createUnmanagedObject()
		{
			CIEConstantFileWriter* memory = (CIEConstantFileWriter*)NativeHeap.allocate(1088UL);
			if (memory == null)
			{
				return null;
			}
			try
			{
				return CIEConstantFileWriter.construct(memory);
			}
			catch
			{
				NativeHeap.free(memory);
				throw;
			}
		}

		public unsafe CIEConstantFileWriter* getPointerToUnmanagedObject()
		{
			return this._pCIEConstantFileWriter;
		}

		/// <summary>
		/// Passes the illuminant wrapper's pointer, not the wrapper. A null illuminant throws
		/// NullReferenceException at the pointer lookup, before the native write.
		/// </summary>
		public unsafe void writeIlluminant(NETCIEIlluminant illuminant)
		{
			this._pCIEConstantFileWriter->writeIlluminant(illuminant.getPointerToUnmanagedObject());
		}

		public unsafe void writeObserver(NETCIEObserver observer)
		{
			// Same unwrapping as writeIlluminant, applied to the observer argument.
			this._pCIEConstantFileWriter->writeObserver(observer.getPointerToUnmanagedObject());
		}

		public unsafe void close()
		{
			this._pCIEConstantFileWriter->close();
		}

		/// <summary>
		/// This is an ordinary public method named finalize, not a C# finalizer, which would be
		/// written ~NETCIEConstantFileWriter. It runs only when called, and the garbage collector
		/// never invokes it.
		/// </summary>
		public unsafe void finalize()
		{
			this._pCIEConstantFileWriter->finalize();
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
	public partial class NETCIEDaylightSPDFactors : IDisposable
	{
		/// <summary>
		/// Native daylight factor object owned by this wrapper, with a 1120-byte block. This class
		/// also has the Dispose(bool) overload that the public Dispose calls.
		/// </summary>
		private unsafe CIEDaylightSPDFactors* _pCIEDaylightSPDFactors;

		public unsafe NETCIEDaylightSPDFactors(CIEDaylightSPDFactors* pUnmanagedCIEDaylightSPDFactors)
		{
			this._pCIEDaylightSPDFactors = createUnmanagedObject();
			CIEDaylightSPDFactors.assign(this._pCIEDaylightSPDFactors, pUnmanagedCIEDaylightSPDFactors);
		}

		public unsafe NETCIEDaylightSPDFactors()
		{
			this._pCIEDaylightSPDFactors = createUnmanagedObject();
		}

		private static unsafe CIEDaylightSPDFactors* createUnmanagedObject()
		{
			CIEDaylightSPDFactors* memory = (CIEDaylightSPDFactors*)NativeHeap.allocate(1120UL);
			if (memory == null)
			{
				return null;
			}
			try
			{
				return CIEDaylightSPDFactors.construct(memory);
			}
			catch
			{
				NativeHeap.free(memory);
				throw;
			}
		}

		public unsafe CIEDaylightSPDFactors* getPointerToUnmanagedObject()
		{
			return this._pCIEDaylightSPDFactors;
		}

		public unsafe void allocateBuffers(int numberOfPixels)
		{
			CIEDaylightSPDFactors.allocateBuffers(this._pCIEDaylightSPDFactors, numberOfPixels);
		}

		/// <summary>
		/// Fills one index with a wavelength and three factor values in one call. As elsewhere, the
		/// index is not range-checked in the wrapper.
		/// </summary>
		public unsafe void setBufferElements(int index, double wavelengthPixel, double s0Pixel, double s1Pixel, double s2Pixel)
		{
			CIEDaylightSPDFactors.setBufferElements(this._pCIEDaylightSPDFactors, index, wavelengthPixel, s0Pixel, s1Pixel, s2Pixel);
		}

		/// <summary>
		/// Takes no arguments and returns nothing, so its only effect is on the native object's
		/// state.
		/// </summary>
		public unsafe void setFactors()
		{
			CIEDaylightSPDFactors.setFactors(this._pCIEDaylightSPDFactors);
		}

		/// <summary>
		/// Release happens only when disposing is true, which is the path taken by the public
		/// Dispose. With false, as a finalizer would pass, nothing is released. The U1 attribute
		/// marshals the bool as a one-byte value.
		/// </summary>
		protected virtual void Dispose([MarshalAs(UnmanagedType.U1)] bool disposing)
		{
			if (disposing)
			{
				this.releaseUnmanagedObject();
			}
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
	public partial class NETCIEConstants : IDisposable
	{
		/// <summary>
		/// Native constants object owned by this wrapper, with a 1160-byte block.
		/// </summary>
		private unsafe CIEConstants* _pCIEConstants;

		public unsafe NETCIEConstants(CIEConstants* pUnmanagedCIEConstants)
		{
			this._pCIEConstants = createUnmanagedObject();
			CIEConstants.assign(this._pCIEConstants, pUnmanagedCIEConstants);
		}

		public unsafe NETCIEConstants()
		{
			this._pCIEConstants = createUnmanagedObject();
		}

		private static unsafe CIEConstants* createUnmanagedObject()
		{
			CIEConstants* memory = (CIEConstants*)NativeHeap.allocate(1160UL);
			if (memory == null)
			{
				return null;
			}
			try
			{
				return CIEConstants.construct(memory);
			}
			catch
			{
				NativeHeap.free(memory);
				throw;
			}
		}

		public unsafe CIEConstants* getPointerToUnmanagedObject()
		{
			return this._pCIEConstants;
		}

		public unsafe int getNumberOfIlluminants()
		{
			return this._pCIEConstants->getNumberOfIlluminants();
		}

		public unsafe int getNumberOfObservers()
		{
			return this._pCIEConstants->getNumberOfObservers();
		}

		/// <summary>
		/// loadAllConstants uses the static form with the pointer first, while the two count
		/// getters call through the pointer. The counts reflect the native object at the moment
		/// they are read.
		/// </summary>
		public unsafe void loadAllConstants()
		{
			CIEConstants.loadAllConstants(this._pCIEConstants);
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
	public partial class NETCIELAB : IDisposable
	{
		/// <summary>
		/// The CIELAB getters read L*, a*, b*, hue and chroma from the native object through the
		/// pointer. None of them take inputs, so they only return values already held natively.
		/// </summary>
		private unsafe CIELAB* _pCIELAB;

		public unsafe NETCIELAB(CIELAB* pUnmanagedCIELAB)
		{
			this._pCIELAB = createUnmanagedObject();
			CIELAB.assign(this._pCIELAB, pUnmanagedCIELAB);
		}

		public unsafe NETCIELAB()
		{
			this._pCIELAB = createUnmanagedObject();
		}

		private static unsafe CIELAB* createUnmanagedObject()
		{
			CIELAB* memory = (CIELAB*)NativeHeap.allocate(1120UL);
			if (memory == null)
			{
				return null;
			}
			try
			{
				return CIELAB.construct(memory);
			}
			catch
			{
				NativeHeap.free(memory);
				throw;
			}
		}

		public unsafe CIELAB* getPointerToUnmanagedObject()
		{
			return this._pCIELAB;
		}

		public unsafe double getLStar()
		{
			return this._pCIELAB->getLStar();
		}

		public unsafe double get_aStar()
		{
			return this._pCIELAB->get_aStar();
		}

		public unsafe double get_bStar()
		{
			return this._pCIELAB->get_bStar();
		}

		public unsafe double getHue()
		{
			return this._pCIELAB->getHue();
		}

		public unsafe double getChroma()
		{
			return this._pCIELAB->getChroma();
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
	public partial class NETCIEWhitenessTint : IDisposable
	{
		/// <summary>
		/// Wraps a native whiteness and tint object. Its two getters return doubles straight from
		/// the native object.
		/// </summary>
		private unsafe CIEWhitenessTint* _pCIEWhitenessTint;

		public unsafe NETCIEWhitenessTint(CIEWhitenessTint* pUnmanagedCIEWhitenessTint)
		{
			this._pCIEWhitenessTint = createUnmanagedObject();
			CIEWhitenessTint.assign(this._pCIEWhitenessTint, pUnmanagedCIEWhitenessTint);
		}

		public unsafe NETCIEWhitenessTint()
		{
			this._pCIEWhitenessTint = createUnmanagedObject();
		}

		private static unsafe CIEWhitenessTint* createUnmanagedObject()
		{
			CIEWhitenessTint* memory = (CIEWhitenessTint*)NativeHeap.allocate(1088UL);
			if (memory == null)
			{
				return null;
			}
			try
			{
				return CIEWhitenessTint.construct(memory);
			}
			catch
			{
				NativeHeap.free(memory);
				throw;
			}
		}

		public unsafe CIEWhitenessTint* getPointerToUnmanagedObject()
		{
			return this._pCIEWhitenessTint;
		}

		public unsafe double getCIEWhiteness()
		{
			return this._pCIEWhitenessTint->getCIEWhiteness();
		}

		public unsafe double getCIETint()
		{
			return this._pCIEWhitenessTint->getCIETint();
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
	public partial class NETColorRenderingIndex : IDisposable
	{
		/// <summary>
		/// Native color rendering object owned by this wrapper, with a 1112-byte block. Its getters
		/// read results through the pointer.
		/// </summary>
		private unsafe ColorRenderingIndex* _pColorRenderingIndex;

		public unsafe NETColorRenderingIndex(ColorRenderingIndex* pUnmanagedColorRenderingIndex)
		{
			this._pColorRenderingIndex = createUnmanagedObject();
			ColorRenderingIndex.assign(this._pColorRenderingIndex, pUnmanagedColorRenderingIndex);
		}

		public unsafe NETColorRenderingIndex()
		{
			this._pColorRenderingIndex = createUnmanagedObject();
		}

		private static unsafe ColorRenderingIndex* createUnmanagedObject()
		{
			ColorRenderingIndex* memory = (ColorRenderingIndex*)NativeHeap.allocate(1112UL);
			if (memory == null)
			{
				return null;
			}
			try
			{
				return ColorRenderingIndex.construct(memory);
			}
			catch
			{
				NativeHeap.free(memory);
				throw;
			}
		}

		public unsafe ColorRenderingIndex* getPointerToUnmanagedObject()
		{
			return this._pColorRenderingIndex;
		}

		public unsafe double getGeneralCRI()
		{
			return this._pColorRenderingIndex->getGeneralCRI();
		}

		/// <summary>
		/// cieTestColorSample is forwarded as is. The native object decides which sample numbers
		/// are valid.
		/// </summary>
		public unsafe double getSpecialCRI(int cieTestColorSample)
		{
			return this._pColorRenderingIndex->getSpecialCRI(cieTestColorSample);
		}

		public unsafe double getColorDelta()
		{
			return this._pColorRenderingIndex->getColorDelta();
		}

		/// <summary>
		/// Returns the native short unchanged rather than a bool, so callers must compare it
		/// themselves.
		/// </summary>
		public unsafe short isColorDeltaWithinTolerance()
		{
			return this._pColorRenderingIndex->isColorDeltaWithinTolerance();
		}

		public unsafe double getReferenceColorTemperature()
		{
			return this._pColorRenderingIndex->getReferenceColorTemperature();
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
	public partial class NETColorSpaceDescriptor : IDisposable
	{
		/// <summary>
		/// Like the ArrayMath wrapper, this one offers only construction, the raw pointer and
		/// disposal.
		/// </summary>
		private unsafe ColorSpaceDescriptor* _pColorSpaceDescriptor;

		public unsafe NETColorSpaceDescriptor(ColorSpaceDescriptor* pUnmanagedColorSpaceDescriptor)
		{
			this._pColorSpaceDescriptor = createUnmanagedObject();
			ColorSpaceDescriptor.assign(this._pColorSpaceDescriptor, pUnmanagedColorSpaceDescriptor);
		}

		public unsafe NETColorSpaceDescriptor()
		{
			this._pColorSpaceDescriptor = createUnmanagedObject();
		}

		private static unsafe ColorSpaceDescriptor* createUnmanagedObject()
		{
			// Uses a 1056-byte block, the smallest requested in this file, with the same failure
			// handling as the others.
			ColorSpaceDescriptor* memory = (ColorSpaceDescriptor*)NativeHeap.allocate(1056UL);
			if (memory == null)
			{
				return null;
			}
			try
			{
				return ColorSpaceDescriptor.construct(memory);
			}
			catch
			{
				NativeHeap.free(memory);
				throw;
			}
		}

		public unsafe ColorSpaceDescriptor* getPointerToUnmanagedObject()
		{
			return this._pColorSpaceDescriptor;
		}

		/// <summary>
		/// Same explicit-dispose sequence: Dispose(true) first, then finalization is suppressed.
		/// </summary>
		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
