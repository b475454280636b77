/*
 * Stand-in for the USBXpress library (SiUSBXp.dll) and the MBC-AN device behind it, neither of
 * which can be had here. Mono loads it for "SiUSBXp.dll" as libSiUSBXp.so from the program's
 * folder. The device is a plain stand-in: what it answers is computed from what it was sent.
 *
 * Environment:
 *   SIUSBXP_DEVICES     number of attached devices (default 1)
 *   SIUSBXP_STATE       path of the state file where device N saves its settings, as PATH.N
 *                       (default siusbxp-state)
 *   SIUSBXP_SCAN_READS  reads that a scan takes before it answers (default 3)
 *
 * Frame (26 bytes): 0 reset, 1 to 8 gain registers (fine, coarse, for the laser then the
 * modulator photodiode), 9 loop gain, 10 and 11 set point DAC, 12 polarity and mode nibbles,
 * 13 sens, 14 and 15 bias DAC, 16/24 laser and 17/25 modulator readings, 18 and 19 bias reading,
 * 20 automatic loop, 21 save, 22 scan done, 23 flags (0 auto reset, 1 scan, 6 SAT-, 7 SAT+).
 */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define SI_SUCCESS 0
#define SI_FAILED 1
#define FRAME 26
#define MAX_DEVICES 16

typedef struct {
    uint32_t num;
    uint8_t reg[FRAME]; /* settings as the host last set them */
    double bias;        /* modulator bias, volts, -10 to 10 */
    int satp, satm;     /* latched saturation flags */
    int scan;           /* reads left before a scan answers, 0 when none runs */
    int scan_done, saved;
} device;

static device devices[MAX_DEVICES];

static int env_int(const char *name, int fallback)
{
    const char *v = getenv(name);
    return v && *v ? atoi(v) : fallback;
}

static void state_path(const device *d, char *path, size_t size)
{
    const char *base = getenv("SIUSBXP_STATE");
    snprintf(path, size, "%s.%u", base && *base ? base : "siusbxp-state", d->num);
}

static int reg16(const device *d, int i) { return d->reg[i] << 8 | d->reg[i + 1]; }

static void set_reg16(device *d, int i, int v)
{
    d->reg[i] = (uint8_t)(v >> 8);
    d->reg[i + 1] = (uint8_t)v;
}

static double clamp(double v, double lo, double hi) { return v < lo ? lo : v > hi ? hi : v; }

/* Fine gain register = 1023 - 10 x fine, coarse register = 10 x coarse, both 0 to 100. */
static double fine(const device *d, int i) { return clamp((1023 - reg16(d, i)) / 10.0, 0, 100); }
static double coarse(const device *d, int i) { return clamp(reg16(d, i) / 10.0, 0, 100); }

/* Amplifier gain of a photodiode: 0.5 at coarse 50 and fine 50. */
static double gain(const device *d, int i) { return coarse(d, i + 2) / 100 * (0.5 + fine(d, i) / 100); }

/* Light through the modulator, 0 at -10 V and 2 at +10 V: equal to the laser's at 0 V. */
static double transmission(const device *d) { return 1 + d->bias / 10; }

static double laser_counts(const device *d) { return clamp(1023 * gain(d, 1), 0, 1023); }
static double modulator_counts(const device *d) { return clamp(1023 * gain(d, 5) * transmission(d), 0, 1023); }

static void put10(uint8_t *buf, int hi, int lo, double v)
{
    int c = (int)(v + 0.5);
    buf[hi] = (uint8_t)(c >> 8 & 3);
    buf[lo] = (uint8_t)c;
}

int SI_GetNumDevices(uint32_t *num)
{
    *num = (uint32_t)clamp(env_int("SIUSBXP_DEVICES", 1), 0, MAX_DEVICES);
    return SI_SUCCESS;
}

int SI_GetProductString(uint32_t num, char *text, uint32_t options)
{
    uint32_t count;
    SI_GetNumDevices(&count);
    if (num >= count)
        return SI_FAILED;
    if (options == 0)
        snprintf(text, 256, "MBCAN%04u", num + 1);
    else
        snprintf(text, 256, "MBC-AN controller (stand-in)");
    return SI_SUCCESS;
}

int SI_Open(uint32_t num, device **handle)
{
    uint32_t count;
    char path[1024];
    SI_GetNumDevices(&count);
    if (num >= count)
        return SI_FAILED;
    device *d = &devices[num];
    memset(d, 0, sizeof *d);
    d->num = num;
    state_path(d, path, sizeof path);
    FILE *f = fopen(path, "rb");
    if (!f || fread(d->reg, 1, FRAME, f) != FRAME) {
        /* Defaults: gains 50.0, loop gain 50, set point and bias 0 V, sens 0, automatic loop. */
        memset(d->reg, 0, FRAME);
        set_reg16(d, 1, 523);
        set_reg16(d, 3, 500);
        set_reg16(d, 5, 523);
        set_reg16(d, 7, 500);
        d->reg[9] = 127 - 50;
        set_reg16(d, 10, 32768);
        d->reg[13] = 64;
        set_reg16(d, 14, 32768);
        d->reg[20] = 1;
    }
    if (f)
        fclose(f);
    *handle = d;
    return SI_SUCCESS;
}

int SI_Close(device *d)
{
    return d ? SI_SUCCESS : SI_FAILED;
}

int SI_Write(device *d, const uint8_t *buf, uint32_t size, uint32_t *written, void *overlapped)
{
    (void)overlapped;
    *written = 0;
    if (!d || size < FRAME)
        return SI_FAILED;
    memcpy(d->reg + 1, buf + 1, 15);
    d->reg[20] = buf[20];
    d->reg[23] = buf[23] & 1;
    if (buf[0] == 1) {
        d->satp = d->satm = 0;
        d->bias = 0;
    }
    if (buf[21] == 1) {
        char path[1024];
        state_path(d, path, sizeof path);
        FILE *f = fopen(path, "wb");
        if (f) {
            fwrite(d->reg, 1, FRAME, f);
            fclose(f);
        }
        d->saved = 1;
    }
    if (!(buf[23] & 2))
        d->scan = 0;
    else if (!d->scan)
        d->scan = env_int("SIUSBXP_SCAN_READS", 3);
    *written = size;
    return SI_SUCCESS;
}

/* A scan sets each coarse gain so that its photodiode reads about half of full scale. */
static void finish_scan(device *d)
{
    double half = 0.5;
    double t = transmission(d);
    set_reg16(d, 3, (int)(clamp(half / (0.5 + fine(d, 1) / 100) * 100, 0, 100) * 10));
    set_reg16(d, 7, (int)(clamp(half / ((0.5 + fine(d, 5) / 100) * (t > 0 ? t : 1)) * 100, 0, 100) * 10));
    d->scan_done = 1;
}

int SI_Read(device *d, uint8_t *buf, uint32_t size, uint32_t *returned, void *overlapped)
{
    (void)overlapped;
    *returned = 0;
    if (!d || size < FRAME)
        return SI_FAILED;
    if (d->reg[20] == 1) {
        /* Automatic loop: the bias moves so that the modulator reading tracks the laser one,
           the other way round for Quad -. */
        double error = laser_counts(d) - modulator_counts(d);
        double loop_gain = 127 - (d->reg[9] & 127);
        d->bias += (d->reg[12] >> 4 ? -1 : 1) * loop_gain * error / 10200;
        if (d->bias >= 10)
            d->satp = 1;
        if (d->bias <= -10)
            d->satm = 1;
        d->bias = clamp(d->bias, -10, 10);
    } else {
        d->bias = clamp((reg16(d, 14) - 32768) / 3276.0, -10, 10);
    }
    if (d->scan && --d->scan == 0)
        finish_scan(d);
    memset(buf, 0, size);
    memcpy(buf + 1, d->reg + 1, 15);
    buf[20] = d->reg[20];
    put10(buf, 16, 24, laser_counts(d));
    put10(buf, 17, 25, modulator_counts(d));
    put10(buf, 18, 19, (d->bias + 11.5) * 30);
    buf[21] = d->saved ? 4 : 0;
    buf[22] = (uint8_t)d->scan_done;
    buf[23] = (uint8_t)(d->reg[23] | d->satp << 7 | d->satm << 6);
    d->saved = d->scan_done = 0;
    *returned = FRAME;
    return SI_SUCCESS;
}
