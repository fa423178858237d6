// Stand-in for the external console tool Tools\handle32.exe, which the app drives over standard input
// (Scan.2.vb GETDIF/GETDIF2/GETDIF4/GETPSM/GETFIT/GETNOI/GETASH/GETLUC/GETLUC2/GETESM/GETPIC/GETQBA/GETCMD,
// Calibration2.vb GET1STDIFF, Module1 BkgCorr).
//
// Dialogue: one answer a line, read in the order the app sends them; blank lines between commands are
// skipped. A command loads its input file and computes the working spectrum. The output file name of
// DIF/NOI/ESM/PIC/QBA is read and left alone (the app names its input file there and takes results from
// SAV alone); EDG writes its baseline to its background file. "SAV <file>" writes the working spectrum
// at once (flushed and closed), so it is on disk before the app kills the tool. File names are taken relative to the working directory
// (the app sets Tools\), else beside this program.
//
// Spectrum files (tempA.txt in, tempB.txt out): a first line "x0,step" (missing in some callers: then
// x0 = 0, step = 1), then one y value a line. SAV writes the same "x0,step" header line and one value per
// input point. Profile files (PeakProfile.txt, PeakProfilePro.txt) hold a peak shape, one value a line (of
// a line with several numbers the last counts); where none is there, the profile is a Gaussian as wide
// (FWHM, in points) as the highest peak of the spectrum.
//
// Commands, answers and what each computes:
//   DIF  in, out, order (1, 2, 3 or 4)   n-th derivative dy/dx by central differences (divided by step^n),
//                                        one value per point; ends use the nearest interior value.
//   NOI  in, out                         noise: y minus its Savitzky-Golay smooth (quadratic, 11 points).
//   ESM  in, out                         the Savitzky-Golay smooth itself (quadratic, 11 points).
//   PSM  in, profile, offset             Poisson noise filter: Anscombe transform 2*sqrt(y-offset+3/8),
//                                        smoothed with the (normalised) profile, transformed back.
//   LUC  in, profile, background, n      Richardson-Lucy deconvolution of (y - background) by the profile,
//                                        n iterations, background added back (peak sharpening).
//   ASH  in, profile, background, k      sharpening by the second derivative: y - (k/10)*s^2*D2(y smoothed
//                                        by the profile), s = the profile's standard deviation in points.
//   PIC  in, out, w, t, Y/N, L/G/M       peak picking: maxima of the Savitzky-Golay smooth (half-width w)
//                                        standing more than t noise RMS above the lower neighbouring minimum
//                                        (Y: peaks within w points of the ends too); prints "x height fwhm"
//                                        lines; the working spectrum becomes the sum of the peaks drawn as
//                                        Lorentzian (L), Gaussian (G) or half-half (M).
//   FIT  nine answers                    least-squares heights of the picked peaks (positions and widths
//                                        kept) against the PIC input; an L, G or M answer sets the
//                                        shape; the working spectrum becomes the fitted sum; prints the peaks.
//   QBA  in, out, tolerance, Y/N         quadratic baseline: a parabola fitted again and again to the points
//                                        not more than tolerance*(max-min) above the last fit; Y takes it off
//                                        the spectrum, N keeps the baseline itself.
//   EDG  in, background file, width, Y/N baseline by peak clipping (SNIP: widths 1..width points, each point
//                                        lowered to the mean of its neighbours at that distance when lower);
//                                        the baseline goes to the background file; Y takes it off, N keeps it.
//   SAV  file                            writes the working spectrum.
// A Y/N answer skips blank lines before it.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;

namespace Handle32
{
    internal static class Program
    {
        private static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        private static readonly string[] Commands = { "DIF", "NOI", "ESM", "PSM", "LUC", "ASH", "PIC", "FIT", "QBA", "EDG", "SAV", "EXIT" };
        private static string pushedBack;

        private static double x0, step = 1;
        private static double[] input = new double[0];   // the last spectrum loaded
        private static double[] work = new double[0];    // the working spectrum
        private static List<Peak> peaks = new List<Peak>();
        private static char shape = 'L';

        private struct Peak { public double Pos, Height, Fwhm; }

        private static int Main()
        {
            Console.Out.WriteLine("HANDLE32 spectrum tool (stand-in). Commands: DIF NOI ESM PSM LUC ASH PIC FIT QBA EDG SAV EXIT");
            Console.Out.Flush();
            while (true)
            {
                Prompt("Command");
                string line = Next();
                if (line == null) return 0;
                string cmd = line.Trim().ToUpperInvariant();
                if (cmd.Length == 0) continue;
                try
                {
                    if (!Run(cmd)) return 0;
                }
                catch (Exception ex)
                {
                    Console.Out.WriteLine("Error: " + ex.Message);
                }
            }
        }

        private static bool Run(string cmd)
        {
            switch (cmd)
            {
                case "DIF":
                {
                    Load(Ask("Input file"));
                    Ask("Output file");
                    int order = int.Parse(Ask("Order of derivative (1-4)"), Inv);
                    work = Derivative(input, order, step);
                    return true;
                }
                case "NOI":
                case "ESM":
                {
                    Load(Ask("Input file"));
                    Ask("Output file");
                    double[] smooth = SavitzkyGolay(input, 5);
                    work = cmd == "ESM" ? smooth : input.Select((v, i) => v - smooth[i]).ToArray();
                    return true;
                }
                case "PSM":
                {
                    Load(Ask("Input file"));
                    double[] kernel = Profile(Ask("Peak profile file"));
                    double offset = Num(Ask("Offset"));
                    double[] a = input.Select(v => 2 * Math.Sqrt(Math.Max(v - offset, 0) + 0.375)).ToArray();
                    work = Convolve(a, kernel).Select(v => v * v / 4 - 0.375 + offset).ToArray();
                    return true;
                }
                case "LUC":
                {
                    Load(Ask("Input file"));
                    double[] kernel = Profile(Ask("Peak profile file"));
                    double background = Num(Ask("Background"));
                    int n = (int)Num(Ask("Iterations"));
                    double[] d = input.Select(v => Math.Max(v - background, 1e-12)).ToArray();
                    double[] u = (double[])d.Clone();
                    for (int it = 0; it < n; it++)
                    {
                        double[] c = Convolve(u, kernel);
                        double[] ratio = d.Select((v, i) => v / Math.Max(c[i], 1e-12)).ToArray();
                        double[] corr = Convolve(ratio, kernel.Reverse().ToArray());
                        for (int i = 0; i < u.Length; i++) u[i] *= corr[i];
                    }
                    work = u.Select(v => v + background).ToArray();
                    Console.Out.WriteLine("Deconvolution done: " + n + " iterations");
                    return true;
                }
                case "ASH":
                {
                    Load(Ask("Input file"));
                    double[] kernel = Profile(Ask("Peak profile file"));
                    double background = Num(Ask("Background"));
                    double k = Num(Ask("Strength"));
                    double mean = 0, var = 0, sum = kernel.Sum();
                    int h = kernel.Length / 2;
                    for (int i = 0; i < kernel.Length; i++) mean += (i - h) * kernel[i] / sum;
                    for (int i = 0; i < kernel.Length; i++) var += (i - h - mean) * (i - h - mean) * kernel[i] / sum;
                    double[] s = Convolve(input.Select(v => v - background).ToArray(), kernel);
                    double[] d2 = Derivative(s, 2, 1);
                    work = input.Select((v, i) => v - k / 10 * var * d2[i]).ToArray();
                    Console.Out.WriteLine("Sharpening done");
                    return true;
                }
                case "PIC":
                {
                    Load(Ask("Input file"));
                    Ask("Output file");
                    int w = Math.Max(1, (int)Num(Ask("Smoothing half-width (points)")));
                    double t = Num(Ask("Threshold (noise RMS)"));
                    bool edges = YesNo(Ask("Peaks at the ends (Y/N)"));
                    shape = Shape(Ask("Peak shape (L/G/M)"), 'L');
                    peaks = PickPeaks(input, w, t, edges);
                    work = Model(peaks, null, input.Length);
                    PrintPeaks();
                    return true;
                }
                case "FIT":
                {
                    for (int i = 0; i < 9; i++) shape = Shape(Ask("Fit option " + (i + 1)), shape);
                    FitHeights();
                    work = Model(peaks, null, input.Length);
                    PrintPeaks();
                    return true;
                }
                case "QBA":
                {
                    Load(Ask("Input file"));
                    Ask("Output file");
                    double tol = Num(Ask("Tolerance"));
                    double[] baseline = QuadraticBaseline(input, tol);
                    work = YesNo(AskConfirm("Subtract baseline (Y/N)")) ? input.Select((v, i) => v - baseline[i]).ToArray() : baseline;
                    return true;
                }
                case "EDG":
                {
                    Load(Ask("Input file"));
                    string bkgFile = Ask("Background file");
                    int width = (int)Num(Ask("Width (points)"));
                    double[] baseline = Snip(input, width);
                    work = baseline;
                    Save(bkgFile);
                    work = YesNo(AskConfirm("Subtract background (Y/N)")) ? input.Select((v, i) => v - baseline[i]).ToArray() : baseline;
                    return true;
                }
                case "SAV":
                    Save(Ask("File name"));
                    Console.Out.WriteLine("Saved");
                    return true;
                case "EXIT":
                    return false;
                default:
                    Console.Out.WriteLine("Unknown command: " + cmd);
                    return true;
            }
        }

        // ---- dialogue ----

        private static void Prompt(string text)
        {
            Console.Out.WriteLine(text + "?");
        }

        private static string Next()
        {
            if (pushedBack != null) { string s = pushedBack; pushedBack = null; return s; }
            return Console.In.ReadLine();
        }

        private static string Ask(string prompt)
        {
            Prompt(prompt);
            string line = Next();
            if (line == null) throw new EndOfStreamException("no more input");
            return line.Trim();
        }

        // A Y/N answer: blank lines before it are skipped; a command in its place is left for the command loop.
        private static string AskConfirm(string prompt)
        {
            Prompt(prompt);
            string line;
            while ((line = Next()) != null)
            {
                string t = line.Trim();
                if (t.Length == 0) continue;
                if (Commands.Contains(t.ToUpperInvariant())) { pushedBack = line; return "N"; }
                return t;
            }
            return "N";
        }

        private static bool YesNo(string answer) => answer.StartsWith("Y", StringComparison.OrdinalIgnoreCase);

        private static char Shape(string answer, char current)
        {
            string a = answer.ToUpperInvariant();
            if (a == "L" || a == "G" || a == "M") return a[0];
            return current;
        }

        private static double Num(string s) => double.Parse(s, NumberStyles.Float, Inv);

        // ---- files ----

        private static string Locate(string name)
        {
            if (Path.DirectorySeparatorChar == '/') name = name.Replace('\\', '/');
            if (File.Exists(name) || Path.IsPathRooted(name)) return name;
            string beside = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name);
            return File.Exists(beside) ? beside : name;
        }

        private static void Load(string name)
        {
            string[] lines = File.ReadAllLines(Locate(name));
            var ys = new List<double>();
            x0 = 0;
            step = 1;
            for (int i = 0; i < lines.Length; i++)
            {
                string l = lines[i].Trim();
                if (l.Length == 0) continue;
                string[] parts = l.Split(',');
                if (ys.Count == 0 && i == 0 && parts.Length == 2
                    && double.TryParse(parts[0], NumberStyles.Float, Inv, out double a)
                    && double.TryParse(parts[1], NumberStyles.Float, Inv, out double b))
                {
                    x0 = a;
                    step = b == 0 ? 1 : b;
                    continue;
                }
                ys.Add(double.Parse(l, NumberStyles.Float, Inv));
            }
            input = ys.ToArray();
            work = (double[])input.Clone();
        }

        private static void Save(string name)
        {
            name = Locate(name);
            var sb = new StringBuilder();
            sb.Append(x0.ToString("R", Inv)).Append(',').Append(step.ToString("R", Inv)).Append("\r\n");
            foreach (double v in work) sb.Append(v.ToString("R", Inv)).Append("\r\n");
            using (var fs = new FileStream(name, FileMode.Create, FileAccess.Write))
            {
                byte[] bytes = Encoding.ASCII.GetBytes(sb.ToString());
                fs.Write(bytes, 0, bytes.Length);
                fs.Flush(true);
            }
        }

        private static double[] Profile(string name)
        {
            string path = Locate(name);
            var values = new List<double>();
            if (File.Exists(path))
            {
                foreach (string line in File.ReadAllLines(path))
                {
                    string[] parts = line.Split(new[] { ' ', '\t', ',', ';' }, StringSplitOptions.RemoveEmptyEntries);
                    if (parts.Length > 0 && double.TryParse(parts[parts.Length - 1], NumberStyles.Float, Inv, out double v))
                        values.Add(Math.Max(v, 0));
                }
            }
            if (values.Count == 0 || values.Sum() <= 0)
            {
                int top = 0;
                for (int i = 1; i < input.Length; i++) if (input[i] > input[top]) top = i;
                double fwhm = Math.Max(2, Width(input, top, Baseline(input, top)));
                double sigma = fwhm / 2.3548;
                int half = (int)Math.Ceiling(3 * sigma);
                for (int i = -half; i <= half; i++) values.Add(Math.Exp(-0.5 * i * i / (sigma * sigma)));
            }
            double sum = values.Sum();
            return values.Select(v => v / sum).ToArray();
        }

        // ---- numerics ----

        private static double[] Derivative(double[] y, int order, double h)
        {
            int n = y.Length;
            var d = new double[n];
            if (order == 3) return Derivative(Derivative(y, 1, h), 2, h);
            int reach = order == 4 ? 2 : 1;
            if (n < 2 * reach + 1) return d;
            for (int i = reach; i < n - reach; i++)
            {
                switch (order)
                {
                    case 1: d[i] = (y[i + 1] - y[i - 1]) / (2 * h); break;
                    case 2: d[i] = (y[i + 1] - 2 * y[i] + y[i - 1]) / (h * h); break;
                    case 4: d[i] = (y[i + 2] - 4 * y[i + 1] + 6 * y[i] - 4 * y[i - 1] + y[i - 2]) / (h * h * h * h); break;
                    default: throw new ArgumentException("order must be 1, 2, 3 or 4");
                }
            }
            for (int i = 0; i < reach; i++)
            {
                d[i] = d[reach];
                d[n - 1 - i] = d[n - 1 - reach];
            }
            return d;
        }

        // Quadratic Savitzky-Golay smoothing over 2m+1 points; near the ends the window shrinks.
        private static double[] SavitzkyGolay(double[] y, int m)
        {
            int n = y.Length;
            var s = new double[n];
            for (int i = 0; i < n; i++)
            {
                int k = Math.Min(m, Math.Min(i, n - 1 - i));
                if (k < 2) { s[i] = y[i]; continue; }
                double s2 = 0, s4 = 0, sy = 0, sy2 = 0;
                for (int j = -k; j <= k; j++)
                {
                    s2 += j * j;
                    s4 += (double)j * j * j * j;
                    sy += y[i + j];
                    sy2 += j * j * y[i + j];
                }
                int count = 2 * k + 1;
                // value at the centre of the least-squares parabola a + c*j^2 (the odd term has no effect there)
                s[i] = (s4 * sy - s2 * sy2) / (count * s4 - s2 * s2);
            }
            return s;
        }

        // Convolution with a kernel centred on its middle; outside the data the end values continue.
        private static double[] Convolve(double[] y, double[] kernel)
        {
            int n = y.Length, h = kernel.Length / 2;
            var r = new double[n];
            for (int i = 0; i < n; i++)
            {
                double acc = 0;
                for (int j = 0; j < kernel.Length; j++)
                {
                    int idx = Math.Min(n - 1, Math.Max(0, i + j - h));
                    acc += kernel[j] * y[idx];
                }
                r[i] = acc;
            }
            return r;
        }

        private static double Baseline(double[] y, int top)
        {
            int l = top, r = top;
            while (l > 0 && y[l - 1] <= y[l]) l--;
            while (r < y.Length - 1 && y[r + 1] <= y[r]) r++;
            return Math.Max(y[l], y[r]);
        }

        // Full width at half height above the base, in points, by linear interpolation on both flanks.
        private static double Width(double[] y, int top, double baseLevel)
        {
            double half = baseLevel + (y[top] - baseLevel) / 2;
            double l = top, r = top;
            for (int i = top; i > 0; i--)
                if (y[i - 1] <= half) { l = i - 1 + (half - y[i - 1]) / (y[i] - y[i - 1]); break; }
                else l = i - 1;
            for (int i = top; i < y.Length - 1; i++)
                if (y[i + 1] <= half) { r = i + (y[i] - half) / (y[i] - y[i + 1]); break; }
                else r = i + 1;
            return r - l;
        }

        private static List<Peak> PickPeaks(double[] y, int w, double t, bool edges)
        {
            double[] s = SavitzkyGolay(y, Math.Max(2, w));
            double noise = Math.Sqrt(y.Select((v, i) => (v - s[i]) * (v - s[i])).Average());
            var found = new List<Peak>();
            for (int i = 1; i < s.Length - 1; i++)
            {
                if (!(s[i] > s[i - 1] && s[i] >= s[i + 1])) continue;
                if (!edges && (i < w || i >= s.Length - w)) continue;
                double baseLevel = Baseline(s, i);
                if (s[i] - baseLevel <= t * noise) continue;
                double a = s[i - 1], b = s[i], c = s[i + 1];
                double den = a - 2 * b + c;
                double shift = den == 0 ? 0 : 0.5 * (a - c) / den;
                found.Add(new Peak { Pos = i + shift, Height = s[i] - baseLevel, Fwhm = Math.Max(1, Width(s, i, baseLevel)) });
            }
            return found;
        }

        private static double ShapeAt(double x, Peak p)
        {
            double u = (x - p.Pos) / (p.Fwhm / 2);
            double lorentz = 1 / (1 + u * u);
            double gauss = Math.Exp(-Math.Log(2) * u * u);
            return shape == 'G' ? gauss : shape == 'M' ? 0.5 * (lorentz + gauss) : lorentz;
        }

        private static double[] Model(List<Peak> list, double[] heights, int n)
        {
            var m = new double[n];
            for (int k = 0; k < list.Count; k++)
                for (int i = 0; i < n; i++)
                    m[i] += (heights == null ? list[k].Height : heights[k]) * ShapeAt(i, list[k]);
            return m;
        }

        // Linear least squares for the heights: (A^T A) h = A^T y, solved by Gaussian elimination.
        private static void FitHeights()
        {
            int k = peaks.Count, n = input.Length;
            if (k == 0) return;
            var a = new double[k, k + 1];
            var col = new double[k][];
            for (int p = 0; p < k; p++) col[p] = Enumerable.Range(0, n).Select(i => ShapeAt(i, peaks[p])).ToArray();
            for (int p = 0; p < k; p++)
            {
                for (int q = 0; q < k; q++)
                {
                    double sum = 0;
                    for (int i = 0; i < n; i++) sum += col[p][i] * col[q][i];
                    a[p, q] = sum;
                }
                double sy = 0;
                for (int i = 0; i < n; i++) sy += col[p][i] * input[i];
                a[p, k] = sy;
            }
            for (int p = 0; p < k; p++)
            {
                int best = p;
                for (int r = p + 1; r < k; r++) if (Math.Abs(a[r, p]) > Math.Abs(a[best, p])) best = r;
                for (int c = 0; c <= k; c++) { double tmp = a[p, c]; a[p, c] = a[best, c]; a[best, c] = tmp; }
                if (Math.Abs(a[p, p]) < 1e-300) continue;
                for (int r = 0; r < k; r++)
                {
                    if (r == p) continue;
                    double f = a[r, p] / a[p, p];
                    for (int c = p; c <= k; c++) a[r, c] -= f * a[p, c];
                }
            }
            for (int p = 0; p < k; p++)
            {
                Peak pk = peaks[p];
                if (Math.Abs(a[p, p]) >= 1e-300) pk.Height = a[p, k] / a[p, p];
                peaks[p] = pk;
            }
        }

        private static void PrintPeaks()
        {
            Console.Out.WriteLine("Peaks: " + peaks.Count);
            foreach (Peak p in peaks)
                Console.Out.WriteLine((x0 + p.Pos * step).ToString("F3", Inv) + " " + p.Height.ToString("G6", Inv) + " " + (p.Fwhm * Math.Abs(step)).ToString("F3", Inv));
        }

        private static double[] QuadraticBaseline(double[] y, double tol)
        {
            int n = y.Length;
            var use = Enumerable.Repeat(true, n).ToArray();
            double range = y.Length == 0 ? 0 : y.Max() - y.Min();
            double[] fit = new double[n];
            for (int iter = 0; iter < 50; iter++)
            {
                // least-squares parabola through the points in use (x scaled to -1..1)
                var m = new double[3, 4];
                for (int i = 0; i < n; i++)
                {
                    if (!use[i]) continue;
                    double x = n > 1 ? 2.0 * i / (n - 1) - 1 : 0;
                    double[] b = { 1, x, x * x };
                    for (int r = 0; r < 3; r++)
                    {
                        for (int c = 0; c < 3; c++) m[r, c] += b[r] * b[c];
                        m[r, 3] += b[r] * y[i];
                    }
                }
                double[] coef = Solve3(m);
                bool changed = false;
                for (int i = 0; i < n; i++)
                {
                    double x = n > 1 ? 2.0 * i / (n - 1) - 1 : 0;
                    fit[i] = coef[0] + coef[1] * x + coef[2] * x * x;
                    bool keep = y[i] <= fit[i] + tol * range;
                    if (keep != use[i]) { use[i] = keep; changed = true; }
                }
                if (!changed || use.Count(u => u) < 3) break;
            }
            return fit;
        }

        private static double[] Solve3(double[,] m)
        {
            for (int p = 0; p < 3; p++)
            {
                int best = p;
                for (int r = p + 1; r < 3; r++) if (Math.Abs(m[r, p]) > Math.Abs(m[best, p])) best = r;
                for (int c = 0; c < 4; c++) { double t = m[p, c]; m[p, c] = m[best, c]; m[best, c] = t; }
                if (Math.Abs(m[p, p]) < 1e-300) continue;
                for (int r = 0; r < 3; r++)
                {
                    if (r == p) continue;
                    double f = m[r, p] / m[p, p];
                    for (int c = p; c < 4; c++) m[r, c] -= f * m[p, c];
                }
            }
            var coef = new double[3];
            for (int p = 0; p < 3; p++) coef[p] = Math.Abs(m[p, p]) < 1e-300 ? 0 : m[p, 3] / m[p, p];
            return coef;
        }

        private static double[] Snip(double[] y, int width)
        {
            int n = y.Length;
            double[] b = (double[])y.Clone();
            var next = new double[n];
            for (int p = 1; p <= width; p++)
            {
                for (int i = 0; i < n; i++)
                {
                    next[i] = b[i];
                    if (i - p >= 0 && i + p < n) next[i] = Math.Min(b[i], (b[i - p] + b[i + p]) / 2);
                }
                Array.Copy(next, b, n);
            }
            return b;
        }
    }
}
