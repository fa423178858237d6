/*
 * Opaque 32-byte native value whose copy and destruction are done by native routines through
 * pointers.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using Microsoft.VisualC;

[StructLayout(LayoutKind.Sequential, Size = 32)]
[MiscellaneousBits(64)]
[DebugInfoInPDB]
[NativeCppClass]
public struct CIEIlluminantArray
{
	/// <summary>
	/// Declares 8 of the 32 bytes; the rest is opaque.
	/// </summary>
	private long data;

	[SpecialName]
	public unsafe static void op_Assign(CIEIlluminantArray* target, CIEIlluminantArray* source)
	{
		Module1.CIEIlluminantArray_Assign(target, source);
	}

	[SpecialName]
	public unsafe static void ___dtor(CIEIlluminantArray* target)
	{
		Module1.CIEIlluminantArray_Destruct(target);
	}
}
