/*
 * Copies a managed string into a native JString through a temporary ANSI buffer.
 */
using System;
using System.Runtime.InteropServices;
using PrineRia;

namespace PrineRia
{
	public partial class NETUtilities
	{

		unsafe public static void convertFromManagedString(String managedString, JString* jstring)
		{
			IntPtr ptr;
			ptr = Marshal.StringToHGlobalAnsi(managedString);
			convertMarshalToJstring(jstring, (SByte*)ptr.ToPointer());
			// The temporary copy is freed after the conversion returns.
			Marshal.FreeHGlobal(ptr);
		}
	}
}
