// Tests of SPAM's managed native half, through the NET* classes the way the program calls them.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using SPAM;
using Xunit;

public class NumericalMethodsTests
{
    /// <summary>
    /// xUnit creates a new instance for each test, so every test gets its own NETNumericalMethods.
    /// </summary>
    private readonly NETNumericalMethods nm = new NETNumericalMethods();

    [Fact]
    public void MinAndMaxGiveIndices()
    {
        // The -1 sits at index 1, and 7 appears at indices 2 and 4, so the expected 2 requires the
        // first of equal largest values.
        double[] v = { 3, -1, 7, 2, 7 };
        Assert.Equal(1, nm.findSmallestElement(v));
        Assert.Equal(2, nm.findLargestElement(v));
    }

    [Fact]
    public void LinearInterpolationTakesSecondPointFirst()
    {
        // 1.5 lies midway between the x values 2 and 1, so the expected result is the mean of 20
        // and 10, which is 15, to 12 decimal places.
        Assert.Equal(15.0, nm.linearInterpolation(1.5, 2, 1, 20, 10), 12);
    }

    [Fact]
    public void CubicSplineFollowsSmoothCurveInEitherOrder()
    {
        // 41 samples run from 400 to 500 in steps of 2.5, and the query grid holds the whole
        // numbers from 405 to 495, inside the samples.
        double[] x = Enumerable.Range(0, 41).Select(i => 400 + 2.5 * i).ToArray();
        double[] y = x.Select(v => Math.Sin(v / 10)).ToArray();
        double[] grid = Enumerable.Range(405, 91).Select(i => (double)i).ToArray();
        double[] up = nm.cubicSpline(x, y, grid);
        // The same samples in falling order must give the same values to 12 places, so the spline
        // must not depend on the order of its input.
        double[] down = nm.cubicSpline(x.Reverse().ToArray(), y.Reverse().ToArray(), grid);
        for (int i = 0; i < grid.Length; i++)
        {
            Assert.Equal(Math.Sin(grid[i] / 10), up[i], 3);
            Assert.Equal(up[i], down[i], 12);
        }
    }

    [Fact]
    public void LinearSplineIsExactOnALineAndSafeOutside()
    {
        double[] x = { 100.4, 101.4, 102.4, 103.4 };
        double[] y = x.Select(v => 2 * v + 1).ToArray();
        double[] r = nm.linearSpline(x, y, new[] { 100.0, 101.0, 103.0, 0.0 });
        // On the line y = 2x + 1, the queries 101 and 103 give 203 and 207 exactly. 100.0, just
        // below the first sample, gives that sample's 201.8 rather than the line's 201, and 0.0,
        // far outside, gives 0. Rounding to 9 places absorbs floating-point error.
        Assert.Equal(new[] { 201.8, 203.0, 207.0, 0.0 }, r.Select(v => Math.Round(v, 9)));
    }
}

public class PeakFindingTests
{
    [Fact]
    public void StepsThroughPeaksAboveBaselineUntilZero()
    {
        double[] x = Enumerable.Range(400, 201).Select(i => (double)i).ToArray();
        // This builds peaks of 100 at 450, 40 at 520 and 0.5 at 580 on a 1 nm grid. With a
        // baseline of 1.0 the last peak is too low to count.
        double[] y = x.Select(v => 100 * Math.Exp(-Math.Pow((v - 450) / 4, 2)) + 40 * Math.Exp(-Math.Pow((v - 520) / 6, 2))
                                  + 0.5 * Math.Exp(-Math.Pow((v - 580) / 3, 2))).ToArray();
        NETAdvancedPeakFinding finder = new NETSpectralMath().createAdvancedPeakFindingObject();
        int last = x.Length - 1;
        finder.allocateBuffers(last - 1);                // as the program does: then writes index last - 1
        for (int i = 0; i <= last - 1; i++)
        {
            finder.setBufferElements(i, y[i], x[i]);
        }
        var peaks = new List<double>();
        // peak starts at 1 only so the loop is entered. Each search restarts 0.1 above the last
        // peak, because the search accepts x at or above start and would otherwise return the same
        // peak again. Traced, it gives 450, then 520, then 0, which ends the loop.
        double start = x[0], peak = 1;
        while (peak > 0)
        {
            peak = finder.getNextPeakWavelength(start, 3, 1.0);   // 1 % of the maximum
            if (peak > 0) peaks.Add(peak);
            start = peak + 0.1;
        }
        Assert.Equal(new[] { 450.0, 520.0 }, peaks);
        finder.Dispose();
    }
}

public class ColourTests
{
    private static NETCIELAB Lab(double[] wl, double[] percent, out NETCIEColor xyz)
    {
        NETSpectralMath math = new NETSpectralMath();
        NETCIEConstants constants = math.createCIEConstantsObject();
        NETAdvancedColor colour = math.createAdvancedColorObject();
        // This uses the observer at index 0 and the illuminant at index 2 of the loaded tables,
        // and it also hands back the XYZ colour.
        xyz = colour.computeReflectiveChromaticity(wl, percent, constants.getCIEObserverByIndex(0), constants.getIlluminantByIndex(2));
        return math.createCIELABObject(xyz);
    }

    private static readonly double[] Wl = Enumerable.Range(350, 481).Select(i => (double)i).ToArray();

    [Theory]
    [InlineData(100.0, 100.0)]
    public void FlatReflectanceIsNeutralGrey(double percent, double lStar)
    {
        // A flat reflectance equal to the colour's own reference white gives an L* of 100 and an
        // a*, b* and chroma of 0.
        NETCIELAB lab = Lab(Wl, Wl.Select(_ => percent).ToArray(), out _);
        Assert.Equal(lStar, lab.getLStar(), 3);
        Assert.Equal(0.0, lab.aStar(), 9);
        Assert.Equal(0.0, lab.bStar(), 9);
        Assert.Equal(0.0, lab.getChroma(), 9);
    }

    [Fact]
    public unsafe void WhiteUnderD65TwoDegreeIsTheStandardWhitePoint()
    {
        double[] wl5 = Enumerable.Range(0, 81).Select(i => 380 + 5.0 * i).ToArray();   // the table's own grid
        Lab(wl5, wl5.Select(_ => 100.0).ToArray(), out NETCIEColor xyz);
        // Dereferencing the pointer boxes a copy of the struct, so its private fields Xn and Zn
        // can be read by reflection.
        object c = *xyz.getPointerToUnmanagedObject();
        double F(string n) => (double)typeof(CIEColor).GetField(n, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(c);
        Assert.Equal(95.047, F("Xn"), 0.05);
        Assert.Equal(108.883, F("Zn"), 0.05);
        xyz.Dispose();
        xyz.Dispose();                                   // a second Dispose frees nothing
    }

    [Fact]
    public void RedSampleHasPositiveAStarAndHueInFirstQuadrants()
    {
        // A reflectance of 80 % above 600 nm against 10 % below makes a reddish sample.
        NETCIELAB lab = Lab(Wl, Wl.Select(w => w > 600 ? 80.0 : 10.0).ToArray(), out _);
        Assert.True(lab.aStar() > 20);
        Assert.InRange(lab.getHue(), 0, 90);
    }
}
