/*
 * Stand-in for Silicon Labs' SiUSBXp.dll, the driver of the DPC-11 USB interface, with the servo
 * on its bus. It is built as libSiUSBXp.so beside the program, where Mono finds it for
 * Lib "SiUSBXp.dll". Every call returns 0 for success, 0xFF when the device index is not there
 * and 0x01 for a closed or unknown handle.
 *
 * SIUSBXP_DEVICES sets how many USBXpress devices are plugged in (default 1, 0 = unplugged): the
 * last of them is the interface, and the others answer with another product string and reach no
 * servo. SIUSBXP_SERVO=0 takes the servo off the bus. Both are read on each call.
 *
 * A good 189-byte packet (bytes 0-127 run 255 down to 128, 128-185 the settings block, 186-187
 * its sum high and low, 188 is 88) reaches the servo, which then streams 40-byte telemetry
 * frames at the handle's baud rate, 10 bits a byte. Unless bit 7 of the mode byte is set, the
 * servo keeps the packet's block as its settings.
 */
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>

#define SI_SUCCESS 0x00
#define SI_INVALID_HANDLE 0x01
#define SI_DEVICE_NOT_FOUND 0xFF
#define QUEUE_SIZE 4096
#define HANDLES 8

static const char product[] = "valdania_bl_servo_interface_model_#_001";
static const char other[] = "usbxpress_device";

static uint8_t block[58] = {4, 199, 29, 76, 8, 0, 0, 0, 0, 199, 0, 0, 0, 0, 0, 20, 14, 56, 241, 200,
                            29, 76, 0, 0, 0, 0, 0, 1, 0, 0, 0, 0, 22, 0, 0, 10};
static int streaming;
static uint32_t travel;

struct port {
    int64_t id; /* the handle, never given out twice */
    int open, baud, device;
    double opened, last, credit;
    uint32_t next; /* stream byte index of the next byte to arrive */
    uint8_t frame[40];
    uint8_t queue[QUEUE_SIZE];
    int head, count;
};
static struct port ports[HANDLES];
static int64_t handles;

static double now(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return t.tv_sec + t.tv_nsec / 1e9;
}

static int devices(void)
{
    const char *v = getenv("SIUSBXP_DEVICES");
    return v ? atoi(v) : 1;
}

/* Whether the servo is on the bus and p is a handle on the interface, the last device. */
static int servo_present(const struct port *p)
{
    const char *v = getenv("SIUSBXP_SERVO");
    if (devices() < 1 || (v && strcmp(v, "0") == 0)) {
        streaming = 0;
        return 0;
    }
    return p->device == devices() - 1;
}

static struct port *port_of(int64_t handle)
{
    int i;
    for (i = 0; i < HANDLES; i++)
        if (ports[i].open && ports[i].id == handle)
            return &ports[i];
    return NULL;
}

static int pulse(void) { return (block[20] * 256 + block[21]) / 5; }

/* Position from neutral in 4096ths of a turn: (pulse - 1500) / 10 degrees. */
static int position(void)
{
    double counts = (pulse() - 1500) / 10.0 * 4096 / 360;
    return (int)(counts < 0 ? counts - 0.5 : counts + 0.5);
}

static void put16(uint8_t *f, int at, int v) { f[at] = (v >> 8) & 255; f[at + 1] = v & 255; }
static void put32(uint8_t *f, int at, uint32_t v) { put16(f, at, v >> 16); put16(f, at + 2, v & 0xFFFF); }

static void frame(struct port *p, uint32_t n, uint8_t *f)
{
    int i, sum = 0, page = (n % 29) * 2;
    memset(f, 0, 40);
    put16(f, 0, 3700); /* 7.4 V x 500 */
    put16(f, 4, position() & 0xFFFF);
    put16(f, 8, pulse());
    f[12] = block[4];
    f[13] = block[5];
    put16(f, 14, 528);
    put16(f, 16, position() & 0xFFFF);
    put32(f, 22, travel);
    put32(f, 26, (uint32_t)(now() - p->opened));
    f[32] = block[0];
    f[33] = page;
    f[34] = block[page + 1];
    f[35] = block[page];
    for (i = 0; i < 36; i++)
        sum += f[i];
    put16(f, 36, sum);
    f[38] = 121;
    f[39] = 122;
}

/* Moves into the queue the bytes that have arrived since the last call. */
static void arrive(struct port *p)
{
    double t = now();
    long n;
    if (!servo_present(p) || !streaming) {
        p->last = t;
        p->credit = 0;
        return;
    }
    p->credit += (t - p->last) * p->baud / 10.0;
    p->last = t;
    n = (long)p->credit;
    p->credit -= n;
    for (; n > 0; n--, p->next++) {
        if (p->next % 40 == 0)
            frame(p, p->next / 40, p->frame);
        p->queue[(p->head + p->count) % QUEUE_SIZE] = p->frame[p->next % 40];
        if (p->count < QUEUE_SIZE)
            p->count++;
        else
            p->head = (p->head + 1) % QUEUE_SIZE;
    }
}

int SI_GetNumDevices(int *numDevices)
{
    *numDevices = devices();
    return SI_SUCCESS;
}

int SI_GetProductString(int deviceNum, uint8_t *buffer, int flags)
{
    (void)flags;
    if (deviceNum < 0 || deviceNum >= devices())
        return SI_DEVICE_NOT_FOUND;
    if (deviceNum == devices() - 1)
        memcpy(buffer, product, sizeof product);
    else
        memcpy(buffer, other, sizeof other);
    return SI_SUCCESS;
}

int SI_Open(int deviceNum, int64_t *handle)
{
    int i;
    if (deviceNum < 0 || deviceNum >= devices())
        return SI_DEVICE_NOT_FOUND;
    for (i = 0; i < HANDLES && ports[i].open; i++)
        ;
    if (i == HANDLES)
        return SI_DEVICE_NOT_FOUND;
    memset(&ports[i], 0, sizeof ports[i]);
    ports[i].open = 1;
    ports[i].baud = 9600;
    ports[i].device = deviceNum;
    ports[i].opened = ports[i].last = now();
    *handle = ports[i].id = ++handles;
    return SI_SUCCESS;
}

int SI_Close(int64_t handle)
{
    struct port *p = port_of(handle);
    if (!p)
        return SI_INVALID_HANDLE;
    p->open = 0;
    return SI_SUCCESS;
}

int SI_SetTimeouts(int readTimeout, int writeTimeout)
{
    (void)readTimeout;
    (void)writeTimeout;
    return SI_SUCCESS;
}

int SI_SetBaudRate(int64_t handle, int baudRate)
{
    struct port *p = port_of(handle);
    if (!p)
        return SI_INVALID_HANDLE;
    arrive(p);
    p->baud = baudRate;
    return SI_SUCCESS;
}

int SI_SetFlowControl(int64_t handle, uint8_t cts, uint8_t rts, uint8_t dtr, uint8_t dsr, uint8_t dcd, int xonXoff)
{
    (void)cts, (void)rts, (void)dtr, (void)dsr, (void)dcd, (void)xonXoff;
    return port_of(handle) ? SI_SUCCESS : SI_INVALID_HANDLE;
}

int SI_CheckRXQueue(int64_t handle, int *bytesInQueue, int *queueStatus)
{
    struct port *p = port_of(handle);
    if (!p)
        return SI_INVALID_HANDLE;
    arrive(p);
    *bytesInQueue = p->count;
    *queueStatus = p->count ? 2 : 0;
    return SI_SUCCESS;
}

int SI_Read(int64_t handle, uint8_t *buffer, int bytesToRead, int *bytesReturned, int overlapped)
{
    struct port *p = port_of(handle);
    int n;
    (void)overlapped;
    if (!p)
        return SI_INVALID_HANDLE;
    arrive(p);
    for (n = 0; n < bytesToRead && p->count > 0; n++, p->count--) {
        buffer[n] = p->queue[p->head];
        p->head = (p->head + 1) % QUEUE_SIZE;
    }
    *bytesReturned = n;
    return SI_SUCCESS;
}

int SI_Write(int64_t handle, uint8_t *buffer, int bytesToWrite, int *bytesWritten, int overlapped)
{
    struct port *p = port_of(handle);
    int i, sum = 0, before;
    (void)overlapped;
    if (!p)
        return SI_INVALID_HANDLE;
    *bytesWritten = bytesToWrite;
    if (bytesToWrite != 189)
        return SI_SUCCESS;
    for (i = 0; i < 128; i++)
        if (buffer[i] != 255 - i)
            return SI_SUCCESS;
    for (i = 128; i < 186; i++)
        sum += buffer[i];
    if (buffer[186] != sum / 256 || buffer[187] != sum % 256 || buffer[188] != 88)
        return SI_SUCCESS;
    if (!servo_present(p))
        return SI_SUCCESS;
    arrive(p);
    streaming = 1;
    if (!(buffer[128] & 0x80)) {
        before = position();
        memcpy(block, buffer + 128, 58);
        travel += abs(position() - before);
    }
    return SI_SUCCESS;
}
