/* Stand-in for IspMath.dll, the FTIR bench's spectral maths library: accumulation of interferograms as spectra,
 * the Fourier transform and the ratio against a reference, with only the functions the program declares
 * (Module1.vb). Conventions shared with IspInpDl.c: sample step dx = aLaser_Wavelength (0.1 nm) * 1e-8 cm /
 * aLaser_Fill; resolution index 1..6 = 1, 2, 4, 8, 16, 32 cm-1 = R.
 *
 * dl_SetAccumulator fixes the output grid: from aMin_Wavenumber in steps of R / (2 * aZero_Filling_Factor) up to
 * aMax_Wavenumber. Each interferogram given to dl_AccumulateSpectra (reversed first for direction 1) has its mean
 * removed; its zero path difference is taken at the largest |value|; the two-sided part symmetric about it is
 * apodized, zero-filled to a power of two fine enough for the grid and transformed (FFT); the magnitude times
 * 2 dx (so a broad spectrum comes back on the scale it went in at) is interpolated onto the grid and added in.
 * The accumulated spectrum is the mean over the interferograms since dl_ResetAccumulator (which keeps the grid
 * and the reference). Apodization numbers (this stand-in's own): 0 boxcar, 1 triangle, 2 Happ-Genzel, 3 Hann,
 * 4 Blackman-Harris 3-term, 5 Blackman-Harris 4-term, others boxcar.
 * dl_GetAccumulatedSPTransform modes: 0 raw, 4 transmittance in percent 100 S/Ref, 8 absorbance -log10(S/Ref)
 * (capped at 6); where the reference is 0 or missing the value is 0. Outputs: pxMin first wavenumber,
 * pxMax last, pyMin/pyMax smallest/largest value written, pxStep the step.
 */
#include <math.h>
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include "fft.h"

#define EXPORT __attribute__((visibility("default")))

static double g_dx, g_res, g_xmin, g_step;
static int g_npts, g_apod, g_count;
static double *g_sum;
static float *g_ref;
static int g_ref_n;
static double g_ref_min, g_ref_max;

/* Window at t = |distance from ZPD| / half-width, 0..1; every window is 1 at the ZPD. */
static double window(double t)
{
    switch (g_apod) {
    case 1: return 1.0 - t;
    case 2: return 0.54 + 0.46 * cos(M_PI * t);
    case 3: return 0.5 + 0.5 * cos(M_PI * t);
    case 4: return 0.42323 + 0.49755 * cos(M_PI * t) + 0.07922 * cos(2 * M_PI * t);
    case 5: return 0.35875 + 0.48829 * cos(M_PI * t) + 0.14128 * cos(2 * M_PI * t) + 0.01168 * cos(3 * M_PI * t);
    default: return 1.0;
    }
}

/* 1 = grid set, 0 = parameters refused. */
EXPORT uint8_t dl_SetAccumulator(double aLaser_Wavelength, double aMin_Wavenumber, double aMax_Wavenumber,
                                 uint8_t aResolution, int aLaser_Fill, int aZero_Filling_Factor, int aApodNr)
{
    if (aLaser_Wavelength <= 0 || aLaser_Fill < 1 || aResolution < 1 || aResolution > 6 ||
        aMin_Wavenumber < 0 || aMax_Wavenumber <= aMin_Wavenumber) return 0;
    int zff = aZero_Filling_Factor < 1 ? 1 : aZero_Filling_Factor;
    g_dx = aLaser_Wavelength * 1e-8 / aLaser_Fill;
    g_res = (double)(1 << (aResolution - 1));
    g_step = g_res / (2.0 * zff);
    g_xmin = aMin_Wavenumber;
    g_npts = (int)floor((aMax_Wavenumber - aMin_Wavenumber) / g_step + 1e-9) + 1;
    g_apod = aApodNr;
    free(g_sum);
    g_sum = calloc(g_npts, sizeof *g_sum);
    g_count = 0;
    if (!g_sum) { g_npts = 0; return 0; }
    return 1;
}

EXPORT int dl_ResetAccumulator(void)
{
    if (g_sum) memset(g_sum, 0, g_npts * sizeof *g_sum);
    g_count = 0;
    return 1;
}

/* Returns the number of spectral points of the grid, 0 when the interferogram could not be used. */
EXPORT int dl_AccumulateSpectra(uint8_t aDir, int aCount, int32_t *aBuf)
{
    if (!g_sum || !aBuf || aCount < 16) return 0;
    double *v = malloc(aCount * sizeof *v), mean = 0.0;
    if (!v) return 0;
    for (int i = 0; i < aCount; i++) { v[i] = aBuf[aDir == 1 ? aCount - 1 - i : i]; mean += v[i]; }
    mean /= aCount;
    int zpd = 0;
    for (int i = 0; i < aCount; i++) {
        v[i] -= mean;
        if (fabs(v[i]) > fabs(v[zpd])) zpd = i;
    }
    int h = zpd < aCount - 1 - zpd ? zpd : aCount - 1 - zpd;
    if (h < 8) { free(v); return 0; }
    int m = 1;
    double need = 1.0 / (g_dx * g_step);
    while (m < 2 * h + 1 || m < need) m <<= 1;
    double *re = calloc(m, sizeof *re), *im = calloc(m, sizeof *im);
    if (!re || !im) { free(v); free(re); free(im); return 0; }
    re[0] = v[zpd];
    for (int j = 1; j <= h; j++) {
        double w = window((double)j / h);
        re[j] = w * v[zpd + j];
        re[m - j] = w * v[zpd - j];
    }
    free(v);
    fft(re, im, m, -1);
    for (int k = 0; k <= m / 2; k++) re[k] = 2.0 * g_dx * hypot(re[k], im[k]);
    for (int i = 0; i < g_npts; i++) {
        double f = (g_xmin + i * g_step) * m * g_dx;
        int k = (int)floor(f);
        double s = 0.0;
        if (k + 1 <= m / 2) s = re[k] + (re[k + 1] - re[k]) * (f - k);
        else if (k == m / 2) s = re[k];
        g_sum[i] += s;
    }
    free(re); free(im);
    g_count++;
    return g_npts;
}

static void grid_out(double *pxMin, double *pxMax, double *pxStep)
{
    *pxMin = g_xmin;
    *pxMax = g_xmin + (g_npts - 1) * g_step;
    *pxStep = g_step;
}

EXPORT int dl_GetAccumulatedSpectra(double *pxMin, double *pxMax, double *pyMin, double *pyMax, double *pxStep, float *aBuf)
{
    grid_out(pxMin, pxMax, pxStep);
    *pyMin = *pyMax = 0.0;
    if (!g_count || !aBuf) return 0;
    for (int i = 0; i < g_npts; i++) {
        double y = g_sum[i] / g_count;
        aBuf[i] = (float)y;
        if (i == 0 || y < *pyMin) *pyMin = y;
        if (i == 0 || y > *pyMax) *pyMax = y;
    }
    return g_npts;
}

/* Keeps a copy of aCount points spread evenly over aXmin..aXMax as the reference; returns the count kept. */
EXPORT int dl_SetReference(int aCount, double aXmin, double aXMax, float *aBuf)
{
    if (aCount < 2 || !aBuf || aXMax <= aXmin) return 0;
    float *r = malloc(aCount * sizeof *r);
    if (!r) return 0;
    memcpy(r, aBuf, aCount * sizeof *r);
    free(g_ref);
    g_ref = r;
    g_ref_n = aCount;
    g_ref_min = aXmin;
    g_ref_max = aXMax;
    return aCount;
}

static double reference_at(double x)
{
    if (x < g_ref_min || x > g_ref_max) return 0.0;
    double f = (x - g_ref_min) / (g_ref_max - g_ref_min) * (g_ref_n - 1);
    int k = (int)floor(f);
    if (k >= g_ref_n - 1) return g_ref[g_ref_n - 1];
    return g_ref[k] + (g_ref[k + 1] - g_ref[k]) * (f - k);
}

EXPORT int dl_GetAccumulatedSPTransform(uint8_t aMode, double *pxMin, double *pxMax, double *pyMin, double *pyMax,
                                        double *pxStep, float *aBuf)
{
    grid_out(pxMin, pxMax, pxStep);
    *pyMin = *pyMax = 0.0;
    if (!g_count || !aBuf || (aMode != 0 && aMode != 4 && aMode != 8) || (aMode != 0 && !g_ref)) return 0;
    for (int i = 0; i < g_npts; i++) {
        double s = g_sum[i] / g_count, y = s;
        if (aMode != 0) {
            double r = reference_at(g_xmin + i * g_step);
            if (r <= 0) y = 0.0;
            else if (aMode == 4) y = 100.0 * s / r;
            else y = s / r > 1e-6 ? -log10(s / r) : 6.0;
        }
        aBuf[i] = (float)y;
        if (i == 0 || y < *pyMin) *pyMin = y;
        if (i == 0 || y > *pyMax) *pyMax = y;
    }
    return g_npts;
}
