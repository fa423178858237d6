/*
 * Declares three structs that each wrap one 64-bit field and pass pointers to themselves to
 * Module1 routines for copying and freeing. They sit in the global namespace, outside SPAM, so
 * code in SPAM names them without a namespace prefix.
 */
using System;

using System.Runtime.InteropServices;

/// <summary>
/// Size = 32 makes each of these structs take 32 bytes although only the 8-byte _dataPointer is
/// declared, so arrays of them and pointer steps over them advance by 32. No managed member reaches
/// the other 24 bytes.
/// </summary>
[StructLayout( LayoutKind.Sequential, Size = 32 )]
public struct CIETestColorSampleArray
{
    private Int64 _dataPointer;

    /// <summary>
    /// Both methods only forward the two raw pointers to Module1 and do no null or aliasing check
    /// here.
    /// </summary>
    public static unsafe void Copy( CIETestColorSampleArray* a, CIETestColorSampleArray* b ) { Module1.CIETestColorSampleArray_Copy(a, b); }
    public static unsafe void FreeMemory( CIETestColorSampleArray* a ) { Module1.CIETestColorSampleArray_FreeMemory(a); }
}
[StructLayout( LayoutKind.Sequential, Size = 32 )]
public struct SpectrumPeakArray
{
    private Int64 _dataPointer;

    public static unsafe void Copy( SpectrumPeakArray* a, SpectrumPeakArray* b ) { Module1.SpectrumPeakArray_Copy(a, b); }
    public static unsafe void FreeMemory( SpectrumPeakArray* a ) { Module1.SpectrumPeakArray_FreeMemory(a); }
}
[StructLayout( LayoutKind.Sequential, Size = 32 )]
public struct ColorSpaceValueArray
{
    private Int64 _dataPointer;

    public static unsafe void Copy( ColorSpaceValueArray* a, ColorSpaceValueArray* b ) { Module1.ColorSpaceValueArray_Copy(a, b); }
    public static unsafe void FreeMemory( ColorSpaceValueArray* a ) { Module1.ColorSpaceValueArray_FreeMemory(a); }
}
