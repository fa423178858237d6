/*
 * Opaque 16-byte native string value; assignment and destruction are done by native calls on
 * pointers.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

[Microsoft.VisualC.MiscellaneousBits(64)]
[Microsoft.VisualC.DebugInfoInPDB]
[NativeCppClass]
[StructLayout(LayoutKind.Sequential, Size = 16)]
public struct JString
{
	/// <summary>
	/// Declares 8 of the 16 bytes.
	/// </summary>
	private long data;

	[SpecialName]
	public unsafe static void op_Assign(JString* target, JString* source)
	{
		Module1.JString_Assign(target, source);
	}

	[SpecialName]
	public unsafe static void ___dtor(JString* target)
	{
		Module1.JString_Destruct(target);
	}
}
