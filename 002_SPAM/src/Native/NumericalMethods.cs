// Stands in for the native NumericalMethods object of SPAM's missing C++ half, plus the
// NETNumericalMethods members the program calls that the given wrapper lacks: index of the
// smallest / largest element, cubic and linear resampling of a spectrum onto a new grid.
using System;
using System.Runtime.InteropServices;

/// <summary>
/// Native numerical-methods object. It carries no state (the wrapper copies it bitwise).
/// </summary>
public unsafe partial struct NumericalMethods
{

    /// <summary>y on the line through (x1, y1) and (x2, y2) at targetX.</summary>
    public double linearInterpolation(double targetX, double x2, double x1, double y2, double y1)
    {
        if (x2 == x1)
        {
            return y1;
        }
        return y1 + (targetX - x1) * (y2 - y1) / (x2 - x1);
    }

    /// <summary>Index of the first largest element, NaN skipped; -1 for an empty array.</summary>
    public int findLargestElement(double[] values)
    {
        int best = -1;
        for (int i = 0; i < values.Length; i++)
        {
            if (!double.IsNaN(values[i]) && (best < 0 || values[i] > values[best]))
            {
                best = i;
            }
        }
        return best;
    }

    /// <summary>Index of the first smallest element, NaN skipped; -1 for an empty array.</summary>
    public int findSmallestElement(double[] values)
    {
        int best = -1;
        for (int i = 0; i < values.Length; i++)
        {
            if (!double.IsNaN(values[i]) && (best < 0 || values[i] < values[best]))
            {
                best = i;
            }
        }
        return best;
    }

    /// <summary>Natural cubic spline through (x, y), evaluated at every xNew.</summary>
    public double[] cubicSpline(double[] x, double[] y, double[] xNew)
    {
        return SPAM.Native.Resampling.Resample(x, y, xNew, true);
    }

    /// <summary>Piecewise-linear interpolation of (x, y) at every xNew.</summary>
    public double[] linearSpline(double[] x, double[] y, double[] xNew)
    {
        return SPAM.Native.Resampling.Resample(x, y, xNew, false);
    }
}

namespace SPAM
{
    public partial class NETNumericalMethods
    {
        public unsafe int findLargestElement(double[] values)
        {
            return _pNumericalMethods->findLargestElement(values);
        }

        public unsafe int findSmallestElement(double[] values)
        {
            return _pNumericalMethods->findSmallestElement(values);
        }

        /// <summary>
        /// Resamples (x, y) onto xNew; the result has xNew's length. x may be in any order.
        /// </summary>
        public unsafe double[] cubicSpline(double[] x, double[] y, double[] xNew)
        {
            return _pNumericalMethods->cubicSpline(x, y, xNew);
        }

        public unsafe double[] linearSpline(double[] x, double[] y, double[] xNew)
        {
            return _pNumericalMethods->linearSpline(x, y, xNew);
        }

        protected virtual unsafe void Dispose(bool disposing)
        {
            if (_pNumericalMethods != null)
            {
                Marshal.FreeHGlobal(new IntPtr(_pNumericalMethods));
                _pNumericalMethods = null;
            }
        }
    }

    namespace Native
    {
        internal static class Resampling
        {
            /// <summary>
            /// Sorts the samples by x (dropping non-finite ones and repeated x), then evaluates at
            /// each xNew. A point at most one sample spacing, or half an x unit (the rounding the
            /// callers apply to the grid ends), beyond the data takes the end value; a point further
            /// outside gets 0, as there is no data there.
            /// </summary>
            internal static double[] Resample(double[] x, double[] y, double[] xNew, bool cubic)
            {
                int n = Math.Min(x.Length, y.Length);
                int[] order = new int[n];
                int m = 0;
                for (int i = 0; i < n; i++)
                {
                    if (!double.IsNaN(x[i]) && !double.IsInfinity(x[i]) && !double.IsNaN(y[i]) && !double.IsInfinity(y[i]))
                    {
                        order[m++] = i;
                    }
                }
                Array.Resize(ref order, m);
                Array.Sort(order, (a, b) => x[a] != x[b] ? x[a].CompareTo(x[b]) : a.CompareTo(b));
                double[] xs = new double[m];
                double[] ys = new double[m];
                int k = 0;
                foreach (int i in order)
                {
                    if (k == 0 || x[i] != xs[k - 1])
                    {
                        xs[k] = x[i];
                        ys[k] = y[i];
                        k++;
                    }
                }
                if (k == 0)
                {
                    throw new ArgumentException("no finite samples to interpolate");
                }
                Array.Resize(ref xs, k);
                Array.Resize(ref ys, k);

                double[] second = cubic ? NaturalSecondDerivatives(xs, ys) : null;
                double tolerance = Math.Max(k > 1 ? (xs[k - 1] - xs[0]) / (k - 1) : 0.0, 0.5);
                double[] result = new double[xNew.Length];
                for (int j = 0; j < xNew.Length; j++)
                {
                    double t = xNew[j];
                    if (t < xs[0])
                    {
                        result[j] = xs[0] - t <= tolerance ? ys[0] : 0.0;
                    }
                    else if (t > xs[k - 1])
                    {
                        result[j] = t - xs[k - 1] <= tolerance ? ys[k - 1] : 0.0;
                    }
                    else if (k == 1)
                    {
                        result[j] = ys[0];
                    }
                    else
                    {
                        int hi = Array.BinarySearch(xs, t);
                        if (hi >= 0)
                        {
                            result[j] = ys[hi];
                            continue;
                        }
                        hi = ~hi;
                        int lo = hi - 1;
                        double h = xs[hi] - xs[lo];
                        double a = (xs[hi] - t) / h;
                        double b = (t - xs[lo]) / h;
                        result[j] = a * ys[lo] + b * ys[hi];
                        if (cubic)
                        {
                            result[j] += ((a * a * a - a) * second[lo] + (b * b * b - b) * second[hi]) * h * h / 6.0;
                        }
                    }
                }
                return result;
            }

            /// <summary>Second derivatives of the natural cubic spline (zero at both ends).</summary>
            private static double[] NaturalSecondDerivatives(double[] xs, double[] ys)
            {
                int n = xs.Length;
                double[] m = new double[n];
                if (n < 3)
                {
                    return m;
                }
                double[] c = new double[n];
                double[] d = new double[n];
                for (int i = 1; i < n - 1; i++)
                {
                    double h0 = xs[i] - xs[i - 1];
                    double h1 = xs[i + 1] - xs[i];
                    double diag = 2.0 * (h0 + h1) - h0 * c[i - 1];
                    c[i] = h1 / diag;
                    d[i] = (6.0 * ((ys[i + 1] - ys[i]) / h1 - (ys[i] - ys[i - 1]) / h0) - h0 * d[i - 1]) / diag;
                }
                for (int i = n - 2; i >= 1; i--)
                {
                    m[i] = d[i] - c[i] * m[i + 1];
                }
                return m;
            }
        }
    }
}
