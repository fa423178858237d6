/*
 * Opaque 32-byte native value; assignment copies through CIEObserverArray_Assign and destruction
 * runs CIEObserverArray_Destruct, both on pointers.
 */
using System.Runtime.CompilerServices;
using Microsoft.VisualC;

[System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Size = 32)]
[NativeCppClass]
[DebugInfoInPDB]
[Microsoft.VisualC.MiscellaneousBits(64)]
public struct CIEObserverArray
{
	/// <summary>
	/// Only 8 of the 32 bytes are declared; the rest stays opaque.
	/// </summary>
	private long data;

	[SpecialName]
	public unsafe static void op_Assign(CIEObserverArray* target, CIEObserverArray* source)
	{
		Module1.CIEObserverArray_Assign(target, source);
	}

	[SpecialName]
	public unsafe static void ___dtor(CIEObserverArray* target)
	{
		Module1.CIEObserverArray_Destruct(target);
	}
}
