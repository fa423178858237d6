/*
 * Reads physical constants from a native PhysicalConstants object, one native getter per value:
 * Planck's and Boltzmann's constants, the speed of light, Avogadro's number and joules per
 * electron volt. Each getter is a plain pass-through with nothing cached, so every call crosses
 * into native code.
 */
using System;

namespace SPAM
{
	public partial class CCoPhysicalConstants : IDisposable
	{
		private unsafe PhysicalConstants* _pPhysicalConstants;

		public unsafe CCoPhysicalConstants(PhysicalConstants* pUnmanagedPhysicalConstants)
			: this()
		{
			// The pointer argument is handed to Assign together with the freshly constructed
			// object and is not stored.
			NativeMethods.PhysicalConstants_Assign(_pPhysicalConstants, pUnmanagedPhysicalConstants);
		}

		public unsafe CCoPhysicalConstants()
		{
			// If operatorNew returns null, the field stays null and every getter then passes a
			// null pointer to native code.
			PhysicalConstants* memory = (PhysicalConstants*)NativeMethods.operatorNew(1168UL);
			bool constructed = false;
			PhysicalConstants* instance;
			try
			{
				instance = memory != null ? NativeMethods.PhysicalConstants_Construct(memory) : null;
				constructed = true;
			}
			finally
			{
				if (!constructed)
				{
					NativeMethods.operatorDelete(memory);
				}
			}
			_pPhysicalConstants = instance;
		}

		public unsafe PhysicalConstants* getPointerToUnmanagedObject()
		{
			return _pPhysicalConstants;
		}

		public unsafe double getPlancksConstant()
		{
			return NativeMethods.PhysicalConstants_getPlancksConstant(_pPhysicalConstants);
		}

		public unsafe double getBoltzmannsConstant()
		{
			return NativeMethods.PhysicalConstants_getBoltzmannsConstant(_pPhysicalConstants);
		}

		public unsafe double getSpeedOfLight()
		{
			return NativeMethods.PhysicalConstants_getSpeedOfLight(_pPhysicalConstants);
		}

		public unsafe double getAvagadrosNumber()
		{
			return NativeMethods.PhysicalConstants_getAvagadrosNumber(_pPhysicalConstants);
		}

		public unsafe double getJoulesPerElectronVolt()
		{
			return NativeMethods.PhysicalConstants_getJoulesPerElectronVolt(_pPhysicalConstants);
		}

		public void Dispose()
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
