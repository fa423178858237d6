/* Stand-in for the Thorlabs PM100D_32 driver DLL (the PM100D_* functions that the app reaches through
 * Thorlabs.PM100D_32.Interop.PM100D): one simulated power meter in front of a laser.
 * The laser's power is read from the environment variable PELVOVEX_LASER_POWER (in the unit the app
 * shows, mW; 0 when unset). The meter keeps the wavelength it is given; its sensor covers 400-1100 nm,
 * and a wavelength outside that range is refused with a negative status, as the driver does. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define VI_SUCCESS 0
#define VI_ERROR_RSRC_NFOUND ((int)0xBFFF0011)
#define VI_ERROR_INV_OBJECT ((int)0xBFFF000E)
#define VI_ERROR_PARAMETER2 ((int)0xBFFC0002)

typedef struct { double wavelength; int open; } meter;

int PM100D_init(const char *name, unsigned short idQuery, unsigned short reset, void **handle)
{
    meter *m;
    *handle = NULL;
    if (name == NULL || strncmp(name, "USB", 3) != 0) return VI_ERROR_RSRC_NFOUND;
    m = calloc(1, sizeof(meter));
    m->wavelength = 635.0; m->open = 1;
    *handle = m;
    (void)idQuery; (void)reset;
    return VI_SUCCESS;
}

int PM100D_setWavelength(void *handle, double wavelength)
{
    meter *m = handle;
    if (m == NULL || !m->open) return VI_ERROR_INV_OBJECT;
    if (wavelength < 400.0 || wavelength > 1100.0) return VI_ERROR_PARAMETER2;
    m->wavelength = wavelength;
    return VI_SUCCESS;
}

int PM100D_getWavelength(void *handle, short attribute, double *wavelength)
{
    meter *m = handle;
    if (m == NULL || !m->open) return VI_ERROR_INV_OBJECT;
    (void)attribute;
    *wavelength = m->wavelength;
    return VI_SUCCESS;
}

int PM100D_measPower(void *handle, double *power)
{
    meter *m = handle;
    const char *p = getenv("PELVOVEX_LASER_POWER");
    if (m == NULL || !m->open) return VI_ERROR_INV_OBJECT;
    *power = p ? atof(p) : 0.0;
    return VI_SUCCESS;
}

int PM100D_close(void *handle)
{
    meter *m = handle;
    if (m == NULL) return VI_ERROR_INV_OBJECT;
    m->open = 0;
    free(m);
    return VI_SUCCESS;
}

int PM100D_errorMessage(void *handle, int status, char *description)
{
    const char *text = "Unknown status code";
    if (status == VI_SUCCESS) text = "The operation completed successfully";
    else if (status == VI_ERROR_RSRC_NFOUND) text = "Insufficient location information or resource not present in the system";
    else if (status == VI_ERROR_INV_OBJECT) text = "The given session or object reference is invalid";
    else if (status == VI_ERROR_PARAMETER2) text = "Parameter 2 out of range";
    (void)handle;
    strcpy(description, text);
    return VI_SUCCESS;
}
