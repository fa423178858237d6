/* Stand-in for IspInpDl.dll, the USB acquisition library of the FTIR interferometer bench: a simulated
 * Michelson interferometer with only the functions the program declares (Module1.vb).
 *
 * Geometry (this stand-in's own conventions, shared with IspMath.c):
 *   laser wavelength aLaserWL in units of 0.1 nm (6788 = 678.8 nm); one sample every laser wavelength / aLaseFill
 *   of optical path difference (OPD), so the sample step dx = aLaserWL * 1e-8 cm / aLaseFill;
 *   resolution index 1..6 = 1, 2, 4, 8, 16, 32 cm-1 = R; a scan runs from -1/R to +1/R cm OPD, i.e.
 *   N = 2 * round(1 / (R dx)) points, zero path difference at N/2 + aCentershift;
 *   up scans come out in rising OPD order, down scans reversed; aDirectionIdx 0 = up only, 1 = down only,
 *   anything else alternates (up first); a scan takes N / (aSampFreq kHz) and dl_ScanOne blocks that long.
 * The detector is AC coupled: I(x) = 500 * (1 + aGain) * integral S(nu) cos(2 pi nu x) dnu, rounded and clipped to
 * a 24-bit ADC (+-8388607). S is computed by an inverse FFT of the source spectrum.
 * Environment (read at every scan):
 *   PELVOVEX_FTIR_SPECTRUM_FILE  two-column text file: wavenumber (cm-1), intensity (relative to the default
 *                                source, whose peak is 1.0); blanks, tabs, commas or semicolons between, decimal
 *                                point, other lines skipped; 0 outside its range. Unset: a 1200 K blackbody shape,
 *                                peak 1.0, tapered off below 450 and above 7500 cm-1.
 *   PELVOVEX_FTIR_NOISE          detector noise in counts rms per point (default 0: none)
 *   PELVOVEX_FTIR_NOWAIT         set (not "0"): dl_ScanOne returns at once instead of taking the scan time
 * aCutPoints and dl_SetSimulMode's values are only kept.
 */
#include <math.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>
#include "fft.h"

#define EXPORT __attribute__((visibility("default")))

static int g_connected, g_res_idx, g_dir_idx, g_cut_points, g_center_shift, g_laser_fill, g_laser_wl;
static double g_samp_freq;
static uint8_t g_gain;
static int g_simul_mode, g_simul_param;
static int32_t *g_scan;
static int g_scan_n, g_scan_count;
static volatile int g_progress;
static uint64_t g_rng = 0x2545F4914F6CDD1DULL;

typedef struct { double x, y; } point_t;

static int cmp_point(const void *a, const void *b)
{
    double d = ((const point_t *)a)->x - ((const point_t *)b)->x;
    return (d > 0) - (d < 0);
}

/* Reads the (wavenumber, intensity) file; returns the number of points, 0 when unusable. */
static int read_spectrum(const char *path, point_t **out)
{
    FILE *f = fopen(path, "r");
    if (!f) return 0;
    int n = 0, cap = 256;
    point_t *p = malloc(cap * sizeof *p);
    char line[4096];
    while (p && fgets(line, sizeof line, f)) {
        for (char *c = line; *c; c++)
            if (*c == ',' || *c == ';' || *c == '\t') *c = ' ';
        char *end1, *end2;
        double x = strtod(line, &end1);
        if (end1 == line) continue;
        double y = strtod(end1, &end2);
        if (end2 == end1) continue;
        if (n == cap) { cap *= 2; point_t *q = realloc(p, cap * sizeof *p); if (!q) break; p = q; }
        p[n].x = x; p[n].y = y; n++;
    }
    fclose(f);
    if (n < 2) { free(p); return 0; }
    qsort(p, n, sizeof *p, cmp_point);
    *out = p;
    return n;
}

static double interpolate(const point_t *p, int n, double x)
{
    if (x < p[0].x || x > p[n - 1].x) return 0.0;
    int lo = 0, hi = n - 1;
    while (hi - lo > 1) { int m = (lo + hi) / 2; if (p[m].x <= x) lo = m; else hi = m; }
    double dx = p[hi].x - p[lo].x;
    return dx > 0 ? p[lo].y + (p[hi].y - p[lo].y) * (x - p[lo].x) / dx : p[lo].y;
}

static double default_source(double nu)
{
    const double c2 = 1.4388, T = 1200.0;
    if (nu <= 0) return 0.0;
    double peak = 2.821439 * T / c2;
    double planck = nu * nu * nu / expm1(c2 * nu / T);
    double planck_peak = peak * peak * peak / expm1(c2 * peak / T);
    return planck / planck_peak / (1.0 + exp(-(nu - 450.0) / 40.0)) / (1.0 + exp((nu - 7500.0) / 150.0));
}

static double gaussian(void)
{
    double u[2];
    for (int i = 0; i < 2; i++) {
        g_rng ^= g_rng << 13; g_rng ^= g_rng >> 7; g_rng ^= g_rng << 17;
        u[i] = ((g_rng >> 11) + 1.0) / 9007199254740993.0;
    }
    return sqrt(-2.0 * log(u[0])) * cos(2.0 * M_PI * u[1]);
}

static int env_set(const char *name)
{
    const char *v = getenv(name);
    return v && *v && strcmp(v, "0") != 0;
}

static double sample_step_cm(void) { return g_laser_wl * 1e-8 / g_laser_fill; }

static int points_per_scan(void)
{
    double r = (double)(1 << (g_res_idx - 1));
    return 2 * (int)lround(1.0 / (r * sample_step_cm()));
}

EXPORT int dl_UsbShw(void)
{
    return 1; /* one bench on the bus */
}

EXPORT int dl_GetDataProgress(void)
{
    return g_progress;
}

EXPORT int dl_SetSimulMode(int aSimulMode, int aparam1)
{
    g_simul_mode = aSimulMode;
    g_simul_param = aparam1;
    return 1;
}

/* 0 = parameters refused (the program reports "not found"), 1 = bench set up. */
EXPORT int dl_SendParams(int aResolutionIdx, int aDirectionIdx, double aSampFreq, uint8_t aGain,
                         int aCutPoints, int aCentershift, int aLaseFill, int aLaserWL)
{
    if (aResolutionIdx < 1 || aResolutionIdx > 6 || aSampFreq <= 0 || aLaseFill < 1 || aLaserWL <= 0) return 0;
    g_res_idx = aResolutionIdx; g_dir_idx = aDirectionIdx; g_samp_freq = aSampFreq; g_gain = aGain;
    g_cut_points = aCutPoints; g_center_shift = aCentershift; g_laser_fill = aLaseFill; g_laser_wl = aLaserWL;
    int n = points_per_scan();
    if (n < 64 || n > (1 << 22) || abs(aCentershift) >= n / 4) { g_connected = 0; return 0; }
    g_connected = 1;
    g_scan_count = 0;
    return 1;
}

EXPORT int dl_ScanOne(uint8_t *aDirection)
{
    if (!g_connected) return 0;
    int n = points_per_scan(), zpd = n / 2 + g_center_shift;
    int m = 1;
    while (m < n + 2 * abs(g_center_shift) + 2) m <<= 1;
    double dx = sample_step_cm(), dnu = 1.0 / (m * dx), scale = 500.0 * (1 + g_gain);
    double *re = calloc(m, sizeof *re), *im = calloc(m, sizeof *im);
    int32_t *scan = malloc(n * sizeof *scan);
    if (!re || !im || !scan) { free(re); free(im); free(scan); return 0; }

    point_t *file = NULL;
    int nfile = 0;
    const char *path = getenv("PELVOVEX_FTIR_SPECTRUM_FILE");
    if (path && *path) {
        nfile = read_spectrum(path, &file);
        if (!nfile) fprintf(stderr, "IspInpDl stand-in: cannot read spectrum file %s\n", path);
    }
    /* Positive-frequency bins only, each shifted to the zero path difference: Re(IFFT) = sum A cos(2 pi k (n - zpd) / m). */
    for (int k = 1; k < m / 2; k++) {
        double nu = k * dnu;
        double s = path && *path ? (nfile ? interpolate(file, nfile, nu) : 0.0) : default_source(nu);
        double a = scale * s * dnu, ph = -2.0 * M_PI * (double)k * zpd / m;
        re[k] = a * cos(ph);
        im[k] = a * sin(ph);
    }
    free(file);
    fft(re, im, m, +1);

    uint8_t dir = g_dir_idx == 0 ? 0 : g_dir_idx == 1 ? 1 : (uint8_t)(g_scan_count & 1);
    double noise = 0.0;
    const char *nv = getenv("PELVOVEX_FTIR_NOISE");
    if (nv && *nv) noise = atof(nv);
    for (int i = 0; i < n; i++) {
        double v = re[i] + (noise > 0 ? noise * gaussian() : 0.0);
        v = v > 8388607.0 ? 8388607.0 : v < -8388607.0 ? -8388607.0 : v;
        scan[dir ? n - 1 - i : i] = (int32_t)lround(v);
    }
    free(re); free(im);

    g_progress = 0;
    if (!env_set("PELVOVEX_FTIR_NOWAIT")) {
        double total = n / (g_samp_freq * 1000.0), done = 0.0;
        while (done < total) {
            double slice = total - done < 0.05 ? total - done : 0.05;
            struct timespec ts = { (time_t)slice, (long)((slice - (time_t)slice) * 1e9) };
            nanosleep(&ts, NULL);
            done += slice;
            g_progress = (int)(100.0 * done / total);
        }
    }
    g_progress = 100;

    free(g_scan);
    g_scan = scan;
    g_scan_n = n;
    g_scan_count++;
    *aDirection = dir;
    return n;
}

/* Copies the last scan into aBuf (the caller sizes it from dl_ScanOne's count); returns the count. */
EXPORT int dl_getScanOne(int32_t *aBuf)
{
    if (!g_scan || !aBuf) return 0;
    memcpy(aBuf, g_scan, g_scan_n * sizeof *aBuf);
    return g_scan_n;
}
