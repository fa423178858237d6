/*
 * Wraps a native color rendering index object from metrology.dll. The getters forward the stored
 * pointer to exported functions for the general index, a per-sample special index, a color delta,
 * a tolerance flag and a reference color temperature, and each returns the value exactly as the
 * native function gives it. No values are cached on the managed side.
 */
using System;
using System.Runtime.InteropServices;

namespace SPAM
{
	public partial class CCoColorRenderingIndex : IDisposable
	{
		[DllImport("metrology.dll")]
		public static unsafe extern ColorRenderingIndex * new_CCoColorRenderingIndex__SWIG_1(ColorRenderingIndex * pUnmanagedColorRenderingIndex);
		[DllImport("metrology.dll")]
		public static unsafe extern ColorRenderingIndex * new_CCoColorRenderingIndex();
		[DllImport("metrology.dll")]
		public static unsafe extern double CCoColorRenderingIndex_getGeneralCRI(ColorRenderingIndex * jarg1);
		[DllImport("metrology.dll")]
		public static unsafe extern double CCoColorRenderingIndex_getSpecialCRI(ColorRenderingIndex * jarg1, int jarg2);
		[DllImport("metrology.dll")]
		public static unsafe extern double CCoColorRenderingIndex_getColorDelta(ColorRenderingIndex * jarg1);
		[DllImport("metrology.dll")]
		public static unsafe extern short CCoColorRenderingIndex_isColorDeltaWithinTolerance(ColorRenderingIndex * jarg1);
		[DllImport("metrology.dll")]
		public static unsafe extern double CCoColorRenderingIndex_getReferenceColorTemperature(ColorRenderingIndex * jarg1);

		/// <summary>
		/// This is the single native object that every getter below reads.
		/// </summary>
		private unsafe ColorRenderingIndex * _pColorRenderingIndex;

		public unsafe CCoColorRenderingIndex(ColorRenderingIndex * pUnmanagedColorRenderingIndex)
		{
			_pColorRenderingIndex = new_CCoColorRenderingIndex__SWIG_1(pUnmanagedColorRenderingIndex);
		}

		public unsafe CCoColorRenderingIndex()
		{
			_pColorRenderingIndex = new_CCoColorRenderingIndex();
		}

		public unsafe ColorRenderingIndex * getPointerToUnmanagedObject()
		{
			return this._pColorRenderingIndex;
		}

		public unsafe double getGeneralCRI()
		{
			return CCoColorRenderingIndex_getGeneralCRI(this._pColorRenderingIndex);
		}

		/// <summary>
		/// The sample number is passed through unchecked; which values are accepted is up to the
		/// native function.
		/// </summary>
		public unsafe double getSpecialCRI(int cieTestColorSample)
		{
			return CCoColorRenderingIndex_getSpecialCRI(this._pColorRenderingIndex, cieTestColorSample);
		}

		public unsafe double getColorDelta()
		{
			return CCoColorRenderingIndex_getColorDelta(this._pColorRenderingIndex);
		}

		/// <summary>
		/// Returns the raw short from the native side rather than a bool; callers must compare it
		/// themselves, since nothing here maps it to true or false.
		/// </summary>
		public unsafe short isColorDeltaWithinTolerance()
		{
			return CCoColorRenderingIndex_isColorDeltaWithinTolerance(this._pColorRenderingIndex);
		}

		public unsafe double getReferenceColorTemperature()
		{
			return CCoColorRenderingIndex_getReferenceColorTemperature(this._pColorRenderingIndex);
		}

		public void Dispose()
		{
			this.Dispose(true);
			GC.SuppressFinalize(this);
		}
	}
}
