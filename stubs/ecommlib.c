/*
 * Stand-in for ecommlib.dll, the ECOM USB-to-CAN adapter's Windows DLL, which can't be had here.
 * It stands for one adapter and holds just the functions ECOM_CAN.vb declares. Mono loads it for
 * "ecommlib.dll" as libecommlib.so (through LD_LIBRARY_PATH or beside the exe).
 * Settings, environment variables read at each call:
 *   ECOM_SERIAL   the adapter's serial number (default 1234; 0: no adapter)
 *   ECOM_TX_FILE  each frame transmitted is appended here as a line (default: standard output)
 *   ECOM_RX_FILE  frames to receive, a line each; lines appended later are picked up
 * A line is the identifier (8 hex digits: extended, 3: standard), the length and the data bytes,
 * all in hex, e.g. "18FFFE81 8 01 00 00 00 00 00 00 00".
 */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

typedef struct { uint32_t id; uint8_t data[8], options, length; int32_t timestamp; } ExtendedFrame;
typedef struct { uint8_t idh, idl, data[8], options, length; int32_t timestamp; } StandardFrame;
typedef struct {
    uint32_t serial;
    uint8_t can_open, ser_open, reserved, sync_can_tx;
    void *handle;
    uint8_t reserved1, reserved2, reserved3, reserved4, reserved5;
} DeviceInfo;

#define QUEUE 1024
typedef struct { int extended; uint32_t id; uint8_t length, data[8]; } Frame;
static Frame queue[QUEUE];
static int queued;
static long rx_offset;
static int adapter, search;

static unsigned serial(void) {
    const char *s = getenv("ECOM_SERIAL");
    return s ? (unsigned)strtoul(s, NULL, 10) : 1234;
}

/* Reads the lines appended to ECOM_RX_FILE since the last call into the queue. */
static void read_rx_file(void) {
    const char *name = getenv("ECOM_RX_FILE");
    char line[256];
    FILE *f;
    if (!name || !(f = fopen(name, "r"))) return;
    fseek(f, rx_offset, SEEK_SET);
    while (queued < QUEUE && fgets(line, sizeof line, f) && strchr(line, '\n')) {
        Frame *fr = &queue[queued];
        char *p = line, *end;
        unsigned n;
        rx_offset = ftell(f);
        while (*p == ' ') p++;
        fr->id = strtoul(p, &end, 16);
        if (end == p) continue;
        fr->extended = end - p > 3;
        fr->length = (uint8_t)strtoul(end, &p, 16);
        memset(fr->data, 0, 8);
        for (n = 0; n < 8; n++, p = end) {
            fr->data[n] = (uint8_t)strtoul(p, &end, 16);
            if (end == p) break;
        }
        queued++;
    }
    fclose(f);
}

/* Takes the first queued frame of the kind asked; 0 when there is one. */
static int take(int extended, Frame *out) {
    int i;
    read_rx_file();
    for (i = 0; i < queued; i++)
        if (queue[i].extended == extended) {
            *out = queue[i];
            memmove(&queue[i], &queue[i + 1], (queued - i - 1) * sizeof(Frame));
            queued--;
            return 0;
        }
    return 1;
}

static void transmit(const char *id, uint8_t length, const uint8_t *data) {
    const char *name = getenv("ECOM_TX_FILE");
    FILE *f = name ? fopen(name, "a") : stdout;
    int i;
    if (!f) return;
    fprintf(f, "%s %X", id, length);
    for (i = 0; i < length && i < 8; i++) fprintf(f, " %02X", data[i]);
    fputc('\n', f);
    if (f == stdout) fflush(f); else fclose(f);
}

void *StartDeviceSearch(int flag) { (void)flag; search = 0; return &search; }

uint8_t FindNextDevice(void *h, DeviceInfo *info) {
    (void)h;
    if (search++ || !serial()) return 1;
    memset(info, 0, sizeof *info);
    info->serial = serial();
    info->can_open = (uint8_t)adapter;
    return 0;
}

uint8_t CloseDeviceSearch(void *h) { (void)h; return 0; }

void *CANOpen(int serial_number, uint8_t baud, uint8_t *error) {
    (void)baud;
    if (!serial() || (unsigned)serial_number != serial()) { *error = 1; return NULL; }
    *error = 0;
    adapter = 1;
    return &adapter;
}

void *CANSetupDevice(void *h, uint8_t command, uint8_t property) { (void)h; (void)command; (void)property; return 0; }

uint8_t CloseDevice(void *h) { (void)h; adapter = 0; return 0; }

void *GetQueueSize(void *h, uint8_t flag) {
    intptr_t n = 0;
    int i;
    (void)h;
    read_rx_file();
    for (i = 0; i < queued; i++) n += queue[i].extended == (flag == 0);
    return (void *)n;
}

uint8_t CANTransmitMessageEx(void *h, ExtendedFrame *m) {
    char id[16];
    (void)h;
    snprintf(id, sizeof id, "%08X", m->id);
    transmit(id, m->length, m->data);
    return 0;
}

uint8_t CANTransmitMessage(void *h, StandardFrame *m) {
    char id[16];
    (void)h;
    snprintf(id, sizeof id, "%03X", m->idh * 256 + m->idl);
    transmit(id, m->length, m->data);
    return 0;
}

uint8_t CANReceiveMessageEx(void *h, ExtendedFrame *m) {
    Frame f;
    (void)h;
    if (take(1, &f)) return 1;
    memset(m, 0, sizeof *m);
    m->id = f.id;
    m->length = f.length;
    memcpy(m->data, f.data, 8);
    return 0;
}

uint8_t CANReceiveMessage(void *h, StandardFrame *m) {
    Frame f;
    (void)h;
    if (take(0, &f)) return 1;
    memset(m, 0, sizeof *m);
    m->idh = (uint8_t)(f.id >> 8);
    m->idl = (uint8_t)f.id;
    m->length = f.length;
    memcpy(m->data, f.data, 8);
    return 0;
}
