/*
 * Stand-in for the Windows HID host and the USB card and fingerprint reader behind it.
 * Mono maps the library's kernel32, setupapi, hid and user32 calls here (DesktopReader.dll.config).
 * The device answers the reader protocol from the folder named by READER_DEVICE:
 *   reader  present = attached: "<product code> <firmware major> <firmware minor>"
 *   card    the card in the field: "<type> <Mifare type> <ID bytes...>" (0x.. or decimal)
 *   finger  the finger on the scanner, any bytes; the template is computed from them
 *   memory  the card's memory, written by the device: 40 sectors of blocks (keys A and B in
 *           each sector trailer, all FF on a fresh card), then two finger slots
 */
#include <errno.h>
#include <pthread.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>

#define REPORT 65
#define TEMPLATE 384
#define BLOCKS_SIZE 4096
#define SLOT_SIZE (1 + TEMPLATE)
#define MEMORY_SIZE (BLOCKS_SIZE + 2 * SLOT_SIZE)
#define EVENTS 16
#define EVENT_BASE 0x400
#define DEVICE_HANDLE_BASE 0x7F000000L

/* Status codes of the replies (Constants.ErrorCodes). */
enum { CHECKSUM_ERROR = 0xA0, NO_CARD = 0xA1, AUTHENTICATION_FAILED = 0xA2, INVALID_ADDRESS = 0xA3,
       NO_FINGER_DATA = 0xA4, DEVICE_BUSY = 0xB4, DONE = 0xFF };

typedef struct { uint32_t Data1; uint16_t Data2, Data3; uint8_t Data4[8]; } GUID;
typedef struct { uintptr_t Internal, InternalHigh; uint32_t Offset, OffsetHigh; void *hEvent; } OVERLAPPED;
typedef struct { uint32_t Size; uint16_t VendorID, ProductID, VersionNumber; } HIDD_ATTRIBUTES;
typedef struct { int used; long handle; uint8_t *buffer; uint32_t length; } PendingRead;

static const GUID hid_guid = {0x4D1E55B2, 0xF16F, 0x11CF, {0x88, 0xCB, 0x00, 0x11, 0x11, 0x00, 0x00, 0x30}};
static const char device_path[] = "\\\\?\\hid#vid_04d8&pid_f9b7#6&2c1e0f3a&0&0000#{4d1e55b2-f16f-11cf-88cb-001111000030}";

static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;
static pthread_cond_t replied = PTHREAD_COND_INITIALIZER;
static uint8_t replies[8][REPORT];
static int reply_count;
static PendingRead reads[EVENTS];
static long opened;
static int waiting_for_finger;
static uint8_t captured[TEMPLATE], quality;

static int read_file(const char *name, uint8_t *data, int size)
{
    const char *folder = getenv("READER_DEVICE");
    char path[4096];
    if (!folder) return -1;
    snprintf(path, sizeof path, "%s/%s", folder, name);
    FILE *f = fopen(path, "rb");
    if (!f) return -1;
    int n = (int)fread(data, 1, size, f);
    fclose(f);
    return n;
}

static void write_memory(const uint8_t *memory)
{
    char path[4096];
    snprintf(path, sizeof path, "%s/memory", getenv("READER_DEVICE"));
    FILE *f = fopen(path, "wb");
    if (f) { fwrite(memory, 1, MEMORY_SIZE, f); fclose(f); }
}

/* Reads the whitespace-separated numbers of a text file; returns their count or -1. */
static int read_numbers(const char *name, long *numbers, int size)
{
    char text[1024], *p = text, *end;
    int n = read_file(name, (uint8_t *)text, sizeof text - 1), count = 0;
    if (n < 0) return -1;
    text[n] = 0;
    while (count < size && (numbers[count] = strtol(p, &end, 0), end != p)) { count++; p = end; }
    return count;
}

static int attached(void)
{
    long numbers[3];
    return read_numbers("reader", numbers, 3) == 3;
}

/* The finger's template: a running hash over its bytes, so each finger gives its own. */
static int capture_finger(void)
{
    uint8_t finger[4096];
    int n = read_file("finger", finger, sizeof finger);
    if (n <= 0) return 0;
    uint32_t h = 2166136261u;
    for (int i = 0; i < TEMPLATE; i++) {
        h = (h ^ finger[i % n] ^ (uint32_t)i) * 16777619u;
        captured[i] = (uint8_t)(h >> 24);
    }
    quality = (uint8_t)(60 + n % 40);
    return 1;
}

static uint8_t *reply(uint8_t length, uint8_t command)
{
    if (reply_count == 8) return NULL;
    uint8_t *r = replies[reply_count++];
    memset(r, 0, REPORT);
    r[1] = 1;
    r[2] = length;
    r[3] = command;
    return r;
}

static void template_packet(uint8_t command, uint8_t first, uint8_t packet, const uint8_t *data)
{
    uint8_t *r = reply(0x36, command);
    if (!r) return;
    r[4] = first;
    r[5] = packet;
    memcpy(r + 6, data + 48 * packet, 48);
}

/* Offset of a block in the memory, or -1 when the sector has no such block. */
static int block_offset(int sector, int block)
{
    if (sector < 32) return block < 4 ? sector * 64 + block * 16 : -1;
    if (sector < 40) return block < 16 ? 2048 + (sector - 32) * 256 + block * 16 : -1;
    return -1;
}

static void load_memory(uint8_t *memory)
{
    if (read_file("memory", memory, MEMORY_SIZE) != MEMORY_SIZE) {
        memset(memory, 0xFF, BLOCKS_SIZE);
        memset(memory + BLOCKS_SIZE, 0, 2 * SLOT_SIZE);
    }
}

/* Answers one request; returns the status of a reply that carries no data, or 0. */
static int answer(const uint8_t *q)
{
    uint8_t memory[MEMORY_SIZE], card[10];
    long numbers[3];
    int length = q[2], sum = 0;
    if (length < 3 || length >= REPORT) return CHECKSUM_ERROR;
    for (int i = 1; i < length; i++) sum += q[i];
    if ((sum & 0xFF) != q[length]) return CHECKSUM_ERROR;

    switch (q[3]) {
    case 0x01:
        if (read_numbers("reader", numbers, 3) == 3) {
            uint8_t *r = reply(6, 0x01);
            if (r) { r[4] = (uint8_t)numbers[0]; r[5] = (uint8_t)numbers[1]; r[6] = (uint8_t)numbers[2]; }
        }
        return 0;
    case 0x20:
        if (q[5] > 7) return INVALID_ADDRESS;
        if (q[5] == 0 && !capture_finger()) { waiting_for_finger = 1; return DEVICE_BUSY; }
        template_packet(0x20, quality, q[5], captured);
        return 0;
    }

    long card_numbers[2 + 10];
    int card_numbers_count = read_numbers("card", card_numbers, 12);
    if (card_numbers_count < 2) return NO_CARD;

    if (q[3] == 0x07) {
        int id_length = card_numbers_count - 2;
        for (int i = 0; i < id_length; i++) card[i] = (uint8_t)card_numbers[2 + i];
        if (!(q[4] & card_numbers[0])) return NO_CARD;
        uint8_t *r = reply(21, 0x07);
        if (!r) return 0;
        r[4] = (uint8_t)card_numbers[0];
        r[5] = (uint8_t)id_length;
        r[6] = (uint8_t)card_numbers[1];
        if (r[4] == 2) {
            /* Mifare: the first four ID bytes as the converted ID, then the full ID. */
            memcpy(r + 7, card, id_length < 4 ? id_length : 4);
            memcpy(r + 11, card, id_length);
        } else {
            memcpy(r + (r[4] == 4 ? 12 : 7), card, id_length);
        }
        return 0;
    }

    load_memory(memory);
    switch (q[3]) {
    case 0x10:
    case 0x11: {
        int offset = block_offset(q[12], q[13]);
        if (offset < 0) return INVALID_ADDRESS;
        const uint8_t *trailer = memory + block_offset(q[12], q[12] < 32 ? 3 : 15);
        if ((q[5] != 96 || memcmp(q + 6, trailer, 6)) && (q[5] != 97 || memcmp(q + 6, trailer + 10, 6)))
            return AUTHENTICATION_FAILED;
        if (q[3] == 0x11) {
            memcpy(memory + offset, q + 15, 16);
            write_memory(memory);
            return DONE;
        }
        uint8_t *r = reply(19, 0x10);
        if (r) memcpy(r + 4, memory + offset, 16);
        return 0;
    }
    case 0x09:
    case 0x0A:
    case 0x0D: {
        if (q[4] < 1 || q[4] > 2 || (q[3] != 0x0D && q[5] > 7)) return INVALID_ADDRESS;
        uint8_t *slot = memory + BLOCKS_SIZE + (q[4] - 1) * SLOT_SIZE;
        if (q[3] == 0x0A) {
            if (!slot[0]) return NO_FINGER_DATA;
            template_packet(0x0A, q[4], q[5], slot + 1);
            return 0;
        }
        if (q[3] == 0x09) {
            memcpy(slot + 1 + 48 * q[5], q + 6, 48);
            /* The slot holds a template once its last packet is written. */
            slot[0] = q[5] == 7;
        } else {
            slot[0] = 0;
        }
        write_memory(memory);
        return DONE;
    }
    case 0x0E:
        memset(memory + BLOCKS_SIZE, 0, 2 * SLOT_SIZE);
        write_memory(memory);
        return DONE;
    }
    return 0;
}

/* ---- hid.dll ---- */

void HidD_GetHidGuid(GUID *guid) { *guid = hid_guid; }

uint8_t HidD_GetAttributes(void *device, HIDD_ATTRIBUTES *attributes)
{
    if (!attached()) return 0;
    attributes->VendorID = 0x04D8;
    attributes->ProductID = 0xF9B7;
    attributes->VersionNumber = 0x0100;
    return 1;
}

uint8_t HidD_GetPreparsedData(void *device, void **data) { *data = (void *)0x500; return 1; }

uint8_t HidD_FreePreparsedData(void *data) { return 1; }

int HidP_GetCaps(void *data, uint16_t *caps)
{
    memset(caps, 0, 64);
    caps[0] = 0x0001;   /* Usage */
    caps[1] = 0xFF00;   /* UsagePage: vendor defined */
    caps[2] = REPORT;   /* InputReportByteLength */
    caps[3] = REPORT;   /* OutputReportByteLength */
    return 0x00110000;  /* HIDP_STATUS_SUCCESS */
}

uint8_t HidD_FlushQueue(void *device)
{
    pthread_mutex_lock(&lock);
    reply_count = 0;
    pthread_mutex_unlock(&lock);
    return 1;
}

/* ---- setupapi.dll ---- */

void *SetupDiGetClassDevsW(const GUID *guid, const uint16_t *enumerator, void *parent, uint32_t flags)
{
    return (void *)0x100;
}

int SetupDiEnumDeviceInterfaces(void *set, void *info, const GUID *guid, uint32_t index, void *data)
{
    if (index == 0 && attached()) return 1;
    errno = 259;   /* ERROR_NO_MORE_ITEMS */
    return 0;
}

int SetupDiGetDeviceInterfaceDetailW(void *set, void *data, uint8_t *detail, uint32_t size, uint32_t *required, void *info)
{
    uint32_t needed = 4 + 2 * sizeof device_path;
    if (required) *required = needed;
    if (!detail || size < needed) { errno = 122; return 0; }   /* ERROR_INSUFFICIENT_BUFFER */
    for (size_t i = 0; i < sizeof device_path; i++) {
        detail[4 + 2 * i] = (uint8_t)device_path[i];
        detail[5 + 2 * i] = 0;
    }
    return 1;
}

int SetupDiDestroyDeviceInfoList(void *set) { return 1; }

/* ---- user32.dll ---- */

void *RegisterDeviceNotificationW(void *window, void *filter, uint32_t flags) { return (void *)0x300; }

int UnregisterDeviceNotification(void *notification) { return 1; }

/* ---- kernel32.dll ---- */

void *CreateFileW(const uint16_t *name, uint32_t access, uint32_t share, void *security, uint32_t disposition, uint32_t flags, void *template_file)
{
    size_t i = 0;
    if (name && attached()) {
        while (name[i] && name[i] < 128 && (name[i] | 0x20) == (device_path[i] | 0x20)) i++;
        if (!name[i] && !device_path[i]) {
            pthread_mutex_lock(&lock);
            long handle = DEVICE_HANDLE_BASE + ++opened;
            pthread_mutex_unlock(&lock);
            return (void *)handle;
        }
    }
    errno = 2;   /* ERROR_FILE_NOT_FOUND */
    return (void *)-1;
}

int WriteFile(void *file, const uint8_t *buffer, uint32_t size, uint32_t *written, void *overlapped)
{
    if (!attached() || size < REPORT) { errno = 1167; return 0; }   /* ERROR_DEVICE_NOT_CONNECTED */
    pthread_mutex_lock(&lock);
    int status = answer(buffer);
    if (status) reply((uint8_t)status, buffer[3]);
    pthread_cond_broadcast(&replied);
    pthread_mutex_unlock(&lock);
    if (written) *written = size;
    return 1;
}

void *CreateEventW(void *security, int manual_reset, int initial_state, const uint16_t *name)
{
    pthread_mutex_lock(&lock);
    for (int i = 0; i < EVENTS; i++)
        if (!reads[i].used) {
            memset(&reads[i], 0, sizeof reads[i]);
            reads[i].used = 1;
            pthread_mutex_unlock(&lock);
            return (void *)(long)(EVENT_BASE + i);
        }
    pthread_mutex_unlock(&lock);
    return NULL;
}

static PendingRead *pending(void *event)
{
    long i = (long)event - EVENT_BASE;
    return i >= 0 && i < EVENTS && reads[i].used ? &reads[i] : NULL;
}

/* Overlapped only: the read stays pending until WaitForSingleObject on its event. */
int ReadFile(void *file, uint8_t *buffer, uint32_t size, uint32_t *read, OVERLAPPED *overlapped)
{
    if (!attached()) { errno = 1167; return 0; }
    pthread_mutex_lock(&lock);
    PendingRead *p = overlapped ? pending(overlapped->hEvent) : NULL;
    if (p) { p->handle = (long)file; p->buffer = buffer; p->length = size < REPORT ? size : REPORT; }
    pthread_mutex_unlock(&lock);
    errno = p ? 997 : 6;   /* ERROR_IO_PENDING, ERROR_INVALID_HANDLE */
    return 0;
}

uint32_t WaitForSingleObject(void *event, uint32_t milliseconds)
{
    struct timespec now, deadline, slice;
    clock_gettime(CLOCK_REALTIME, &deadline);
    deadline.tv_sec += milliseconds / 1000;
    deadline.tv_nsec += (milliseconds % 1000) * 1000000L;
    if (deadline.tv_nsec >= 1000000000L) { deadline.tv_sec++; deadline.tv_nsec -= 1000000000L; }

    pthread_mutex_lock(&lock);
    for (;;) {
        PendingRead *p = pending(event);
        if (!p || !p->buffer) { pthread_mutex_unlock(&lock); return 0xFFFFFFFF; }   /* WAIT_FAILED */
        /* A capture that answered busy sends its first packet once a finger is there. */
        if (!reply_count && waiting_for_finger && capture_finger()) {
            waiting_for_finger = 0;
            template_packet(0x20, quality, 0, captured);
        }
        if (reply_count) {
            memcpy(p->buffer, replies[0], p->length);
            memmove(replies[0], replies[1], sizeof replies - REPORT);
            reply_count--;
            p->buffer = NULL;
            pthread_mutex_unlock(&lock);
            return 0;   /* WAIT_OBJECT_0 */
        }
        clock_gettime(CLOCK_REALTIME, &now);
        if (now.tv_sec > deadline.tv_sec || (now.tv_sec == deadline.tv_sec && now.tv_nsec >= deadline.tv_nsec)) {
            pthread_mutex_unlock(&lock);
            return 258;   /* WAIT_TIMEOUT */
        }
        /* Wakes for a reply, and every 50 ms to look for the finger. */
        slice = now;
        slice.tv_nsec += 50000000L;
        if (slice.tv_nsec >= 1000000000L) { slice.tv_sec++; slice.tv_nsec -= 1000000000L; }
        pthread_cond_timedwait(&replied, &lock, &slice);
    }
}

int CancelIo(void *file)
{
    pthread_mutex_lock(&lock);
    for (int i = 0; i < EVENTS; i++)
        if (reads[i].used && reads[i].handle == (long)file) reads[i].buffer = NULL;
    pthread_mutex_unlock(&lock);
    return 1;
}

int CloseHandle(void *object)
{
    pthread_mutex_lock(&lock);
    PendingRead *p = pending(object);
    if (p) p->used = 0;
    pthread_mutex_unlock(&lock);
    return p != NULL;
}
