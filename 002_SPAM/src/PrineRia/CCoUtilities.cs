using System;
using System.Runtime.InteropServices;

namespace PrineRia
{
	public class CCoUtilities
	{
		public unsafe static void convertFromManagedString(string managedString, JString* jstring)
		{
			// A null string yields a zero pointer, which is passed on to convertMarshalToJstring unchanged.
			IntPtr intPtr = Marshal.StringToHGlobalAnsi(managedString);
			Module1.convertMarshalToJstring(jstring, (sbyte*)intPtr.ToPointer());
			Marshal.FreeHGlobal(intPtr);
		}
	}
}
