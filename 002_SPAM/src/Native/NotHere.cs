// ============================================================================================
// SPAM: THE PART OF THE NATIVE HALF THAT IS NOT HERE
//
// SPAM's C# wrappers call into a native (C++) metrology part that is not in this repository.
// The entry points the program reaches are implemented in C# in the other files of this folder
// (Native/). Every other native entry point the wrappers name is declared below only so that the
// library compiles: each body throws NotSupportedException("the native metrology part is not
// here"). No maths is invented for them. The C-runtime start-up data that Module1.cs refers to
// is declared inert at the top; nothing calls Module1.
//
// The declarations after the C-runtime part were generated once from the wrappers' calls (argument
// types from the call sites, return types from how the result is used) by a throwaway Roslyn tool
// that is not kept; maintain them by hand.
// ============================================================================================
#pragma warning disable CS0649, CS0169, IDE1006
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
    /// <summary>
    /// Holds the one message text that every throwing body in this file uses, so a
    /// NotSupportedException from any of them can be recognised by comparing its Message with
    /// NotHere.Message.
    /// </summary>
    internal static class NotHere
    {
        /// <summary>
        /// A compile-time constant, so its value is placed directly at each throw site that names
        /// it.
        /// </summary>
        internal const string Message = "the native metrology part is not here";
    }
}

// ---- C-runtime start-up part of the mixed-mode module (Module1.cs); inert data, no code ----

namespace e
{
    /// <summary>
    /// Has no members, and nothing in this file creates it, so only its type name can be used.
    /// </summary>
    internal class ThisModule
    {
    }
}

/// <summary>
/// Holds nothing but the State enum. It has no fields and no methods.
/// </summary>
internal static class Progress
{
    internal enum State
    {
        /// <summary>
        /// The only member, with value 0, so default(Progress.State) is INACTIVE.
        /// </summary>
        INACTIVE,
    }
}

internal enum __enative_startup_state
{
    /// <summary>
    /// The only member, with value 0, so Module1.__native_startup_state already equals it without
    /// an initialiser.
    /// </summary>
    __uninitialized,
}

/// <summary>
/// Size = 8 with no fields gives an eight-byte struct. sizeof reports 8, and nothing in this file
/// reads those bytes.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size = 8)]
internal struct rs
{
}

/// <summary>
/// The same empty eight-byte layout. InitializeCore takes a pointer to it, and that method throws
/// before using the pointer.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size = 8)]
internal struct LanguageSupport
{
}

/// <summary>
/// An Exception subclass that adds nothing. It only forwards its message, and optionally an inner
/// exception, to the base constructors.
/// </summary>
internal class ModuleLoadException : Exception
{
    internal ModuleLoadException(string message) : base(message)
    {
    }

    /// <summary>
    /// The inner exception ends up in InnerException in the usual way.
    /// </summary>
    internal ModuleLoadException(string message, Exception innerException) : base(message, innerException)
    {
    }
}

/// <summary>
/// Carries a third exception next to the message and the inner exception.
/// </summary>
internal class ModuleLoadExceptionHandlerException : ModuleLoadException
{
    internal ModuleLoadExceptionHandlerException(string message, Exception innerException, Exception nestedException)
        : base(message, innerException)
    {
        // Assigned only here. As a get-only auto-property it cannot change after construction, and
        // null is stored as given.
        NestedException = nestedException;
    }

    internal Exception NestedException { get; }
}

/// <summary>
/// Offers one shared instance and a single method, and that method throws.
/// </summary>
internal class ModuleUninitializer
{
    /// <summary>
    /// Created by the static field initialiser when the class is first used. It is the only
    /// instance made in this file.
    /// </summary>
    internal static readonly ModuleUninitializer _ModuleUninitializer = new ModuleUninitializer();

    /// <summary>
    /// Every call throws, whatever handler is passed and even for null, so no handler is ever
    /// recorded.
    /// </summary>
    internal void AddHandler(EventHandler handler) => throw new NotSupportedException(SPAM.NotHere.Message);
}

internal partial class Module1
{
    /// <summary>
    /// Starts at uint.MaxValue (4294967295) rather than at 0.
    /// </summary>
    internal static uint __native_dllmain_reason = uint.MaxValue;
    /// <summary>
    /// Also starts at uint.MaxValue.
    /// </summary>
    internal static uint __native_vcclrit_reason = uint.MaxValue;
    /// <summary>
    /// Has no initialiser, so it starts as __uninitialized, the enum's zero value.
    /// </summary>
    internal static __enative_startup_state __native_startup_state;
    /// <summary>
    /// All four flags start false.
    /// </summary>
    internal static bool firstInitializationDone, shutdownFlag, secondInitializationDone, cexitPending;
    /// <summary>
    /// Starts at 0.
    /// </summary>
    internal static int moduleLoadCount;
    /// <summary>
    /// Starts at 0.
    /// </summary>
    internal static ulong __exit_list_size_m;
    /// <summary>
    /// An unmanaged pointer to function pointers that take no arguments and return nothing. This
    /// one and __onexitend_m both start null.
    /// </summary>
    internal static unsafe delegate*<void>* __onexitbegin_m;
    internal static unsafe delegate*<void>* __onexitend_m;
}

// ---- Native entry points (generated declarations; every body throws) ----

public unsafe partial struct AdvancedAbsoluteIrradiance
{
}

public unsafe partial struct AdvancedIrradianceCalibration
{
}

public unsafe partial struct AdvancedKubelkaMonk
{
}

public unsafe partial struct AdvancedPeakFinding
{
    /// <summary>
    /// Takes two pointers of the same struct type, like every assign in this file, and throws
    /// before either pointer is read.
    /// </summary>
    public static unsafe void assign(global::AdvancedPeakFinding* p0, global::AdvancedPeakFinding* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Declared to return int, but the throw means no value is ever produced, so a caller that
    /// needs a peak index fails at this call.
    /// </summary>
    public static unsafe int getNextPeakIndex(global::AdvancedPeakFinding* p0, int p1, int p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// The second parameter is int. A double argument needs an explicit cast here, unlike
    /// getPeakIndexClosestToWavelength.
    /// </summary>
    public static unsafe int getPeakIndexClosestToIndex(global::AdvancedPeakFinding* p0, int p1, int p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// The second parameter is double, so an int argument is accepted through implicit conversion.
    /// </summary>
    public static unsafe int getPeakIndexClosestToWavelength(global::AdvancedPeakFinding* p0, double p1, int p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Has the same parameters as getPeakIndexClosestToWavelength but returns a double.
    /// </summary>
    public static unsafe double getPeakWavelengthClosestToWavelength(global::AdvancedPeakFinding* p0, double p1, int p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Same int, int, double parameters as getNextPeakIndex, and it throws in the same way.
    /// </summary>
    public static unsafe int getPreviousPeakIndex(global::AdvancedPeakFinding* p0, int p1, int p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// This struct declares no matching getNextPeakWavelength, but Module1 does.
    /// </summary>
    public static unsafe double getPreviousPeakWavelength(global::AdvancedPeakFinding* p0, double p1, int p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct AdvancedPhotometrics
{
    /// <summary>
    /// Every AdvancedPhotometrics entry is static and takes the object pointer first. The Core
    /// structs further down use instance methods instead.
    /// </summary>
    public static unsafe void allocateBuffers(global::AdvancedPhotometrics* p0, int p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Copying one AdvancedPhotometrics into another through this method fails before anything is
    /// copied.
    /// </summary>
    public static unsafe void assign(global::AdvancedPhotometrics* p0, global::AdvancedPhotometrics* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// The _VB6 variants add an IntegrationMethod pointer. That struct is declared in this file
    /// without fields.
    /// </summary>
    public static unsafe double compute_dBm_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// The non-_VB6 form takes only two doubles and no IntegrationMethod.
    /// </summary>
    public static unsafe double compute_dBm(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Two doubles in and a double out, like compute_Watt and compute_uJoules.
    /// </summary>
    public static unsafe double compute_Joules(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Same signature as compute_Joules.
    /// </summary>
    public static unsafe double compute_JoulesPerMSquared(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// After the IntegrationMethod pointer this takes two more doubles than compute_uWatt_VB6 does.
    /// </summary>
    public static unsafe double compute_uJoules_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public static unsafe double compute_uJoules(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Ends with one double after the IntegrationMethod pointer, the same shape as compute_dBm_VB6.
    /// </summary>
    public static unsafe double compute_uJoulesPerCmSquared_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public static unsafe double compute_uJoulesPerCmSquared(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Same parameter list as compute_uJoulesPerCmSquared_VB6, so only the name separates the two.
    /// </summary>
    public static unsafe double compute_uWatt_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public static unsafe double compute_uWatt(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Differs from compute_uWatt_VB6 only by the final double that this one lacks.
    /// </summary>
    public static unsafe double compute_uWattPerCmSquared_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public static unsafe double compute_Watt(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Same four parameters as compute_uWattPerCmSquared_VB6.
    /// </summary>
    public static unsafe double compute_WattPerMSquared_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Has five arguments after the pointer, while computeElectronVolts_eV takes one.
    /// </summary>
    public static unsafe double computeElectronVolts_eV_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// One double after the pointer.
    /// </summary>
    public static unsafe double computeElectronVolts_eV(global::AdvancedPhotometrics* p0, double p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Unlike most _VB6 variants this has no IntegrationMethod parameter, and its signature equals
    /// computeIlluminanceLux below.
    /// </summary>
    public static unsafe double computeIlluminanceLux_VB6(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public static unsafe double computeIlluminanceLux(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes three doubles, one more than the non-_VB6 luminance form.
    /// </summary>
    public static unsafe double computeLuminanceCandelaPerSquareMeter_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public static unsafe double computeLuminanceCandelaPerSquareMeter(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Only a _VB6 form is declared for luminous flux here.
    /// </summary>
    public static unsafe double computeLuminousFluxLumen_VB6(global::AdvancedPhotometrics* p0, double p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Same two doubles as computeLuminousIntensityCandela.
    /// </summary>
    public static unsafe double computeLuminousIntensityCandela_VB6(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public static unsafe double computeLuminousIntensityCandela(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public static unsafe double computeMolesOfPhotons_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// A single double after the pointer.
    /// </summary>
    public static unsafe double computeMolesOfPhotons(global::AdvancedPhotometrics* p0, double p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// First of two overloads: two doubles, then the IntegrationMethod pointer, then two doubles.
    /// The arguments (p, 1.0, 2.0, m, 3.0, 4.0) select this one.
    /// </summary>
    public static unsafe double computePARmicromoles_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Second overload, with the IntegrationMethod pointer in second place. (p, m, 1.0, 2.0)
    /// selects this one. Both overloads throw.
    /// </summary>
    public static unsafe double computePARmicromoles_VB6(global::AdvancedPhotometrics* p0, global::IntegrationMethod* p1, double p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Same pair of overloads as computePARmicromoles_VB6, chosen by where the IntegrationMethod
    /// pointer appears in the call.
    /// </summary>
    public static unsafe double computePARmicromolesPerMeterSquaredPerSeconds_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// The overload with the method pointer in second place.
    /// </summary>
    public static unsafe double computePARmicromolesPerMeterSquaredPerSeconds_VB6(global::AdvancedPhotometrics* p0, global::IntegrationMethod* p1, double p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Ends at the IntegrationMethod pointer, with no trailing doubles.
    /// </summary>
    public static unsafe double computePhotonsPerCmSquaredPerSecond_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public static unsafe double computeTotalPhotons_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// The non-_VB6 form takes three doubles, more than the other non-_VB6 computations here.
    /// </summary>
    public static unsafe double computeTotalPhotons(global::AdvancedPhotometrics* p0, double p1, double p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Declared to return the constructed pointer, but the throw comes first, so a caller never
    /// receives a pointer from it.
    /// </summary>
    public static unsafe global::AdvancedPhotometrics* construct(global::AdvancedPhotometrics* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes an int and five doubles. Like every setBufferElements here it throws on the first
    /// element, so no buffer is ever filled.
    /// </summary>
    public static unsafe void setBufferElements(global::AdvancedPhotometrics* p0, int p1, double p2, double p3, double p4, double p5, double p6) => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct ArrayMath
{
    /// <summary>
    /// ArrayMath has only assign and construct, and both throw.
    /// </summary>
    public static unsafe void assign(global::ArrayMath* p0, global::ArrayMath* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Throws before returning, as all construct entries in this file do.
    /// </summary>
    public static unsafe global::ArrayMath* construct(global::ArrayMath* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct CIE1960uv
{
    /// <summary>
    /// CIE1960uv offers assign, construct and two getters. All four throw.
    /// </summary>
    public static unsafe void assign(global::CIE1960uv* p0, global::CIE1960uv* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public static unsafe global::CIE1960uv* construct(global::CIE1960uv* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// An instance method, called on a struct value rather than with a pointer argument.
    /// Module1.CIE1960uv_get_u takes the pointer instead, and it throws as well.
    /// </summary>
    public unsafe double get_u() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public unsafe double get_v() => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct CIEConstantFileReader
{
    /// <summary>
    /// The reader's assign, construct, close and getNumberOfConstants all throw, so no constant
    /// file can be opened or counted through it.
    /// </summary>
    public static unsafe void assign(global::CIEConstantFileReader* p0, global::CIEConstantFileReader* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// An instance method with no parameters.
    /// </summary>
    public unsafe void close() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public static unsafe global::CIEConstantFileReader* construct(global::CIEConstantFileReader* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Declared to return int.
    /// </summary>
    public unsafe int getNumberOfConstants() => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct CIEConstantFileWriter
{
    /// <summary>
    /// The writer mixes static assign and construct with instance methods.
    /// </summary>
    public static unsafe void assign(global::CIEConstantFileWriter* p0, global::CIEConstantFileWriter* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public unsafe void close() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public static unsafe global::CIEConstantFileWriter* construct(global::CIEConstantFileWriter* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Named finalize in lower case, so it is an ordinary method and not a C# finalizer, and the
    /// runtime never calls it.
    /// </summary>
    public unsafe void finalize() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes a CIEIlluminant pointer, a struct declared empty in this file.
    /// </summary>
    public unsafe void writeIlluminant(global::CIEIlluminant* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes a CIEObserver pointer, the same struct that getObserverByIndex in Colour.cs fills with
    /// a table index.
    /// </summary>
    public unsafe void writeObserver(global::CIEObserver* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct CIEConstants
{
    /// <summary>
    /// Extends the CIEConstants partial of Colour.cs. construct, loadAllConstants and the index
    /// lookups there work, while this assign throws.
    /// </summary>
    public static unsafe void assign(global::CIEConstants* p0, global::CIEConstants* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Throws. The counts that actually bound the lookups are Illuminant.Count (4) and
    /// CIEObserver.Count (2) in Colour.cs.
    /// </summary>
    public unsafe int getNumberOfIlluminants() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Throws as well. CIEObserver.Count gives 2 instead.
    /// </summary>
    public unsafe int getNumberOfObservers() => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct CIEDaylightSPDFactors
{
    /// <summary>
    /// CIEDaylightSPDFactors uses static entries that take the object pointer first.
    /// </summary>
    public static unsafe void allocateBuffers(global::CIEDaylightSPDFactors* p0, int p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public static unsafe void assign(global::CIEDaylightSPDFactors* p0, global::CIEDaylightSPDFactors* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public static unsafe global::CIEDaylightSPDFactors* construct(global::CIEDaylightSPDFactors* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes an int and four doubles.
    /// </summary>
    public static unsafe void setBufferElements(global::CIEDaylightSPDFactors* p0, int p1, double p2, double p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes only the object pointer.
    /// </summary>
    public static unsafe void setFactors(global::CIEDaylightSPDFactors* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct CIEIlluminant
{
}

public unsafe partial struct CIELAB
{
    /// <summary>
    /// Copying a CIELAB through assign fails, even though CIELAB.construct and fromXYZ in Colour.cs
    /// run and its getters read the result.
    /// </summary>
    public static unsafe void assign(global::CIELAB* p0, global::CIELAB* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct CIETestColorSample
{
}

public unsafe partial struct CIEWhitenessTint
{
    /// <summary>
    /// CIEWhitenessTint offers assign, construct and two instance getters, and all of them throw.
    /// </summary>
    public static unsafe void assign(global::CIEWhitenessTint* p0, global::CIEWhitenessTint* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public static unsafe global::CIEWhitenessTint* construct(global::CIEWhitenessTint* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns a double and takes no arguments.
    /// </summary>
    public unsafe double getCIETint() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public unsafe double getCIEWhiteness() => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct ColorRenderingIndex
{
    /// <summary>
    /// ColorRenderingIndex mixes static assign and construct with instance getters.
    /// </summary>
    public static unsafe void assign(global::ColorRenderingIndex* p0, global::ColorRenderingIndex* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public static unsafe global::ColorRenderingIndex* construct(global::ColorRenderingIndex* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public unsafe double getColorDelta() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns a double.
    /// </summary>
    public unsafe double getGeneralCRI() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public unsafe double getReferenceColorTemperature() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes an int. The body throws for every index, so no valid range is enforced here.
    /// </summary>
    public unsafe double getSpecialCRI(int p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns short rather than bool, so a caller compares the result with a number. The body
    /// throws before returning any value.
    /// </summary>
    public unsafe short isColorDeltaWithinTolerance() => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct ColorSpaceDescriptor
{
    /// <summary>
    /// Only assign and construct are declared, and both throw.
    /// </summary>
    public static unsafe void assign(global::ColorSpaceDescriptor* p0, global::ColorSpaceDescriptor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public static unsafe global::ColorSpaceDescriptor* construct(global::ColorSpaceDescriptor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct ColorSpaceValue
{
}

public unsafe partial struct ComplexNumber
{
    /// <summary>
    /// ComplexNumber has no construct or assign here, and its entries are instance methods.
    /// </summary>
    public unsafe double getMagnitude() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    public unsafe double getPhase() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes an int.
    /// </summary>
    public unsafe void setBitPatterns(int p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// First of two overloads. Two doubles select it, and two int arguments such as (1, 2) also
    /// select it through implicit conversion to double.
    /// </summary>
    public unsafe void setEqualTo(double p0, double p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// A ComplexNumber pointer selects this overload. Both overloads throw.
    /// </summary>
    public unsafe void setEqualTo(global::ComplexNumber* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes no arguments and returns nothing.
    /// </summary>
    public unsafe void toStdOut() => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct CoreAbsorbance
{
    /// <summary>
    /// The Core structs share instance allocateBuffers(int) and setBufferElements(int, doubles).
    /// The number of doubles is three for CoreAbsorbance, CoreReflection, CoreScope and
    /// CoreTransmission, four for CoreRelativeIrradiance, two for CoreScopeMinusDark, and one for
    /// CoreBlackbodySpectrum and CoreCIERelativeDaylightSpectrum.
    /// </summary>
    public unsafe void allocateBuffers(int p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// An index and three doubles.
    /// </summary>
    public unsafe void setBufferElements(int p0, double p1, double p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct CoreBase
{
}

public unsafe partial struct CoreBlackbodySpectrum
{
    /// <summary>
    /// Sizes the buffers by an int, and throws before allocating anything.
    /// </summary>
    public unsafe void allocateBuffers(int p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Two doubles in and a double out.
    /// </summary>
    public unsafe double calculateBlackbodyAtWavelengthMicrons(double p0, double p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// One double in and a double out.
    /// </summary>
    public unsafe double computeMaxEnergyWavelengthMicrons(double p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// An index and a single double.
    /// </summary>
    public unsafe void setBufferElements(int p0, double p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct CoreCIERelativeDaylightSpectrum
{
    /// <summary>
    /// Same allocateBuffers shape as the other Core structs.
    /// </summary>
    public unsafe void allocateBuffers(int p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// An index and one double.
    /// </summary>
    public unsafe void setBufferElements(int p0, double p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct CoreReflection
{
    /// <summary>
    /// Same shape as CoreAbsorbance.
    /// </summary>
    public unsafe void allocateBuffers(int p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// An index and three doubles.
    /// </summary>
    public unsafe void setBufferElements(int p0, double p1, double p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct CoreRelativeIrradiance
{
    /// <summary>
    /// Same allocateBuffers shape.
    /// </summary>
    public unsafe void allocateBuffers(int p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// An index and four doubles, the most of any Core struct.
    /// </summary>
    public unsafe void setBufferElements(int p0, double p1, double p2, double p3, double p4) => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct CoreScopeMinusDark
{
    /// <summary>
    /// Same allocateBuffers shape.
    /// </summary>
    public unsafe void allocateBuffers(int p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// An index and two doubles.
    /// </summary>
    public unsafe void setBufferElements(int p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct CoreScope
{
    /// <summary>
    /// Same allocateBuffers shape.
    /// </summary>
    public unsafe void allocateBuffers(int p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// An index and three doubles.
    /// </summary>
    public unsafe void setBufferElements(int p0, double p1, double p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct CoreTransmission
{
    /// <summary>
    /// Same allocateBuffers shape. NativeMethods has a static form taking a pointer, and it also
    /// throws.
    /// </summary>
    public unsafe void allocateBuffers(int p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// An index and three doubles, matching NativeMethods.CoreTransmission_setBufferElements.
    /// </summary>
    public unsafe void setBufferElements(int p0, double p1, double p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct CorrelatedColorTemperature
{
    /// <summary>
    /// Takes a CIEColor pointer, the struct that AdvancedColor.computeReflectiveChromaticity fills
    /// in Colour.cs. A colour computed there cannot be taken further through this method.
    /// </summary>
    public unsafe double computeCorrelatedColorTemperature(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// A parameterless getter that returns double.
    /// </summary>
    public unsafe double getCorrelatedColorTemperature() => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct DominantWavelengthPurity
{
    /// <summary>
    /// Both getters return double and take no arguments.
    /// </summary>
    public unsafe double getDominantWavelength() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Also declared in NativeMethods with a pointer parameter, and it throws there too.
    /// </summary>
    public unsafe double getPurity() => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct FindBoundIndexException
{
}

public unsafe partial struct Gigahertz
{
}

public unsafe partial struct HunterLab
{
    /// <summary>
    /// HunterLab getters as instance methods. NativeMethods.HunterLab_get_a and the others match
    /// them and also throw.
    /// </summary>
    public unsafe double get_a() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Same signature as get_a.
    /// </summary>
    public unsafe double get_b() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Same signature as get_a.
    /// </summary>
    public unsafe double get_L() => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct IlluminantImporter
{
}

public unsafe partial struct IntegrationMethod
{
}

public unsafe partial struct Microns
{
}

internal unsafe partial class Module1
{
    /// <summary>
    /// Parameterless void entries of Module1.
    /// </summary>
    internal static unsafe void _app_exit_callback() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Same shape as _app_exit_callback.
    /// </summary>
    internal static unsafe void _exit_callback() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Declared to return bool, but the body throws before returning.
    /// </summary>
    internal static unsafe bool ye() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Same shape as the method above.
    /// </summary>
    internal static unsafe bool yf() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes no parameters.
    /// </summary>
    internal static unsafe void InitializeDefaultAppDomainCore() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes a pointer to the empty eight-byte LanguageSupport struct declared above.
    /// </summary>
    internal static unsafe void InitializeCore(global::LanguageSupport* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes no parameters and returns nothing.
    /// </summary>
    internal static unsafe void OnModuleLoadCountZero() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes an object. SetLockObject, GetLockObject and FreeLockObject all throw, so no lock
    /// object is ever stored or handed out.
    /// </summary>
    internal static unsafe void SetLockObject(object p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Declared to return object, but it throws instead.
    /// </summary>
    internal static unsafe object GetLockObject() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes no parameters and returns nothing.
    /// </summary>
    internal static unsafe void FreeLockObject() => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

internal unsafe partial class Module1
{
    /// <summary>
    /// The Assign and Destruct pairs for DoubleArray, IntArray, JString, CIEObserverArray and
    /// CIEIlluminantArray all throw, so none of those values can be copied or destroyed through
    /// Module1.
    /// </summary>
    internal static unsafe void DoubleArray_Assign(global::DoubleArray* p0, global::DoubleArray* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// The destroying half of the pair, and it throws as well.
    /// </summary>
    internal static unsafe void DoubleArray_Destruct(global::DoubleArray* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// The AdvancedAbsoluteIrradiance set of SetBufferElements, AllocateBuffers, MakeReference and
    /// Make_ appears in Module1 and again in SPAM.Natives with the same signatures. Both copies
    /// throw.
    /// </summary>
    internal static unsafe void AdvancedAbsoluteIrradiance_SetBufferElements(global::AdvancedAbsoluteIrradiance* p0, int p1, double p2, double p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes an int count.
    /// </summary>
    internal static unsafe void AdvancedAbsoluteIrradiance_AllocateBuffers(global::AdvancedAbsoluteIrradiance* p0, int p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes two pointers of the same type.
    /// </summary>
    internal static unsafe void AdvancedAbsoluteIrradiance_MakeReference(global::AdvancedAbsoluteIrradiance* p0, global::AdvancedAbsoluteIrradiance* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns a pointer, but no value is ever returned.
    /// </summary>
    internal static unsafe global::AdvancedAbsoluteIrradiance* Make_AdvancedAbsoluteIrradiance(global::AdvancedAbsoluteIrradiance* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// The AdvancedColor entries throw here, while Natives.Make_AdvancedColor in Colour.cs returns
    /// its pointer. Whether a call runs depends on whether it names Module1 or the unqualified
    /// Natives member.
    /// </summary>
    internal static unsafe void AdvancedColor_SetBufferElements(global::AdvancedColor* p0, int p1, double p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes an int count.
    /// </summary>
    internal static unsafe void AdvancedColor_AllocateBuffers(global::AdvancedColor* p0, int p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Two AdvancedColor pointers.
    /// </summary>
    internal static unsafe void AdvancedColor_MakeReference(global::AdvancedColor* p0, global::AdvancedColor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Same signature as the working Natives.Make_AdvancedColor, but in Module1, where it throws.
    /// </summary>
    internal static unsafe global::AdvancedColor* Make_AdvancedColor(global::AdvancedColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// An index and four doubles.
    /// </summary>
    internal static unsafe void AdvancedIrradianceCalibration_SetBufferElements(global::AdvancedIrradianceCalibration* p0, int p1, double p2, double p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void AdvancedIrradianceCalibration_AllocateBuffers(global::AdvancedIrradianceCalibration* p0, int p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void AdvancedIrradianceCalibration_MakeReference(global::AdvancedIrradianceCalibration* p0, global::AdvancedIrradianceCalibration* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe global::AdvancedIrradianceCalibration* Make_AdvancedIrradianceCalibration(global::AdvancedIrradianceCalibration* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// An index and a single double.
    /// </summary>
    internal static unsafe void AdvancedKubelkaMonk_SetBufferElements(global::AdvancedKubelkaMonk* p0, int p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes an int count.
    /// </summary>
    internal static unsafe void AdvancedKubelkaMonk_AllocateBuffers(global::AdvancedKubelkaMonk* p0, int p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void AdvancedKubelkaMonk_MakeReference(global::AdvancedKubelkaMonk* p0, global::AdvancedKubelkaMonk* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns a pointer, but no value is ever returned.
    /// </summary>
    internal static unsafe global::AdvancedKubelkaMonk* Make_AdvancedKubelkaMonk(global::AdvancedKubelkaMonk* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// The AdvancedPeakFinding_ entries repeat the struct's statics under a prefixed name.
    /// </summary>
    internal static unsafe double AdvancedPeakFinding_getPreviousPeakWavelength(global::AdvancedPeakFinding* p0, double p1, int p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// The struct declares no counterpart for this method, and it throws like the rest.
    /// </summary>
    internal static unsafe double AdvancedPeakFinding_getNextPeakWavelength(global::AdvancedPeakFinding* p0, double p1, int p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Same int, int, double parameters as the struct's getPreviousPeakIndex.
    /// </summary>
    internal static unsafe int AdvancedPeakFinding_getPreviousPeakIndex(global::AdvancedPeakFinding* p0, int p1, int p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe int AdvancedPeakFinding_getNextPeakIndex(global::AdvancedPeakFinding* p0, int p1, int p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPeakFinding_getPeakWavelengthClosestToWavelength(global::AdvancedPeakFinding* p0, double p1, int p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// The int second parameter means a double argument needs an explicit cast.
    /// </summary>
    internal static unsafe int AdvancedPeakFinding_getPeakIndexClosestToIndex(global::AdvancedPeakFinding* p0, int p1, int p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe int AdvancedPeakFinding_getPeakIndexClosestToWavelength(global::AdvancedPeakFinding* p0, double p1, int p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// IntArray's copy, which throws before reading either pointer.
    /// </summary>
    internal static unsafe void IntArray_Assign(global::IntArray* p0, global::IntArray* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void IntArray_Destruct(global::IntArray* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// An index and two doubles.
    /// </summary>
    internal static unsafe void AdvancedPeakFinding_SetBufferElements(global::AdvancedPeakFinding* p0, int p1, double p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes an int count.
    /// </summary>
    internal static unsafe void AdvancedPeakFinding_AllocateBuffers(global::AdvancedPeakFinding* p0, int p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void AdvancedPeakFinding_MakeReference(global::AdvancedPeakFinding* p0, global::AdvancedPeakFinding* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns a pointer, but no value is ever returned.
    /// </summary>
    internal static unsafe global::AdvancedPeakFinding* Make_AdvancedPeakFinding(global::AdvancedPeakFinding* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Same pair of overloads as the struct's, chosen by where the IntegrationMethod pointer
    /// appears in the call.
    /// </summary>
    internal static unsafe double AdvancedPhotometrics_computePARmicromolesPerMeterSquaredPerSeconds_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_computePARmicromolesPerMeterSquaredPerSeconds_VB6(global::AdvancedPhotometrics* p0, global::IntegrationMethod* p1, double p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Same overload pair for PAR micromoles.
    /// </summary>
    internal static unsafe double AdvancedPhotometrics_computePARmicromoles_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_computePARmicromoles_VB6(global::AdvancedPhotometrics* p0, global::IntegrationMethod* p1, double p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// One double after the pointer.
    /// </summary>
    internal static unsafe double AdvancedPhotometrics_computeMolesOfPhotons(global::AdvancedPhotometrics* p0, double p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_computeMolesOfPhotons_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_computeTotalPhotons(global::AdvancedPhotometrics* p0, double p1, double p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_computeTotalPhotons_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_computePhotonsPerCmSquaredPerSecond_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Same two-double shape as compute_Joules.
    /// </summary>
    internal static unsafe double AdvancedPhotometrics_compute_dBm(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_compute_dBm_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_computeElectronVolts_eV(global::AdvancedPhotometrics* p0, double p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_computeElectronVolts_eV_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_compute_Joules(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_compute_uJoules(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_compute_uJoules_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Two doubles.
    /// </summary>
    internal static unsafe double AdvancedPhotometrics_compute_Watt(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_compute_uWatt(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_compute_uWatt_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_compute_JoulesPerMSquared(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_compute_uJoulesPerCmSquared(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_compute_uJoulesPerCmSquared_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3, double p4) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_compute_WattPerMSquared_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_compute_uWattPerCmSquared_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, global::IntegrationMethod* p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Two doubles. The _VB6 form on the next line takes three.
    /// </summary>
    internal static unsafe double AdvancedPhotometrics_computeLuminanceCandelaPerSquareMeter(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_computeLuminanceCandelaPerSquareMeter_VB6(global::AdvancedPhotometrics* p0, double p1, double p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_computeIlluminanceLux(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_computeIlluminanceLux_VB6(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_computeLuminousIntensityCandela(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double AdvancedPhotometrics_computeLuminousIntensityCandela_VB6(global::AdvancedPhotometrics* p0, double p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// A single double after the pointer.
    /// </summary>
    internal static unsafe double AdvancedPhotometrics_computeLuminousFluxLumen_VB6(global::AdvancedPhotometrics* p0, double p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// An int and five doubles, the same as the struct's setBufferElements.
    /// </summary>
    internal static unsafe void AdvancedPhotometrics_SetBufferElements(global::AdvancedPhotometrics* p0, int p1, double p2, double p3, double p4, double p5, double p6) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void AdvancedPhotometrics_AllocateBuffers(global::AdvancedPhotometrics* p0, int p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void AdvancedPhotometrics_MakeReference(global::AdvancedPhotometrics* p0, global::AdvancedPhotometrics* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns a pointer, but no value is ever returned.
    /// </summary>
    internal static unsafe global::AdvancedPhotometrics* Make_AdvancedPhotometrics(global::AdvancedPhotometrics* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Only MakeReference and Make_ are declared for ArrayMath here.
    /// </summary>
    internal static unsafe void ArrayMath_MakeReference(global::ArrayMath* p0, global::ArrayMath* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe global::ArrayMath* Make_ArrayMath(global::ArrayMath* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// BlittableArrays.cs forwards ColorSpaceValueArray.Copy to this method, so that struct method
    /// throws as well.
    /// </summary>
    internal static unsafe void ColorSpaceValueArray_Copy(global::ColorSpaceValueArray* p0, global::ColorSpaceValueArray* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// ColorSpaceValueArray.FreeMemory forwards here, so freeing through it throws too.
    /// </summary>
    internal static unsafe void ColorSpaceValueArray_FreeMemory(global::ColorSpaceValueArray* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Static counterparts of CIE1960uv.get_u and get_v that take a pointer.
    /// </summary>
    internal static unsafe double CIE1960uv_get_v(global::CIE1960uv* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double CIE1960uv_get_u(global::CIE1960uv* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns a pointer, but no value is ever returned.
    /// </summary>
    internal static unsafe global::CIE1960uv* Make_CIE1960uv(global::CIE1960uv* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void CIE1960uv_MakeReference(global::CIE1960uv* p0, global::CIE1960uv* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// These CIEColor getters throw in Module1 and in Natives alike. CIEColor's own fields, which
    /// computeReflectiveChromaticity sets, are internal and are not read by these methods.
    /// </summary>
    internal static unsafe double getCIEColorLittleZ(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double getCIEColorLittleY(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double getCIEColorLittleX(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes a CIEColor pointer and an XYZColor pointer, two different structs.
    /// </summary>
    internal static unsafe double getCIEColorColorDifference(global::CIEColor* p0, global::XYZColor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double getCIEColorZ(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double getCIEColorY(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// One CIEColor pointer in and a double out.
    /// </summary>
    internal static unsafe double getCIEColorX(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double getCIEColorZReference(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double getCIEColorYReference(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Same shape as getCIEColorX.
    /// </summary>
    internal static unsafe double getCIEColorXReference(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Throws in Module1. Natives.Make_CIEColor in Colour.cs has the same signature and zeroes the
    /// block instead.
    /// </summary>
    internal static unsafe global::CIEColor* Make_CIEColor(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Two CIEColor pointers.
    /// </summary>
    internal static unsafe void CIEColor_MakeReference(global::CIEColor* p0, global::CIEColor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// JString's copy, which throws.
    /// </summary>
    internal static unsafe void JString_Assign(global::JString* p0, global::JString* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void JString_Destruct(global::JString* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// CIEObserverArray's Assign and Destruct both throw.
    /// </summary>
    internal static unsafe void CIEObserverArray_Assign(global::CIEObserverArray* p0, global::CIEObserverArray* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void CIEObserverArray_Destruct(global::CIEObserverArray* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// CIEIlluminantArray's Assign and Destruct both throw.
    /// </summary>
    internal static unsafe void CIEIlluminantArray_Assign(global::CIEIlluminantArray* p0, global::CIEIlluminantArray* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void CIEIlluminantArray_Destruct(global::CIEIlluminantArray* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// CIETestColorSampleArray.Copy in BlittableArrays.cs forwards here, so it throws.
    /// </summary>
    internal static unsafe void CIETestColorSampleArray_Copy(global::CIETestColorSampleArray* p0, global::CIETestColorSampleArray* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// CIETestColorSampleArray.FreeMemory forwards here and throws as well.
    /// </summary>
    internal static unsafe void CIETestColorSampleArray_FreeMemory(global::CIETestColorSampleArray* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns a pointer, but no value is ever returned.
    /// </summary>
    internal static unsafe global::CIEIlluminant* Make_CIEIlluminant(global::CIEIlluminant* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void CIEIlluminant_MakeReference(global::CIEIlluminant* p0, global::CIEIlluminant* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns short rather than bool.
    /// </summary>
    internal static unsafe short isCIEObserverFromRALTARA(global::CIEObserver* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns double for a CIEObserver pointer.
    /// </summary>
    internal static unsafe double getCIEObserverKm(global::CIEObserver* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Throws in Module1. Natives.Make_CIEObserver in Colour.cs sets table to -1 instead.
    /// </summary>
    internal static unsafe global::CIEObserver* Make_CIEObserver(global::CIEObserver* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void CIEObserver_MakeReference(global::CIEObserver* p0, global::CIEObserver* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns int.
    /// </summary>
    internal static unsafe int getCIETestColorSampleSampleNumber(global::CIETestColorSample* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void CIETestColorSample_MakeReference(global::CIETestColorSample* p0, global::CIETestColorSample* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns a pointer, but no value is ever returned.
    /// </summary>
    internal static unsafe global::CIETestColorSample* Make_CIETestColorSample(global::CIETestColorSample* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Two ColorSpaceValue pointers.
    /// </summary>
    internal static unsafe void ColorSpaceValue_MakeReference(global::ColorSpaceValue* p0, global::ColorSpaceValue* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe global::ColorSpaceValue* Make_ColorSpaceValue(global::ColorSpaceValue* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns short rather than bool.
    /// </summary>
    internal static unsafe short Illuminant_IsFromRALTARA(global::Illuminant* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Throws in Module1. Natives.Make_Illuminant in Colour.cs sets table to -1 instead.
    /// </summary>
    internal static unsafe global::Illuminant* Make_Illuminant(global::Illuminant* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void Illuminant_MakeReference(global::Illuminant* p0, global::Illuminant* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Compares two IntegrationMethod pointers and returns short.
    /// </summary>
    internal static unsafe short IntegrationMethod_Equals(global::IntegrationMethod* p0, global::IntegrationMethod* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns int.
    /// </summary>
    internal static unsafe int IntegrationMethodGetIntegrationMode(global::IntegrationMethod* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns a pointer, but no value is ever returned.
    /// </summary>
    internal static unsafe global::IntegrationMethod* Make_IntegrationMethod(global::IntegrationMethod* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void IntegrationMethod_MakeReference(global::IntegrationMethod* p0, global::IntegrationMethod* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// SpectrumPeakArray.Copy in BlittableArrays.cs forwards here.
    /// </summary>
    internal static unsafe void SpectrumPeakArray_Copy(global::SpectrumPeakArray* p0, global::SpectrumPeakArray* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// SpectrumPeakArray.FreeMemory forwards here.
    /// </summary>
    internal static unsafe void SpectrumPeakArray_FreeMemory(global::SpectrumPeakArray* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Each SpectrumPeak getter takes only the pointer. GetPixelNumber returns int, and the others
    /// return double.
    /// </summary>
    internal static unsafe double SpectrumPeakGetEnclosingWidth(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double SpectrumPeakGetPeakXValue(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// The int-valued getter of the set.
    /// </summary>
    internal static unsafe int SpectrumPeakGetPixelNumber(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double SpectrumPeakGetIntegral(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double SpectrumPeakGetCentroid(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns a double.
    /// </summary>
    internal static unsafe double SpectrumPeakGetCenterWavelength(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double SpectrumPeakGetPixelFullWidthAtQuarterMaximum(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns a double.
    /// </summary>
    internal static unsafe double SpectrumPeakGetPixelFullWidthAtHalfMaximum(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double SpectrumPeakGetWavelengthFullWidthAtQuarterMaximum(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double SpectrumPeakGetWavelengthFullWidthAtHalfMaximum(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns a pointer, but no value is ever returned.
    /// </summary>
    internal static unsafe global::SpectrumPeak* Make_SpectrumPeak(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Adds an IntegrationMethod pointer to the int that Initialize_VB6 takes.
    /// </summary>
    internal static unsafe void SpectrumPeak_Initialize2_VB6(global::SpectrumPeak* p0, int p1, global::IntegrationMethod* p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes one int after the pointer.
    /// </summary>
    internal static unsafe void SpectrumPeak_Initialize_VB6(global::SpectrumPeak* p0, int p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// An index and two doubles.
    /// </summary>
    internal static unsafe void SpectrumPeak_SetBufferElements(global::SpectrumPeak* p0, int p1, double p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Takes an int count.
    /// </summary>
    internal static unsafe void SpectrumPeak_AllocateBuffers(global::SpectrumPeak* p0, int p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void SpectrumPeak_MakeReference(global::SpectrumPeak* p0, global::SpectrumPeak* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// sbyte* is the C# form of an unmanaged byte string pointer. The method throws before reading
    /// it.
    /// </summary>
    internal static unsafe void convertMarshalToJstring(global::JString* p0, sbyte* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// First XYZColor_MakeReference overload, which a CIEColor pointer as second argument selects.
    /// </summary>
    internal static unsafe void XYZColor_MakeReference(global::XYZColor* p0, global::CIEColor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double XYZColor_GetLittleZ(global::XYZColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double XYZColor_GetLittleY(global::XYZColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double XYZColor_GetLittleX(global::XYZColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Two XYZColor pointers, where getCIEColorColorDifference mixes CIEColor and XYZColor.
    /// </summary>
    internal static unsafe double XYZColor_GetColorDifference(global::XYZColor* p0, global::XYZColor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double XYZColor_GetZ(global::XYZColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe double XYZColor_GetY(global::XYZColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns a double.
    /// </summary>
    internal static unsafe double XYZColor_GetX(global::XYZColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns a pointer, but no value is ever returned.
    /// </summary>
    internal static unsafe global::XYZColor* Make_XYZColor(global::XYZColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Second overload, which an XYZColor pointer as second argument selects. Both throw, and
    /// Natives declares the same pair.
    /// </summary>
    internal static unsafe void XYZColor_MakeReference(global::XYZColor* p0, global::XYZColor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// A pointer typed AdvancedColor*, AdvancedPeakFinding*, CIEColor* or Illuminant* selects its
    /// exact overload, and any other pointer converts to void* and selects the last one. All five
    /// throw, unlike the unqualified delete that binds to Natives.delete and frees.
    /// </summary>
    internal static unsafe void delete(global::AdvancedColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void delete(global::AdvancedPeakFinding* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void delete(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    internal static unsafe void delete(global::Illuminant* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Catches every pointer type without an overload of its own.
    /// </summary>
    internal static unsafe void delete(void* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// An int argument such as 48 selects this overload and would yield CIEColor*. A ulong such as
    /// 48UL selects the next one, and a uint converts only to ulong and selects it too.
    /// Natives.@new(ulong) is a different method that allocates.
    /// </summary>
    internal static unsafe global::CIEColor* @new(int p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Returns CIEObserver*, but no value is ever returned.
    /// </summary>
    internal static unsafe global::CIEObserver* @new(ulong p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct NumericalMethods
{
    /// <summary>
    /// Takes uint parameters, so a negative int constant does not convert.
    /// NativeMethods.NumericalMethods_computeCombinations takes int instead.
    /// </summary>
    public unsafe int computeCombinations(uint p0, uint p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    /// <summary>
    /// Same uint parameters as computeCombinations.
    /// </summary>
    public unsafe int computePermutations(uint p0, uint p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
}

public unsafe partial struct ObserverImporter
{
}

public unsafe partial struct PhysicalConstants
{
}

public unsafe partial struct Pixels
{
}

public unsafe partial struct PreNonUnityCorrection
{
}

public unsafe partial struct PreReferenceMonitor
{
}

public unsafe partial struct RALTARASignature
{
}

public unsafe partial struct RamanShift
{
}

public unsafe partial struct TimeDerivativeModel
{
}

public unsafe partial struct Wavenumbers
{
}

public unsafe partial struct XYZColor
{
}

public unsafe partial struct uvwPrime
{
}

public unsafe partial struct xyYColor
{
}

public unsafe partial struct xyz_Color
{
}


namespace SPAM
{
    public unsafe partial class CCoAdvancedAbsoluteIrradiance
    {
        /// <summary>
        /// Ignores disposing, so calling it from Dispose or from a finalizer, and calling it more
        /// than once, has no effect.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoAdvancedColor
    {
        /// <summary>
        /// Empty like the method above, so repeated calls have no effect.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoAdvancedIrradianceCalibration
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoAdvancedKubelkaMonk
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoAdvancedPeakFinding
    {
        /// <summary>
        /// Same empty body. NETAdvancedPeakFinding is not given a Dispose here.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoAdvancedPhotometrics
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoArrayMath
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoCIE1960uv
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoCIEConstantFileReader
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoCIEConstantFileWriter
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoCIEConstants
    {
        /// <summary>
        /// Empty, unlike NETCIEConstants.Dispose in Colour.cs, which frees its pointer through
        /// NativeHeap.free.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoCIEDaylightSPDFactors
    {
        /// <summary>
        /// Unlike the empty Dispose bodies around it, this throws, so tearing down a
        /// CCoCIEDaylightSPDFactors through it fails.
        /// </summary>
        public unsafe void destroyUnmanagedObject() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    }

    public unsafe partial class CCoCIELAB
    {
        /// <summary>
        /// Empty, while NETCIELAB.Dispose in Colour.cs frees its block.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoCIEWhitenessTint
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoColorRenderingIndex
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoColorSpaceDescriptor
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoComplexNumber
    {
        /// <summary>
        /// Empty here, while NETComplexNumber.Dispose below does free a block.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoCoreAbsorbance
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoCoreBase
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoCoreBlackbodySpectrum
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoCoreCIERelativeDaylightSpectrum
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoCoreReflection
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoCoreRelativeIrradiance
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoCoreScopeMinusDark
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoCoreScope
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoCoreTransmission
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoCorrelatedColorTemperature
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoDominantWavelengthPurity
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoFindBoundIndexException
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoGigahertz
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoHunterLab
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoIlluminantImporter
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoMicrons
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoNumericalMethods
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoObserverImporter
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoPhysicalConstants
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoPixels
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoPreNonUnityCorrection
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoPreReferenceMonitor
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoRALTARASignature
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoRamanShift
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class CCoSpectralMath
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETAdvancedAbsoluteIrradiance
    {
        /// <summary>
        /// Same empty body. disposing is ignored.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETAdvancedIrradianceCalibration
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETAdvancedKubelkaMonk
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETAdvancedPhotometrics
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETArrayMath
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETCIE1960uv
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETCIEConstantFileReader
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETCIEConstantFileWriter
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETCIEDaylightSPDFactors
    {
        /// <summary>
        /// Throws, unlike the Dispose methods, so releasing a NETCIEDaylightSPDFactors through it
        /// fails.
        /// </summary>
        public unsafe void releaseUnmanagedObject() => throw new NotSupportedException(global::SPAM.NotHere.Message);
    }

    public unsafe partial class NETCIEWhitenessTint
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETColorRenderingIndex
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETColorSpaceDescriptor
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETComplexNumber
    {
        /// <summary>
        /// NETComplexNumber and the NETCore* wrappers below free with Marshal.FreeHGlobal. The
        /// pointer must therefore come from Marshal.AllocHGlobal, as NativeHeap.allocate's blocks
        /// do.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // Together with the reset below, this null check makes a second Dispose a no-op
            // instead of a second free.
            if (_pComplexNumber != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pComplexNumber));
                _pComplexNumber = null;
            }
        }
    }

    public unsafe partial class NETCoreAbsorbance
    {
        /// <summary>
        /// Same free and reset pattern for the CoreAbsorbance block.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pCoreAbsorbance != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pCoreAbsorbance));
                _pCoreAbsorbance = null;
            }
        }
    }

    public unsafe partial class NETCoreBase
    {
        /// <summary>
        /// Same pattern.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pCoreBase != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pCoreBase));
                _pCoreBase = null;
            }
        }
    }

    public unsafe partial class NETCoreBlackbodySpectrum
    {
        /// <summary>
        /// Same pattern.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pCoreBlackbodySpectrum != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pCoreBlackbodySpectrum));
                _pCoreBlackbodySpectrum = null;
            }
        }
    }

    public unsafe partial class NETCoreCIERelativeDaylightSpectrum
    {
        /// <summary>
        /// Same pattern.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pCoreCIERelativeDaylightSpectrum != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pCoreCIERelativeDaylightSpectrum));
                _pCoreCIERelativeDaylightSpectrum = null;
            }
        }
    }

    public unsafe partial class NETCoreRelativeIrradiance
    {
        /// <summary>
        /// Same pattern.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pCoreRelativeIrradiance != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pCoreRelativeIrradiance));
                _pCoreRelativeIrradiance = null;
            }
        }
    }

    public unsafe partial class NETCoreScopeMinusDark
    {
        /// <summary>
        /// Same pattern.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pCoreScopeMinusDark != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pCoreScopeMinusDark));
                _pCoreScopeMinusDark = null;
            }
        }
    }

    public unsafe partial class NETCoreScope
    {
        /// <summary>
        /// Same pattern.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pCoreScope != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pCoreScope));
                _pCoreScope = null;
            }
        }
    }

    public unsafe partial class NETCoreTransmission
    {
        /// <summary>
        /// Same pattern.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pCoreTransmission != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pCoreTransmission));
                _pCoreTransmission = null;
            }
        }
    }

    public unsafe partial class NETCorrelatedColorTemperature
    {
        /// <summary>
        /// Same pattern.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pCorrelatedColorTemperature != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pCorrelatedColorTemperature));
                _pCorrelatedColorTemperature = null;
            }
        }
    }

    public unsafe partial class NETDominantWavelengthPurity
    {
        /// <summary>
        /// Same pattern.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pDominantWavelengthPurity != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pDominantWavelengthPurity));
                _pDominantWavelengthPurity = null;
            }
        }
    }

    public unsafe partial class NETFindBoundIndexException
    {
        /// <summary>
        /// Same pattern.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pFindBoundIndexException != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pFindBoundIndexException));
                _pFindBoundIndexException = null;
            }
        }
    }

    public unsafe partial class NETGigahertz
    {
        /// <summary>
        /// Same pattern.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pGigahertz != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pGigahertz));
                _pGigahertz = null;
            }
        }
    }

    public unsafe partial class NETHunterLab
    {
        /// <summary>
        /// Same pattern.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pHunterLab != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pHunterLab));
                _pHunterLab = null;
            }
        }
    }

    public unsafe partial class NETIlluminantImporter
    {
        /// <summary>
        /// Same pattern.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pIlluminantImporter != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pIlluminantImporter));
                _pIlluminantImporter = null;
            }
        }
    }

    public unsafe partial class NETMicrons
    {
        /// <summary>
        /// Same pattern, and the last wrapper in this file that frees anything.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pMicrons != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pMicrons));
                _pMicrons = null;
            }
        }
    }

    public unsafe partial class NETOOISignature
    {
        /// <summary>
        /// Empty again. Nothing is freed for this wrapper.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETObserverImporter
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETPhysicalConstants
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETPixels
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETPreNonUnityCorrection
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETPreReferenceMonitor
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    public unsafe partial class NETRamanShift
    {
        /// <summary>
        /// Same empty body.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            // No native object can exist to release: the native half that would construct it is not here.
        }
    }

    internal static unsafe partial class NativeMethods
    {
        /// <summary>
        /// NativeMethods holds static entries named with the type as prefix. This one takes the
        /// pointer that the instance CoreTransmission.allocateBuffers does not, and both throw.
        /// </summary>
        public static unsafe void CoreTransmission_allocateBuffers(global::CoreTransmission* p0, int p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Two CoreTransmission pointers.
        /// </summary>
        public static unsafe void CoreTransmission_Assign(global::CoreTransmission* p0, global::CoreTransmission* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a pointer, but no value is ever returned.
        /// </summary>
        public static unsafe global::CoreTransmission* CoreTransmission_Construct(global::CoreTransmission* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// An index and three doubles.
        /// </summary>
        public static unsafe void CoreTransmission_setBufferElements(global::CoreTransmission* p0, int p1, double p2, double p3, double p4) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Copies nothing, because it throws first.
        /// </summary>
        public static unsafe void CorrelatedColorTemperature_Assign(global::CorrelatedColorTemperature* p0, global::CorrelatedColorTemperature* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Takes a CIEColor pointer, like the instance computeCorrelatedColorTemperature.
        /// </summary>
        public static unsafe double CorrelatedColorTemperature_computeCorrelatedColorTemperature(global::CorrelatedColorTemperature* p0, global::CIEColor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::CorrelatedColorTemperature* CorrelatedColorTemperature_Construct(global::CorrelatedColorTemperature* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a double.
        /// </summary>
        public static unsafe double CorrelatedColorTemperature_getCorrelatedColorTemperature(global::CorrelatedColorTemperature* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// DominantWavelengthPurity has assign, construct and two getters here.
        /// </summary>
        public static unsafe void DominantWavelengthPurity_Assign(global::DominantWavelengthPurity* p0, global::DominantWavelengthPurity* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::DominantWavelengthPurity* DominantWavelengthPurity_Construct(global::DominantWavelengthPurity* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a double.
        /// </summary>
        public static unsafe double DominantWavelengthPurity_getDominantWavelength(global::DominantWavelengthPurity* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double DominantWavelengthPurity_getPurity(global::DominantWavelengthPurity* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// FindBoundIndexException has only assign and construct.
        /// </summary>
        public static unsafe void FindBoundIndexException_Assign(global::FindBoundIndexException* p0, global::FindBoundIndexException* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::FindBoundIndexException* FindBoundIndexException_Construct(global::FindBoundIndexException* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Gigahertz has only assign and construct.
        /// </summary>
        public static unsafe void Gigahertz_Assign(global::Gigahertz* p0, global::Gigahertz* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::Gigahertz* Gigahertz_Construct(global::Gigahertz* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// HunterLab has assign, construct and three getters.
        /// </summary>
        public static unsafe void HunterLab_Assign(global::HunterLab* p0, global::HunterLab* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::HunterLab* HunterLab_Construct(global::HunterLab* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Matches the instance HunterLab.get_a.
        /// </summary>
        public static unsafe double HunterLab_get_a(global::HunterLab* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double HunterLab_get_b(global::HunterLab* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double HunterLab_get_L(global::HunterLab* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// IlluminantImporter has only assign and construct.
        /// </summary>
        public static unsafe void IlluminantImporter_Assign(global::IlluminantImporter* p0, global::IlluminantImporter* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::IlluminantImporter* IlluminantImporter_Construct(global::IlluminantImporter* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Microns has only assign and construct.
        /// </summary>
        public static unsafe void Microns_Assign(global::Microns* p0, global::Microns* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::Microns* Microns_Construct(global::Microns* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// NumericalMethods has assign, construct and three computations.
        /// </summary>
        public static unsafe void NumericalMethods_Assign(global::NumericalMethods* p0, global::NumericalMethods* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Takes int parameters, where the instance computeCombinations takes uint.
        /// </summary>
        public static unsafe int NumericalMethods_computeCombinations(global::NumericalMethods* p0, int p1, int p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// int parameters, like computeCombinations.
        /// </summary>
        public static unsafe int NumericalMethods_computePermutations(global::NumericalMethods* p0, int p1, int p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::NumericalMethods* NumericalMethods_Construct(global::NumericalMethods* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Five doubles in and a double out. AdvancedColor.Table in Colour.cs interpolates on its
        /// own and does not call this.
        /// </summary>
        public static unsafe double NumericalMethods_linearInterpolation(global::NumericalMethods* p0, double p1, double p2, double p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// ObserverImporter has only assign and construct here, and again in
        /// SPAM.CPP.ObserverImporter_.
        /// </summary>
        public static unsafe void ObserverImporter_Assign(global::ObserverImporter* p0, global::ObserverImporter* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::ObserverImporter* ObserverImporter_Construct(global::ObserverImporter* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// One operatorDelete per listed pointer type, with no void* overload. A pointer of a type
        /// not listed, such as CIEColor*, matches no overload and fails to compile.
        /// </summary>
        public static unsafe void operatorDelete(global::CoreTransmission* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void operatorDelete(global::CorrelatedColorTemperature* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void operatorDelete(global::DominantWavelengthPurity* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void operatorDelete(global::FindBoundIndexException* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void operatorDelete(global::Gigahertz* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void operatorDelete(global::HunterLab* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void operatorDelete(global::IlluminantImporter* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void operatorDelete(global::Microns* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void operatorDelete(global::NumericalMethods* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void operatorDelete(global::ObserverImporter* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// PhysicalConstants overload.
        /// </summary>
        public static unsafe void operatorDelete(global::PhysicalConstants* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void operatorDelete(global::Pixels* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void operatorDelete(global::PreNonUnityCorrection* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void operatorDelete(global::PreReferenceMonitor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void operatorDelete(global::RALTARASignature* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void operatorDelete(global::RamanShift* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void operatorDelete(global::TimeDerivativeModel* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void operatorDelete(global::uvwPrime* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void operatorDelete(global::xyYColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// The last overload, for xyz_Color.
        /// </summary>
        public static unsafe void operatorDelete(global::xyz_Color* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// The only operatorNew, with a single ulong parameter, returning CoreTransmission*.
        /// </summary>
        public static unsafe global::CoreTransmission* operatorNew(ulong p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// PhysicalConstants has assign, construct and five getters, duplicated in
        /// SPAM.CPP.PhysicalConstants_.
        /// </summary>
        public static unsafe void PhysicalConstants_Assign(global::PhysicalConstants* p0, global::PhysicalConstants* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::PhysicalConstants* PhysicalConstants_Construct(global::PhysicalConstants* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Each getter takes only the pointer and returns double.
        /// </summary>
        public static unsafe double PhysicalConstants_getAvagadrosNumber(global::PhysicalConstants* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double PhysicalConstants_getBoltzmannsConstant(global::PhysicalConstants* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double PhysicalConstants_getJoulesPerElectronVolt(global::PhysicalConstants* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double PhysicalConstants_getPlancksConstant(global::PhysicalConstants* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a double.
        /// </summary>
        public static unsafe double PhysicalConstants_getSpeedOfLight(global::PhysicalConstants* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Pixels has only assign and construct.
        /// </summary>
        public static unsafe void Pixels_Assign(global::Pixels* p0, global::Pixels* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::Pixels* Pixels_Construct(global::Pixels* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// PreNonUnityCorrection has only assign and construct.
        /// </summary>
        public static unsafe void PreNonUnityCorrection_Assign(global::PreNonUnityCorrection* p0, global::PreNonUnityCorrection* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::PreNonUnityCorrection* PreNonUnityCorrection_Construct(global::PreNonUnityCorrection* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// PreReferenceMonitor has only assign and construct.
        /// </summary>
        public static unsafe void PreReferenceMonitor_Assign(global::PreReferenceMonitor* p0, global::PreReferenceMonitor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::PreReferenceMonitor* PreReferenceMonitor_Construct(global::PreReferenceMonitor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// RALTARASignature has only assign and construct.
        /// </summary>
        public static unsafe void RALTARASignature_Assign(global::RALTARASignature* p0, global::RALTARASignature* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::RALTARASignature* RALTARASignature_Construct(global::RALTARASignature* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// RamanShift has only assign and construct.
        /// </summary>
        public static unsafe void RamanShift_Assign(global::RamanShift* p0, global::RamanShift* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::RamanShift* RamanShift_Construct(global::RamanShift* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// TimeDerivativeModel has assign, construct and one getter.
        /// </summary>
        public static unsafe void TimeDerivativeModel_Assign(global::TimeDerivativeModel* p0, global::TimeDerivativeModel* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::TimeDerivativeModel* TimeDerivativeModel_Construct(global::TimeDerivativeModel* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns int.
        /// </summary>
        public static unsafe int TimeDerivativeModel_getDerivativeOrder(global::TimeDerivativeModel* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// uvwPrime has assign, construct and five double getters.
        /// </summary>
        public static unsafe void uvwPrime_Assign(global::uvwPrime* p0, global::uvwPrime* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::uvwPrime* uvwPrime_Construct(global::uvwPrime* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double uvwPrime_get_uPrime(global::uvwPrime* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double uvwPrime_get_vPrime(global::uvwPrime* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double uvwPrime_get_wPrime(global::uvwPrime* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a double.
        /// </summary>
        public static unsafe double uvwPrime_getHue(global::uvwPrime* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double uvwPrime_getSaturation(global::uvwPrime* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// xyYColor has only assign and construct.
        /// </summary>
        public static unsafe void xyYColor_Assign(global::xyYColor* p0, global::xyYColor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::xyYColor* xyYColor_Construct(global::xyYColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// xyz_Color has assign, construct and three getters.
        /// </summary>
        public static unsafe void xyz_Color_Assign(global::xyz_Color* p0, global::xyz_Color* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::xyz_Color* xyz_Color_Construct(global::xyz_Color* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a double, and is repeated as SPAM.CPP.xyz_Color_.get_x.
        /// </summary>
        public static unsafe double xyz_Color_get_x(global::xyz_Color* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double xyz_Color_get_y(global::xyz_Color* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double xyz_Color_get_z(global::xyz_Color* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    }

    internal static unsafe partial class Natives
    {
        public static unsafe void AdvancedAbsoluteIrradiance_AllocateBuffers(global::AdvancedAbsoluteIrradiance* p0, int p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void AdvancedAbsoluteIrradiance_MakeReference(global::AdvancedAbsoluteIrradiance* p0, global::AdvancedAbsoluteIrradiance* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void AdvancedAbsoluteIrradiance_SetBufferElements(global::AdvancedAbsoluteIrradiance* p0, int p1, double p2, double p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Throws even though Natives.Make_AdvancedColor in Colour.cs succeeds.
        /// </summary>
        public static unsafe void AdvancedColor_AllocateBuffers(global::AdvancedColor* p0, int p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void AdvancedColor_MakeReference(global::AdvancedColor* p0, global::AdvancedColor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void AdvancedColor_SetBufferElements(global::AdvancedColor* p0, int p1, double p2, double p3) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Same set as in Module1 for AdvancedIrradianceCalibration.
        /// </summary>
        public static unsafe void AdvancedIrradianceCalibration_AllocateBuffers(global::AdvancedIrradianceCalibration* p0, int p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void AdvancedIrradianceCalibration_MakeReference(global::AdvancedIrradianceCalibration* p0, global::AdvancedIrradianceCalibration* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void AdvancedIrradianceCalibration_SetBufferElements(global::AdvancedIrradianceCalibration* p0, int p1, double p2, double p3, double p4, double p5) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Same set as in Module1 for AdvancedKubelkaMonk.
        /// </summary>
        public static unsafe void AdvancedKubelkaMonk_AllocateBuffers(global::AdvancedKubelkaMonk* p0, int p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void AdvancedKubelkaMonk_MakeReference(global::AdvancedKubelkaMonk* p0, global::AdvancedKubelkaMonk* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void AdvancedKubelkaMonk_SetBufferElements(global::AdvancedKubelkaMonk* p0, int p1, double p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// These parameterless static destroyUnmanagedObject entries carry no pointer, so they
        /// could not tell which object to destroy, and they throw.
        /// </summary>
        public static unsafe void CIEIlluminant_destroyUnmanagedObject() => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void CIEObserver_destroyUnmanagedObject() => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void CIETestColorSample_destroyUnmanagedObject() => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void ColorSpaceValue_destroyUnmanagedObject() => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void IntegrationMethod_destroyUnmanagedObject() => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void SpectrumPeak_destroyUnmanagedObject() => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void Illuminant_destroyUnmanagedObject() => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void XYZColor_destroyUnmanagedObject() => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Throws, while Delete_CIEColor in Colour.cs frees a CIEColor.
        /// </summary>
        public static unsafe void CIEColor_destroyUnmanagedObject() => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Two CIEColor pointers.
        /// </summary>
        public static unsafe void CIEColor_MakeReference(global::CIEColor* p0, global::CIEColor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void CIEIlluminant_MakeReference(global::CIEIlluminant* p0, global::CIEIlluminant* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void CIEObserver_MakeReference(global::CIEObserver* p0, global::CIEObserver* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void CIETestColorSample_MakeReference(global::CIETestColorSample* p0, global::CIETestColorSample* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void ColorSpaceValue_MakeReference(global::ColorSpaceValue* p0, global::ColorSpaceValue* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Same signature as Module1.convertMarshalToJstring.
        /// </summary>
        public static unsafe void convertMarshalToJstring(global::JString* p0, sbyte* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// These Delete_ entries throw, while Delete_CIEObserver, Delete_Illuminant and
        /// Delete_CIEColor in Colour.cs free through delete.
        /// </summary>
        public static unsafe void Delete_CIEIlluminant(global::CIEIlluminant* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void Delete_CIETestColorSample(global::CIETestColorSample* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void Delete_ColorSpaceValue(global::ColorSpaceValue* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void Delete_IntegrationMethod(global::IntegrationMethod* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Wavenumbers is declared in this file without fields.
        /// </summary>
        public static unsafe void Delete_Wavenumbers(global::Wavenumbers* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Throws, unlike the working Delete_ helpers.
        /// </summary>
        public static unsafe void Delete_XYZColor(global::XYZColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Takes no arguments at all, as does ReleaseUnmanagedObject further down.
        /// </summary>
        public static unsafe void destroyUnmanagedObject() => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Mixes CIEColor and XYZColor pointers, like the Module1 declaration.
        /// </summary>
        public static unsafe double getCIEColorColorDifference(global::CIEColor* p0, global::XYZColor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double getCIEColorLittleX(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double getCIEColorLittleY(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double getCIEColorLittleZ(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a double for a CIEColor pointer.
        /// </summary>
        public static unsafe double getCIEColorX(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double getCIEColorXReference(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double getCIEColorY(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double getCIEColorYReference(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double getCIEColorZ(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double getCIEColorZReference(global::CIEColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a double.
        /// </summary>
        public static unsafe double getCIEObserverKm(global::CIEObserver* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns int.
        /// </summary>
        public static unsafe int getCIETestColorSampleSampleNumber(global::CIETestColorSample* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns short rather than bool.
        /// </summary>
        public static unsafe short Illuminant_IsFromRALTARA(global::Illuminant* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void Illuminant_MakeReference(global::Illuminant* p0, global::Illuminant* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns short.
        /// </summary>
        public static unsafe short IntegrationMethod_Equals(global::IntegrationMethod* p0, global::IntegrationMethod* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void IntegrationMethod_MakeReference(global::IntegrationMethod* p0, global::IntegrationMethod* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns int.
        /// </summary>
        public static unsafe int IntegrationMethodGetIntegrationMode(global::IntegrationMethod* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns short.
        /// </summary>
        public static unsafe short isCIEObserverFromRALTARA(global::CIEObserver* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// These Make_ entries throw, unlike Make_CIEObserver, Make_Illuminant, Make_AdvancedColor
        /// and Make_CIEColor of this same class.
        /// </summary>
        public static unsafe global::AdvancedAbsoluteIrradiance* Make_AdvancedAbsoluteIrradiance(global::AdvancedAbsoluteIrradiance* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::AdvancedIrradianceCalibration* Make_AdvancedIrradianceCalibration(global::AdvancedIrradianceCalibration* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::AdvancedKubelkaMonk* Make_AdvancedKubelkaMonk(global::AdvancedKubelkaMonk* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a pointer, but no value is ever returned.
        /// </summary>
        public static unsafe global::CIEIlluminant* Make_CIEIlluminant(global::CIEIlluminant* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::CIETestColorSample* Make_CIETestColorSample(global::CIETestColorSample* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::ColorSpaceValue* Make_ColorSpaceValue(global::ColorSpaceValue* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::IntegrationMethod* Make_IntegrationMethod(global::IntegrationMethod* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// The construction entry for SpectralMath. SPAM.CPP.SpectralMath_ has only Assign.
        /// </summary>
        public static unsafe global::SpectralMath* Make_SpectralMath(global::SpectralMath* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::Wavenumbers* Make_Wavenumbers(global::Wavenumbers* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a pointer, but no value is ever returned.
        /// </summary>
        public static unsafe global::XYZColor* Make_XYZColor(global::XYZColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Parameterless, like destroyUnmanagedObject.
        /// </summary>
        public static unsafe void ReleaseUnmanagedObject() => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Two SpectralMath pointers.
        /// </summary>
        public static unsafe void SpectralMath_MakeReference(global::SpectralMath* p0, global::SpectralMath* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Only the Initialize2 form is declared in Natives, and Module1 also has Initialize_VB6.
        /// </summary>
        public static unsafe void SpectrumPeak_Initialize2_VB6(global::SpectrumPeak* p0, int p1, global::IntegrationMethod* p2) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe void SpectrumPeak_MakeReference(global::SpectrumPeak* p0, global::SpectrumPeak* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// The SpectrumPeak getters repeat Module1's with the same signatures.
        /// </summary>
        public static unsafe double SpectrumPeakGetCenterWavelength(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double SpectrumPeakGetCentroid(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double SpectrumPeakGetEnclosingWidth(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double SpectrumPeakGetIntegral(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double SpectrumPeakGetPeakXValue(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double SpectrumPeakGetPixelFullWidthAtHalfMaximum(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double SpectrumPeakGetPixelFullWidthAtQuarterMaximum(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// The only int-valued getter in this group.
        /// </summary>
        public static unsafe int SpectrumPeakGetPixelNumber(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double SpectrumPeakGetWavelengthFullWidthAtHalfMaximum(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double SpectrumPeakGetWavelengthFullWidthAtQuarterMaximum(global::SpectrumPeak* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Two Wavenumbers pointers.
        /// </summary>
        public static unsafe void Wavenumbers_MakeReference(global::Wavenumbers* p0, global::Wavenumbers* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Two XYZColor pointers.
        /// </summary>
        public static unsafe double XYZColor_GetColorDifference(global::XYZColor* p0, global::XYZColor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double XYZColor_GetLittleX(global::XYZColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double XYZColor_GetLittleY(global::XYZColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double XYZColor_GetLittleZ(global::XYZColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a double.
        /// </summary>
        public static unsafe double XYZColor_GetX(global::XYZColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double XYZColor_GetY(global::XYZColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double XYZColor_GetZ(global::XYZColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// The same overload pair as in Module1. A CIEColor second argument selects this one.
        /// </summary>
        public static unsafe void XYZColor_MakeReference(global::XYZColor* p0, global::CIEColor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// An XYZColor second argument selects this one, and both throw.
        /// </summary>
        public static unsafe void XYZColor_MakeReference(global::XYZColor* p0, global::XYZColor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    }
}

namespace SPAM.CPP
{
    internal static unsafe partial class ObserverImporter_
    {
        /// <summary>
        /// Each SPAM.CPP static class holds the entries for one struct, with the same signatures as
        /// NativeMethods' prefixed methods. Both sets throw.
        /// </summary>
        public static unsafe void Assign(global::ObserverImporter* p0, global::ObserverImporter* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a pointer, but no value is ever returned.
        /// </summary>
        public static unsafe global::ObserverImporter* Construct(global::ObserverImporter* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    }

    internal static unsafe partial class PhysicalConstants_
    {
        /// <summary>
        /// PhysicalConstants_ repeats NativeMethods' PhysicalConstants entries.
        /// </summary>
        public static unsafe void Assign(global::PhysicalConstants* p0, global::PhysicalConstants* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::PhysicalConstants* Construct(global::PhysicalConstants* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Takes the pointer and returns a double.
        /// </summary>
        public static unsafe double getAvagadrosNumber(global::PhysicalConstants* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double getBoltzmannsConstant(global::PhysicalConstants* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double getJoulesPerElectronVolt(global::PhysicalConstants* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double getPlancksConstant(global::PhysicalConstants* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a double.
        /// </summary>
        public static unsafe double getSpeedOfLight(global::PhysicalConstants* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    }

    internal static unsafe partial class Pixels_
    {
        /// <summary>
        /// Pixels_ has Assign and Construct only.
        /// </summary>
        public static unsafe void Assign(global::Pixels* p0, global::Pixels* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::Pixels* Construct(global::Pixels* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    }

    internal static unsafe partial class PreNonUnityCorrection_
    {
        /// <summary>
        /// Assign and Construct only.
        /// </summary>
        public static unsafe void Assign(global::PreNonUnityCorrection* p0, global::PreNonUnityCorrection* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::PreNonUnityCorrection* Construct(global::PreNonUnityCorrection* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    }

    internal static unsafe partial class PreReferenceMonitor_
    {
        /// <summary>
        /// Assign and Construct only.
        /// </summary>
        public static unsafe void Assign(global::PreReferenceMonitor* p0, global::PreReferenceMonitor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::PreReferenceMonitor* Construct(global::PreReferenceMonitor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    }

    internal static unsafe partial class RALTARASignature_
    {
        /// <summary>
        /// Assign and Construct only.
        /// </summary>
        public static unsafe void Assign(global::RALTARASignature* p0, global::RALTARASignature* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::RALTARASignature* Construct(global::RALTARASignature* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    }

    internal static unsafe partial class RamanShift_
    {
        /// <summary>
        /// Assign and Construct only.
        /// </summary>
        public static unsafe void Assign(global::RamanShift* p0, global::RamanShift* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::RamanShift* Construct(global::RamanShift* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    }

    internal static unsafe partial class SpectralMath_
    {
        /// <summary>
        /// Assign only. Construction is declared as Natives.Make_SpectralMath, which also throws.
        /// </summary>
        public static unsafe void Assign(global::SpectralMath* p0, global::SpectralMath* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    }

    internal static unsafe partial class TimeDerivativeModel_
    {
        /// <summary>
        /// Assign, Construct and one getter.
        /// </summary>
        public static unsafe void Assign(global::TimeDerivativeModel* p0, global::TimeDerivativeModel* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::TimeDerivativeModel* Construct(global::TimeDerivativeModel* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns int, like NativeMethods.TimeDerivativeModel_getDerivativeOrder.
        /// </summary>
        public static unsafe int getDerivativeOrder(global::TimeDerivativeModel* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    }

    internal static unsafe partial class Wavenumbers_
    {
        /// <summary>
        /// Wavenumbers_ has Assign and Construct. Natives declares Make_Wavenumbers and
        /// Delete_Wavenumbers as well.
        /// </summary>
        public static unsafe void Assign(global::Wavenumbers* p0, global::Wavenumbers* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::Wavenumbers* Construct(global::Wavenumbers* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    }

    internal static unsafe partial class uvwPrime_
    {
        /// <summary>
        /// uvwPrime_ repeats NativeMethods' uvwPrime entries.
        /// </summary>
        public static unsafe void Assign(global::uvwPrime* p0, global::uvwPrime* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::uvwPrime* Construct(global::uvwPrime* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a double.
        /// </summary>
        public static unsafe double get_uPrime(global::uvwPrime* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double get_vPrime(global::uvwPrime* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double get_wPrime(global::uvwPrime* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a double.
        /// </summary>
        public static unsafe double getHue(global::uvwPrime* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a double.
        /// </summary>
        public static unsafe double getSaturation(global::uvwPrime* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    }

    internal static unsafe partial class xyYColor_
    {
        /// <summary>
        /// Assign and Construct only.
        /// </summary>
        public static unsafe void Assign(global::xyYColor* p0, global::xyYColor* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::xyYColor* Construct(global::xyYColor* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    }

    internal static unsafe partial class xyz_Color_
    {
        /// <summary>
        /// Assign, Construct and three getters.
        /// </summary>
        public static unsafe void Assign(global::xyz_Color* p0, global::xyz_Color* p1) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe global::xyz_Color* Construct(global::xyz_Color* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a double.
        /// </summary>
        public static unsafe double get_x(global::xyz_Color* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        public static unsafe double get_y(global::xyz_Color* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
        /// <summary>
        /// Returns a double. Like every entry in this file, it throws NotSupportedException with
        /// NotHere.Message.
        /// </summary>
        public static unsafe double get_z(global::xyz_Color* p0) => throw new NotSupportedException(global::SPAM.NotHere.Message);
    }
}
