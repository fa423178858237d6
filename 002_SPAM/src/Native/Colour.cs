// Stands in for the native colour objects of SPAM's missing C++ half that the program reaches:
// CIE constants (observer and illuminant tables, CieTables.cs), the XYZ of a reflectance spectrum
// (AdvancedColor), and CIE 1976 L*a*b* (CIELAB).
using System;
using SPAM;
using SPAM.Native;

public unsafe partial struct CIEConstants
{
    /// <summary>
    /// Zero after construct and set to 1 by loadAllConstants. CheckLoaded rejects every index
    /// lookup while it is still 0.
    /// </summary>
    private int loaded;

    /// <summary>
    /// Zeroes the whole struct in place, so loaded is 0 and lookups throw until loadAllConstants
    /// runs. Returns the same pointer it was given.
    /// </summary>
    public static CIEConstants* construct(CIEConstants* self)
    {
        *self = default(CIEConstants);
        return self;
    }

    /// <summary>The tables are compiled in (CieTables); this marks them as available.</summary>
    public static void loadAllConstants(CIEConstants* self)
    {
        // Nothing is read or copied here. The only effect is that the two index lookups pass
        // CheckLoaded, so the call order is construct, then loadAllConstants, then lookups.
        self->loaded = 1;
    }

    /// <summary>
    /// Copies no table data. It stores only the index in the observer, and CIEObserver.Functions
    /// picks the arrays from that index on each read.
    /// </summary>
    internal static void getObserverByIndex(CIEConstants* self, int index, CIEObserver* observer)
    {
        CheckLoaded(self);
        // Valid indices are 0 and 1, since Count is 2. Index 2 or -1 throws before the observer is
        // touched, so the observer keeps its previous table value.
        if (index < 0 || index >= CIEObserver.Count)
        {
            throw new ArgumentOutOfRangeException("index", index, "observers: 0 = CIE 1931 2 degree, 1 = CIE 1964 10 degree");
        }
        observer->table = index;
    }

    /// <summary>
    /// Works like the observer lookup: the illuminant keeps only an index, and Illuminant.Power
    /// switches on that index.
    /// </summary>
    internal static void getIlluminantByIndex(CIEConstants* self, int index, Illuminant* illuminant)
    {
        CheckLoaded(self);
        // Valid indices are 0 to 3. Index 4 throws and leaves the illuminant unchanged.
        if (index < 0 || index >= Illuminant.Count)
        {
            throw new ArgumentOutOfRangeException("index", index, "illuminants: 0 = A, 1 = C, 2 = D65, 3 = D50");
        }
        illuminant->table = index;
    }

    private static void CheckLoaded(CIEConstants* self)
    {
        if (self->loaded == 0)
        {
            throw new InvalidOperationException("CIE constants are not loaded (loadAllConstants)");
        }
    }
}

/// <summary>A colour-matching-function table, by index: 0 = CIE 1931 2 degree, 1 = CIE 1964 10 degree.</summary>
public unsafe partial struct CIEObserver
{
    /// <summary>
    /// Upper bound used by getObserverByIndex. It must match the number of branches in Functions,
    /// or a valid index could reach the throw.
    /// </summary>
    internal const int Count = 2;
    /// <summary>
    /// -1 after Natives.Make_CIEObserver, and 0 or 1 once getObserverByIndex has run.
    /// </summary>
    internal int table;

    internal double[][] Functions
    {
        get
        {
            // Returns the three colour-matching tables in x, y, z order, which
            // computeReflectiveChromaticity reads as cmf[0], cmf[1] and cmf[2]. A table value of
            // -1, left when no lookup was made, reaches the throw.
            return table == 0 ? new[] { CieTables.X2, CieTables.Y2, CieTables.Z2 }
                 : table == 1 ? new[] { CieTables.X10, CieTables.Y10, CieTables.Z10 }
                 : throw new InvalidOperationException("observer not set");
        }
    }
}

/// <summary>An illuminant table, by index: 0 = A, 1 = C, 2 = D65 (the program's default), 3 = D50.</summary>
public unsafe partial struct Illuminant
{
    /// <summary>
    /// Upper bound used by getIlluminantByIndex. It must match the number of cases in Power.
    /// </summary>
    internal const int Count = 4;
    internal int table;

    internal double[] Power
    {
        get
        {
            // A table value of -1, set by Natives.Make_Illuminant, falls to the default branch and
            // throws.
            switch (table)
            {
                case 0: return CieTables.IlluminantA;
                case 1: return CieTables.IlluminantC;
                case 2: return CieTables.IlluminantD65;
                case 3: return CieTables.IlluminantD50;
                default: throw new InvalidOperationException("illuminant not set");
            }
        }
    }
}

public unsafe partial struct AdvancedColor
{

    /// <summary>
    /// Tristimulus values of a reflectance (or transmittance) spectrum given in percent:
    /// X = k sum S R xbar dl over the samples in 380-780 nm, k = 100 / sum S ybar dl, so 100 %
    /// gives Y = 100. Observer and illuminant are interpolated to the sample wavelengths; dl is
    /// the trapezoid width of each sample. The white (R = 100 %) is kept as the reference.
    /// </summary>
    internal static void computeReflectiveChromaticity(double[] wavelengths, double[] percent, CIEObserver* observer, Illuminant* illuminant, CIEColor* result)
    {
        // Arrays of unequal length are not an error: the extra entries of the longer array are
        // ignored.
        int n = Math.Min(wavelengths.Length, percent.Length);
        int[] order = new int[n];
        int m = 0;
        for (int i = 0; i < n; i++)
        {
            // Samples outside 380 to 780 nm, or with a NaN percent, are dropped. order collects
            // the indices of the samples that remain.
            if (wavelengths[i] >= 380.0 && wavelengths[i] <= 780.0 && !double.IsNaN(percent[i]))
            {
                order[m++] = i;
            }
        }
        Array.Resize(ref order, m);
        // Sorts indices rather than values, so each wavelength stays paired with its percent and
        // the caller's arrays are not reordered.
        Array.Sort(order, (a, b) => wavelengths[a].CompareTo(wavelengths[b]));
        // Checked after filtering, so ten samples that all lie below 380 nm fail here just as an
        // empty input does.
        if (m < 2)
        {
            throw new ArgumentException("fewer than two samples between 380 and 780 nm");
        }
        double[][] cmf = observer->Functions;
        double[] power = illuminant->Power;
        double sx = 0, sy = 0, sz = 0, wx = 0, wy = 0, wz = 0;
        for (int k = 0; k < m; k++)
        {
            double wl = wavelengths[order[k]];
            // A sample at either end uses itself as the missing neighbour, which gives it a
            // half-width bin. For samples at 400, 410 and 420 nm, dl is 5, 10 and 5.
            double left = k > 0 ? wavelengths[order[k - 1]] : wl;
            double right = k < m - 1 ? wavelengths[order[k + 1]] : wl;
            double dl = (right - left) / 2.0;
            // Illuminant power times bin width. x, y and z below weight this by the observer, and
            // the white sums wx, wy and wz use the same weights with R = 1.
            double s = Table(power, wl) * dl;
            double r = percent[order[k]] / 100.0;
            double x = Table(cmf[0], wl) * s, y = Table(cmf[1], wl) * s, z = Table(cmf[2], wl) * s;
            sx += x * r; sy += y * r; sz += z * r;
            wx += x; wy += y; wz += z;
        }
        // Written as !(wy > 0) so that a NaN total is rejected along with zero and negative totals
        // before the division below.
        if (!(wy > 0))
        {
            throw new ArgumentException("the samples carry no weight under this observer and illuminant");
        }
        // Scales so that the white gets Yn of exactly 100. A flat 50 % spectrum gives sy = wy / 2
        // and therefore Y = 50.
        double scale = 100.0 / wy;
        result->X = sx * scale; result->Y = sy * scale; result->Z = sz * scale;
        result->Xn = wx * scale; result->Yn = 100.0; result->Zn = wz * scale;
    }

    /// <summary>Linear interpolation in a 5 nm table starting at 380 nm.</summary>
    private static double Table(double[] table, double wavelength)
    {
        double p = (wavelength - CieTables.FirstWavelength) / CieTables.Step;
        // Clamping i to Length - 2 keeps table[i + 1] in range. Past the last entry f exceeds 1
        // and the last segment is extended, and below the first entry f is negative and the first
        // segment is extended. The table needs at least two entries.
        int i = Math.Min((int)Math.Floor(p), table.Length - 2);
        i = Math.Max(i, 0);
        // Fraction between neighbouring entries. If FirstWavelength is 380 and Step is 5, then
        // 382.5 nm gives p = 0.5, i = 0 and f = 0.5, which is the midpoint of the first two
        // entries.
        double f = p - i;
        return table[i] + f * (table[i + 1] - table[i]);
    }
}

/// <summary>Tristimulus values and the reference white they are relative to.</summary>
public unsafe partial struct CIEColor
{
    /// <summary>
    /// X, Y and Z hold the sample, and Xn, Yn and Zn hold the white it is relative to. fromXYZ
    /// divides by the three white values.
    /// </summary>
    internal double X, Y, Z, Xn, Yn, Zn;
}

public unsafe partial struct CIELAB
{
    /// <summary>
    /// All zero after construct. Only fromXYZ sets them.
    /// </summary>
    private double lStar, aStar, bStar;

    public static CIELAB* construct(CIELAB* self)
    {
        *self = default(CIELAB);
        return self;
    }

    /// <summary>CIE 1976 L*a*b* of a colour relative to its reference white.</summary>
    internal static void fromXYZ(CIELAB* self, CIEColor* color)
    {
        // Each ratio goes through F. A colour equal to its white gives ratios of 1 and F = 1, so
        // L* = 100 and a* = b* = 0.
        double fx = F(color->X / color->Xn), fy = F(color->Y / color->Yn), fz = F(color->Z / color->Zn);
        // A black colour (X = Y = Z = 0) gives F = 4/29 for all three ratios, so L* = 116 * 4/29 -
        // 16 = 0.
        self->lStar = 116.0 * fy - 16.0;
        self->aStar = 500.0 * (fx - fy);
        self->bStar = 200.0 * (fy - fz);
    }

    private static double F(double t)
    {
        const double delta = 6.0 / 29.0;
        // Uses the cube root above (6/29)^3, which is about 0.008856, and a straight line below
        // it. At the threshold both branches give 6/29, so L* has no jump.
        return t > delta * delta * delta ? Math.Pow(t, 1.0 / 3.0) : t / (3.0 * delta * delta) + 4.0 / 29.0;
    }

    /// <summary>
    /// These getters return the stored fields directly, so they read zero until fromXYZ has run.
    /// </summary>
    public double getLStar() { return lStar; }
    public double get_aStar() { return aStar; }
    public double get_bStar() { return bStar; }

    /// <summary>C*ab = sqrt(a*^2 + b*^2).</summary>
    public double getChroma() { return Math.Sqrt(aStar * aStar + bStar * bStar); }

    /// <summary>hab = atan2(b*, a*) in degrees, from -180 to 180 (the program adds 360 below 0).</summary>
    public double getHue() { return Math.Atan2(bStar, aStar) * 180.0 / Math.PI; }
}

namespace SPAM
{
    public partial class NETCIEConstants
    {
        /// <summary>
        /// The wrapper is created first, and then its native object is filled by index. An unloaded
        /// CIEConstants or an invalid index throws from getObserverByIndex, and the wrapper is then
        /// not returned.
        /// </summary>
        public unsafe NETCIEObserver getCIEObserverByIndex(int index)
        {
            NETCIEObserver observer = new NETCIEObserver();
            CIEConstants.getObserverByIndex(_pCIEConstants, index, observer.getPointerToUnmanagedObject());
            return observer;
        }

        /// <summary>
        /// Same pattern for illuminants, with indices 0 to 3.
        /// </summary>
        public unsafe NETIlluminant getIlluminantByIndex(int index)
        {
            NETIlluminant illuminant = new NETIlluminant();
            CIEConstants.getIlluminantByIndex(_pCIEConstants, index, illuminant.getPointerToUnmanagedObject());
            return illuminant;
        }

        /// <summary>
        /// NativeHeap.free ignores null and the pointer is cleared afterwards, so a second Dispose
        /// does nothing. The disposing flag is not consulted.
        /// </summary>
        protected virtual unsafe void Dispose(bool disposing)
        {
            NativeHeap.free(_pCIEConstants);
            _pCIEConstants = null;
        }
    }

    public partial class NETAdvancedColor
    {
        /// <summary>XYZ of a spectrum in percent (see AdvancedColor.computeReflectiveChromaticity).</summary>
        public unsafe NETCIEColor computeReflectiveChromaticity(double[] wavelengths, double[] percent, NETCIEObserver observer, NETIlluminant illuminant)
        {
            // The result wrapper is created before the computation, and its CIEColor is what
            // computeReflectiveChromaticity writes into. Any ArgumentException from that method
            // reaches the caller.
            NETCIEColor color = new NETCIEColor();
            AdvancedColor.computeReflectiveChromaticity(wavelengths, percent, observer.getPointerToUnmanagedObject(), illuminant.getPointerToUnmanagedObject(), color.getPointerToUnmanagedObject());
            return color;
        }

        protected virtual unsafe void Dispose(bool disposing)
        {
            // The unqualified delete binds to Natives.delete through the global using static, and
            // that method frees the block with NativeHeap.free.
            delete(_pAdvancedColor);
            _pAdvancedColor = null;
        }
    }

    public partial class NETCIELAB
    {
        /// <summary>
        /// aStar() and bStar() only pass on what get_aStar and get_bStar return.
        /// </summary>
        public double aStar()
        {
            return get_aStar();
        }

        public double bStar()
        {
            return get_bStar();
        }

        protected virtual unsafe void Dispose(bool disposing)
        {
            // Frees the block and clears the pointer the same way as the other wrappers, and a
            // null pointer is ignored.
            NativeHeap.free(_pCIELAB);
            _pCIELAB = null;
        }
    }

    internal static unsafe partial class Natives
    {
        public static CIEObserver* Make_CIEObserver(CIEObserver* self)
        {
            // -1 matches no table, so Functions throws until getObserverByIndex stores an index.
            self->table = -1;
            return self;
        }

        public static void Delete_CIEObserver(CIEObserver* self)
        {
            // Frees through Natives.delete. A null pointer is ignored by NativeHeap.free.
            delete(self);
        }

        public static Illuminant* Make_Illuminant(Illuminant* self)
        {
            // -1 keeps Power in its default branch until getIlluminantByIndex runs.
            self->table = -1;
            return self;
        }

        public static void Delete_Illuminant(Illuminant* self)
        {
            delete(self);
        }

        public static AdvancedColor* Make_AdvancedColor(AdvancedColor* self)
        {
            // Returns the block unchanged. AdvancedColor declares no fields, and
            // computeReflectiveChromaticity is static and keeps no state in it.
            return self;
        }

        /// <summary>
        /// Zeroes all six values. Passing a colour that was never filled to fromXYZ divides by a
        /// zero white and gives NaN.
        /// </summary>
        public static CIEColor* Make_CIEColor(CIEColor* self)
        {
            *self = default(CIEColor);
            return self;
        }

        /// <summary>
        /// Frees through Natives.delete, the same as the other Delete_ helpers.
        /// </summary>
        public static void Delete_CIEColor(CIEColor* self)
        {
            delete(self);
        }
    }
}
