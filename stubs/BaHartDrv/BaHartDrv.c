/*
 * Stand-in for the Windows HART modem driver BaHartDrv71.dll and the transmitters behind it,
 * which can't be had here. Mono loads it as libBaHartDrv71.so. It exports only the functions the
 * program calls, with the structure layouts HartDLL.vb documents, and simulates the transmitters
 * listed in devices.txt in the working folder (polling address, manufacturer ID, device type
 * 1 temperature / 2 Cap / 3 Si, tag). Each device holds a 512-byte EEPROM and its HART variables
 * and answers the command numbers CCom sends, with the reply layouts CCom's comments give.
 * Measurements follow rig.txt in the working folder: "pressure=" (kPa, written by the controller
 * stand-in), "temperature=" (deg C) and "signal=" (the temperature device's input, ohm or mV).
 * Each transaction (ConnectByAddr, DoCommand) takes LINE_MS, about what one takes on the line at
 * 1200 baud, whether a device answers or not, so that the windows that poll in a loop run at the
 * pace they have with the modem. It is waited outside the lock.
 */
#include <math.h>
#include <pthread.h>
#include <stdint.h>
#include <stdio.h>
#include <string.h>
#include <time.h>

typedef struct {
    uint32_t uiBaudrate;
    uint8_t byNumPreambles, byNumRetries, byRetryIfBusy, byInitialMaster, byAddressingMode, byDoNotUseRtsDtr;
    uint16_t usAddTimeOut, usAddGapTime, usAddRtsOffDelay;
    uint8_t bySendJabberOctet;
} T_strConfiguration;

typedef struct {
    uint8_t byCmd, byResp_1, byResp_2, byError, byUsedRetries, bDeviceBursting;
    uint16_t sDuration;
    int32_t uiAppKey;
    uint8_t byReserved1, byReserved2, byReserved3, byDataLen;
    uint8_t aby_Data[64];
} T_strConfirmation;

typedef struct {
    uint8_t byManuId, byDevId, byNumPreambles, byCmdRevNum, bySpecRevCode, bySwRev, byHwRev, byHartFlags;
    uint8_t byError, byResp_1, byResp_2, byUsedRetries, bDeviceInBurstMode, byReserved1, byReserved2, byReserved3;
    uint8_t abyUniqueID[5];
} T_strConnection;

enum { SRV_NO_DEV_RESP = 1, SRV_SUCCESSFUL = 5, MAX_DEV = 16, MAX_SRV = 64, LINE_MS = 50 };
enum { E_DAMP = 0, E_DENSITY = 4, E_ZERO = 8, E_SPAN = 12, E_ZERO_OFFSET = 16, E_SN = 20, E_USER_FLAG = 73,
       E_MFR_COEFF = 76, E_USER_COEFF = 136, E_SENSOR_LOW = 197, E_SENSOR_HIGH = 201, E_UNIT = 205,
       E_POINT = 206, E_GAIN = 207, E_WP = 224 };
static const int tc_blocks[5] = {36, 48, 60, 240, 252};

typedef struct {
    uint8_t poll, type, uid[5];
    uint8_t eeprom[512], backup[512];
    char tag[9], desc[17], msg[33];
    uint8_t day, month, year, xfer, temp_type, cold_on;
    uint32_t assembly;
    float fixed_current, trim_zero, trim_gain, wire_res, temp_coef[17][5];
} device_t;

static device_t devices[MAX_DEV];
static int device_count = -1;
static T_strConfiguration config = {1200, 5, 2, 1, 0, 0, 0, 0, 0, 0, 0};
static struct { int used; T_strConfirmation conf; T_strConnection conn; } services[MAX_SRV];
static int next_service = 0;
static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;

/* ---- byte packing, as the Put and Pick helpers do it: byEndian 0 = MSB first, 1 = LSB first ---- */
static void put_bytes(uint32_t v, int n, uint8_t *p, uint8_t endian) {
    for (int i = 0; i < n; i++) p[endian ? i : n - 1 - i] = (uint8_t)(v >> (8 * i));
}
static uint32_t pick_bytes(int n, const uint8_t *p, uint8_t endian) {
    uint32_t v = 0;
    for (int i = 0; i < n; i++) v |= (uint32_t)p[endian ? i : n - 1 - i] << (8 * i);
    return v;
}
static uint32_t float_bits(float f) { uint32_t u; memcpy(&u, &f, 4); return u; }
static float bits_float(uint32_t u) { float f; memcpy(&f, &u, 4); return f; }

void BHDrv_PutFloat(float f, uint8_t offs, uint8_t *p, uint8_t endian) { put_bytes(float_bits(f), 4, p + offs, endian); }
void BHDrv_PutInt24(uint32_t v, uint8_t offs, uint8_t *p, uint8_t endian) { put_bytes(v, 3, p + offs, endian); }
float BHDrv_PickFloat(uint8_t offs, const uint8_t *p, uint8_t endian) { return bits_float(pick_bytes(4, p + offs, endian)); }
uint32_t BHDrv_PickInt24(uint8_t offs, const uint8_t *p, uint8_t endian) { return pick_bytes(3, p + offs, endian); }
uint32_t BHDrv_PickInt32(uint8_t offs, const uint8_t *p, uint8_t endian) { return pick_bytes(4, p + offs, endian); }

/* HART packed ASCII: each character keeps its low six bits, four characters in three bytes. */
void BHDrv_PutPackedASCII(const char *s, uint8_t len, uint8_t offs, uint8_t *p) {
    size_t slen = s ? strlen(s) : 0;
    p += offs;
    memset(p, 0, (size_t)len * 3 / 4);
    for (int i = 0; i < len; i++) {
        unsigned char c = i < (int)slen ? (unsigned char)s[i] : ' ';
        if (c >= 'a' && c <= 'z') c -= 32;
        unsigned v = c & 0x3F, bit = (unsigned)i * 6;
        for (int b = 0; b < 6; b++)
            if (v & (0x20u >> b)) p[(bit + b) / 8] |= (uint8_t)(0x80u >> ((bit + b) % 8));
    }
}
static void unpack_ascii(char *s, int len, const uint8_t *p) {
    for (int i = 0; i < len; i++) {
        unsigned v = 0, bit = (unsigned)i * 6;
        for (int b = 0; b < 6; b++)
            v = (v << 1) | ((p[(bit + b) / 8] >> (7 - (bit + b) % 8)) & 1u);
        s[i] = (char)(v < 0x20 ? v | 0x40 : v);
    }
    s[len] = 0;
}
/* Mono sizes a StringBuilder's buffer to its capacity, so no more characters are written than
 * the caller's text holds: every caller pre-fills it to the length it reads, or with what it wrote. */
void BHDrv_PickPackedASCII(char *s, uint8_t len, uint8_t offs, const uint8_t *p) {
    size_t room = strlen(s);
    unpack_ascii(s, len < room ? len : (int)room, p + offs);
}

/* ---- the licence check accepts no key, ever, and changes nothing ---- */
void BHDrv_ValidateLicense(const char *user, const char *key) { (void)user; (void)key; }

/* ---- the rig and the devices file ---- */
static double rig_value(const char *key, double fallback) {
    FILE *f = fopen("rig.txt", "r");
    char line[128], name[64];
    double v, result = fallback;
    if (!f) return fallback;
    while (fgets(line, sizeof line, f))
        if (sscanf(line, " %63[^= ] = %lf", name, &v) == 2 && strcmp(name, key) == 0) result = v;
    fclose(f);
    return result;
}

static float ee_float(const device_t *d, int at) { return BHDrv_PickFloat((uint8_t)0, d->eeprom + at, 1); }
static void ee_set_float(device_t *d, int at, float v) { BHDrv_PutFloat(v, 0, d->eeprom + at, 1); }

/* Factory state: a linear code-to-pressure map at 20 deg C, unit kPa, identity linear stages. */
static void init_device(device_t *d, int n, unsigned poll, unsigned manu, unsigned type, const char *tag) {
    memset(d, 0, sizeof *d);
    d->poll = (uint8_t)poll; d->type = (uint8_t)type;
    d->uid[0] = (uint8_t)manu; d->uid[1] = (uint8_t)type; d->uid[2] = 0x10; d->uid[3] = (uint8_t)(n >> 8); d->uid[4] = (uint8_t)n;
    snprintf(d->tag, sizeof d->tag, "%s", tag);
    snprintf(d->desc, sizeof d->desc, "SIMULATED");
    snprintf(d->msg, sizeof d->msg, "STAND-IN TRANSMITTER");
    d->day = 1; d->month = 1; d->year = 126; d->assembly = 1000 + n;
    float low = 0, high = type == 3 ? 1000.0f : 100.0f;
    ee_set_float(d, E_DAMP, 0.2f); ee_set_float(d, E_DENSITY, 1.0f);
    ee_set_float(d, E_ZERO, low); ee_set_float(d, E_SPAN, high);
    BHDrv_PutInt24(0x100000u + (unsigned)n, E_SN, d->eeprom, 1);
    ee_set_float(d, E_SENSOR_LOW, low); ee_set_float(d, E_SENSOR_HIGH, high);
    d->eeprom[E_UNIT] = type == 1 ? 32 : 12;
    d->eeprom[E_POINT] = 3;
    d->eeprom[E_GAIN] = 3;
    double c0 = type == 3 ? 10000 : 0.1, cs = type == 3 ? 50000 : 0.8;
    ee_set_float(d, tc_blocks[0], (float)(low - c0 * (high - low) / cs));
    ee_set_float(d, tc_blocks[1], (float)((high - low) / cs));
    ee_set_float(d, E_MFR_COEFF + 4, 1.0f);
    ee_set_float(d, E_USER_COEFF + 4, 1.0f);
    for (int t = 0; t < 17; t++) { d->temp_coef[t][0] = -2000.0f; d->temp_coef[t][1] = 0.01f; }
    memcpy(d->backup, d->eeprom, sizeof d->eeprom);
}

static void load_devices(void) {
    FILE *f = fopen("devices.txt", "r");
    char line[128], tag[9];
    unsigned poll, manu, type;
    device_count = 0;
    if (!f) return;
    while (fgets(line, sizeof line, f) && device_count < MAX_DEV) {
        if (line[0] == '#') continue;
        if (sscanf(line, "%u %i %u %8s", &poll, &manu, &type, tag) == 4) {
            init_device(&devices[device_count], device_count + 1, poll, manu, type, tag);
            device_count++;
        }
    }
    fclose(f);
}

/* ---- measurement ---- */
static double poly(const device_t *d, int at, int n, double x) {
    double sum = 0, xp = 1;
    for (int i = 0; i < n; i++, xp *= x) sum += ee_float(d, at + 4 * i) * xp;
    return sum;
}
/* kPa per unit for the pressure unit codes; other units are taken as they are. */
static double unit_kpa(uint8_t unit) {
    switch (unit) {
    case 1: return 0.24884; case 2: return 3.38639; case 3: return 2.98907; case 4: return 0.00980665;
    case 5: case 13: return 0.133322; case 6: return 6.894757; case 7: return 100; case 8: return 0.1;
    case 9: return 0.0980665; case 10: return 98.0665; case 11: return 0.001; case 14: return 101.325;
    case 237: return 1000;
    default: return 1;
    }
}

typedef struct { double code, tcode, temp, lin, user_ad, pv, current, percent; } reading_t;

static void measure(const device_t *d, reading_t *r) {
    double p = rig_value("pressure", 0), t = rig_value("temperature", 20);
    memset(r, 0, sizeof *r);
    r->temp = t;
    r->tcode = 20000 + 100 * t;
    if (d->type == 1) {
        r->code = 200000 + 100 * rig_value("signal", 0);
        const float *c = d->temp_coef[d->temp_type % 17];
        for (int i = 4; i >= 0; i--) r->pv = r->pv * r->code + c[i];
    } else {
        double low = ee_float(d, E_SENSOR_LOW), span = ee_float(d, E_SENSOR_HIGH) - low;
        double ratio = (p - low) / (span != 0 ? span : 1) * (1 + 0.002 * (t - 20));
        r->code = d->type == 3 ? 10000 + 6250.0 * (1 << (d->eeprom[E_GAIN] & 7)) * ratio : 0.1 + 0.8 * ratio;
        double tc = d->type == 3 ? r->tcode : t, xp = 1;
        for (int k = 0; k < 5; k++, xp *= r->code) r->lin += poly(d, tc_blocks[k], 3, tc) * xp;
        r->user_ad = poly(d, E_MFR_COEFF, 15, r->lin);
        double kpa = d->eeprom[E_USER_FLAG] == 187 ? poly(d, E_USER_COEFF, 15, r->user_ad) : r->user_ad;
        r->pv = (kpa - ee_float(d, E_ZERO_OFFSET)) / unit_kpa(d->eeprom[E_UNIT]);
    }
    double lrv = ee_float(d, E_ZERO), urv = ee_float(d, E_SPAN);
    double ratio = (r->pv - lrv) / (urv != lrv ? urv - lrv : 1);
    if (d->xfer == 1) ratio = ratio > 0 ? sqrt(ratio) : 0;
    r->percent = 100 * ratio;
    r->current = d->fixed_current != 0 ? d->fixed_current : 4 + 16 * ratio;
}

/* ---- the commands ---- */
#define PUTF(at, v) BHDrv_PutFloat((float)(v), (at), out, 0)
#define GETF(at) BHDrv_PickFloat((at), in, 0)

static int run_command(device_t *d, uint8_t cmd, const uint8_t *in, int len, uint8_t *out, uint8_t *resp) {
    reading_t r;
    measure(d, &r);
    int temp = d->type == 1;
    switch (cmd) {
    case 2: PUTF(0, r.current); PUTF(4, r.percent); return 8;
    case 3:
        PUTF(0, r.current); out[4] = d->eeprom[E_UNIT]; PUTF(5, r.pv); out[9] = 32; PUTF(10, r.temp);
        return 14;
    case 6: if (len < 1) break; d->poll = in[0]; out[0] = in[0]; return 1;
    case 17: if (len < 24) break; unpack_ascii(d->msg, 32, in); /* fall through */
    case 12: BHDrv_PutPackedASCII(d->msg, 32, 0, out); return 24;
    case 18:
        if (len < 21) break;
        unpack_ascii(d->tag, 8, in); unpack_ascii(d->desc, 16, in + 6);
        d->day = in[18]; d->month = in[19]; d->year = in[20]; /* fall through */
    case 13:
        BHDrv_PutPackedASCII(d->tag, 8, 0, out); BHDrv_PutPackedASCII(d->desc, 16, 6, out);
        out[18] = d->day; out[19] = d->month; out[20] = d->year;
        return 21;
    case 14: {
        float low = ee_float(d, E_SENSOR_LOW), high = ee_float(d, E_SENSOR_HIGH);
        memcpy(out, d->eeprom + E_SN, 3); out[3] = d->eeprom[E_UNIT];
        PUTF(4, high); PUTF(8, low); PUTF(12, (high - low) / 100);
        return 16;
    }
    case 15:
        out[0] = 0; out[1] = d->xfer; out[2] = d->eeprom[E_UNIT];
        PUTF(3, ee_float(d, E_SPAN)); PUTF(7, ee_float(d, E_ZERO)); PUTF(11, ee_float(d, E_DAMP));
        out[15] = d->eeprom[E_WP]; out[16] = d->uid[0]; out[17] = 0;
        return 18;
    case 19: if (len < 3) break; d->assembly = pick_bytes(3, in, 0); /* fall through */
    case 16: put_bytes(d->assembly, 3, out, 0); return 3;
    case 34: if (len < 4) break; ee_set_float(d, E_DAMP, GETF(0)); PUTF(0, ee_float(d, E_DAMP)); return 4;
    case 35:
        if (len < 9) break;
        d->eeprom[E_UNIT] = in[0]; ee_set_float(d, E_SPAN, GETF(1)); ee_set_float(d, E_ZERO, GETF(5));
        memcpy(out, in, 9);
        return 9;
    case 36: ee_set_float(d, E_SPAN, (float)r.pv); return 0;
    case 37:
        ee_set_float(d, E_SPAN, (float)(ee_float(d, E_SPAN) + r.pv - ee_float(d, E_ZERO)));
        ee_set_float(d, E_ZERO, (float)r.pv);
        return 0;
    case 40: if (len < 4) break; d->fixed_current = GETF(0); memcpy(out, in, 4); return 4;
    case 42: return 0;
    case 43:
        if (temp) break;
        ee_set_float(d, E_ZERO_OFFSET, (float)(ee_float(d, E_ZERO_OFFSET) + r.pv * unit_kpa(d->eeprom[E_UNIT])));
        return 0;
    case 44: {
        if (len < 1) break;
        double f = unit_kpa(d->eeprom[E_UNIT]) / unit_kpa(in[0]);
        ee_set_float(d, E_ZERO, (float)(ee_float(d, E_ZERO) * f));
        ee_set_float(d, E_SPAN, (float)(ee_float(d, E_SPAN) * f));
        d->eeprom[E_UNIT] = in[0]; out[0] = in[0];
        return 1;
    }
    case 45: if (len < 4) break; d->trim_zero = GETF(0) - 4; return 0;
    case 46: if (len < 4) break; d->trim_gain = GETF(0) / 20; return 0;
    case 47: if (len < 1) break; d->xfer = in[0]; out[0] = in[0]; return 1;
    case 138:
        if (len < 1) break;
        if (in[0] == 0x5A) memcpy(d->backup, d->eeprom, 512);
        else if (in[0] == 0xA5) memcpy(d->eeprom, d->backup, 512);
        else break;
        return 0;
    default:
        if (temp) {
            switch (cmd) {
            case 128: if (len < 1) break; d->temp_type = in[0]; return 0;
            case 129: put_bytes((uint32_t)r.code, 4, out, 0); return 4;
            case 130: if (len < 20) break; for (int i = 0; i < 5; i++) d->temp_coef[d->temp_type % 17][i] = GETF(4 * i); return 0;
            case 131: out[0] = d->temp_type; return 1;
            case 133: PUTF(0, d->wire_res); return 4;
            case 135: if (len < 4) break; d->wire_res = GETF(0); return 0;
            case 136: out[0] = d->cold_on; return 1;
            case 137: if (len < 1) break; d->cold_on = in[0]; out[0] = in[0]; return 1;
            }
        } else {
            int at = len >= 3 ? in[0] << 8 | in[1] : 0, n = len >= 3 ? in[2] : 0;
            switch (cmd) {
            case 129: if (len < 3 + n || at + n > 512) break; memcpy(d->eeprom + at, in + 3, (size_t)n); return 0;
            case 130: if (len < 3 || n > 64 || at + n > 512) break; memcpy(out, d->eeprom + at, (size_t)n); return n;
            case 131: PUTF(0, r.lin); PUTF(4, r.temp); return 8;
            case 132:
                put_bytes(0, 4, out, 0); PUTF(4, 2.5 * (1 + r.code)); PUTF(8, 2.5 * (1 - r.code)); PUTF(12, r.tcode);
                return 16;
            case 133: PUTF(0, r.code); PUTF(4, d->type == 3 ? r.tcode : r.temp); return 8;
            case 135: PUTF(0, r.user_ad); return 4;
            }
        }
        *resp = 64; /* command not implemented */
        return 0;
    }
    *resp = 5; /* too few data bytes */
    return 0;
}

/* ---- channel, connection and service handling ---- */
int BHDrv_OpenChannel(uint16_t port) {
    pthread_mutex_lock(&lock);
    if (device_count < 0) load_devices();
    pthread_mutex_unlock(&lock);
    return port > 0 ? port : -1;
}
void BHDrv_CloseChannel(int h) { (void)h; }
void BHDrv_GetConfiguration(int h, T_strConfiguration *c) { (void)h; *c = config; }
void BHDrv_SetConfiguration(int h, const T_strConfiguration *c) { (void)h; config = *c; }

static void line_time(void) {
    struct timespec t = {0, LINE_MS * 1000000L};
    nanosleep(&t, NULL);
}

static device_t *find_device(int by_uid, uint8_t poll, const uint8_t *uid) {
    for (int i = 0; i < device_count; i++)
        if (by_uid ? memcmp(devices[i].uid, uid, 5) == 0 : devices[i].poll == poll) return &devices[i];
    return NULL;
}

static int new_service(void) {
    int s = next_service++ % MAX_SRV;
    memset(&services[s], 0, sizeof services[s]);
    services[s].used = 1;
    return s;
}

int BHDrv_ConnectByAddr(int h, uint8_t addr, uint8_t qos, uint8_t retries) {
    (void)qos; (void)retries;
    if (h < 0) return -1;
    line_time();
    pthread_mutex_lock(&lock);
    int s = new_service();
    T_strConnection *c = &services[s].conn;
    device_t *d = find_device(0, addr, NULL);
    c->byError = SRV_NO_DEV_RESP;
    if (d) {
        c->byManuId = d->uid[0]; c->byDevId = d->type; c->byNumPreambles = 5; c->byCmdRevNum = 5;
        c->bySpecRevCode = 5; c->bySwRev = 1; c->byHwRev = 1; c->byError = SRV_SUCCESSFUL;
        memcpy(c->abyUniqueID, d->uid, 5);
    }
    pthread_mutex_unlock(&lock);
    return s;
}

void BHDrv_FetchConnection(int s, T_strConnection *c) {
    pthread_mutex_lock(&lock);
    if (s >= 0 && s < MAX_SRV && services[s].used) { *c = services[s].conn; services[s].used = 0; }
    else c->byError = 3;
    pthread_mutex_unlock(&lock);
}

/* Blocking: the reply is ready when this returns, found by the unique ID passed. */
uint32_t BHDrv_DoCommand(int h, uint8_t cmd, uint8_t qos, const uint8_t *data, uint8_t len, uint32_t key, const uint8_t *uid) {
    (void)h; (void)qos;
    line_time();
    pthread_mutex_lock(&lock);
    int s = new_service();
    T_strConfirmation *c = &services[s].conf;
    device_t *d = find_device(1, 0, uid);
    c->byCmd = cmd; c->uiAppKey = (int32_t)key; c->byError = SRV_NO_DEV_RESP;
    if (d) {
        c->byError = SRV_SUCCESSFUL;
        c->byDataLen = (uint8_t)run_command(d, cmd, data, len, c->aby_Data, &c->byResp_1);
    }
    pthread_mutex_unlock(&lock);
    return (uint32_t)s;
}

void BHDrv_FetchConfirmation(int s, T_strConfirmation *c) {
    pthread_mutex_lock(&lock);
    if (s >= 0 && s < MAX_SRV && services[s].used) { *c = services[s].conf; services[s].used = 0; }
    else c->byError = 3;
    pthread_mutex_unlock(&lock);
}
