/*
 * Opaque 16-byte native value, copied and destroyed by native routines that take pointers.
 */
using System.Runtime.CompilerServices;

[Microsoft.VisualC.MiscellaneousBits(64)]
[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Size = 16)]
[Microsoft.VisualC.DebugInfoInPDB]
[NativeCppClass]
public struct DoubleArray
{
	/// <summary>
	/// Declares 8 of the 16 bytes; the rest is opaque.
	/// </summary>
	private long data;

	[SpecialName]
	public unsafe static void op_Assign(DoubleArray* target, DoubleArray* source)
	{
		Module1.DoubleArray_Assign(target, source);
	}

	[SpecialName]
	public unsafe static void ___dtor(DoubleArray* target)
	{
		Module1.DoubleArray_Destruct(target);
	}
}
