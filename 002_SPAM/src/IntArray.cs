/*
 * Opaque 24-byte native value whose assignment and destruction are native calls on pointers.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using Microsoft.VisualC;

[StructLayout(LayoutKind.Sequential, Size = 24)]
[MiscellaneousBits(64)]
[DebugInfoInPDB]
[NativeCppClass]
public struct IntArray
{
	/// <summary>
	/// 8 of the 24 bytes are declared; the rest is opaque.
	/// </summary>
	private long data;

	[SpecialName]
	public unsafe static void op_Assign(IntArray* target, IntArray* source)
	{
		Module1.IntArray_Assign(target, source);
	}

	[SpecialName]
	public unsafe static void ___dtor(IntArray* target)
	{
		Module1.IntArray_Destruct(target);
	}
}
