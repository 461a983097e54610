/*
 * Stand-in for the USB adapter's D2XX driver (libftd2xx.so, loaded by Mono for "FTD2XX.DLL") and
 * for the memory module's SPD EEPROM behind it. Not the vendor's driver: it has only the ten calls
 * that src/FtdiNative.vb declares, written from the way src/OperateSpd.vb drives them.
 *
 * The adapter runs in synchronous bit-bang mode: every byte written sets the pins and is sampled,
 * and the sample (the pins as they stood before that byte took effect) is queued for FT_Read.
 * Pins: D0 SCL, D1 SDA driven (1 = released), D2 SDA as read, D3 module power, D5 VHV, D6/D7 = 1.
 * The chip follows the SCL/SDA edges as an EE1004-class SPD EEPROM: 512 bytes in two pages of
 * 256, four blocks of 128 that can be write-protected. Every byte read back is computed from the
 * bytes written; nothing is canned.
 *
 * SPD_MODULE names the module image: unset or missing, no adapter (FT_Open answers 2); not 512
 * bytes, an adapter with no module; 512 bytes, the module, and writes go back to the file.
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define FT_OK 0
#define FT_INVALID_HANDLE 1
#define FT_DEVICE_NOT_FOUND 2

enum mode { IDLE, ADDR, RX_PTR, RX_DATA, RX_DUMMY, TX, TX_RELEASED, IGNORE };

static int opened;
static unsigned char *queue;
static size_t queued, capacity;
static unsigned char out, mask = 0xFF;

static char path[4096];
static int present, dirty, page, ptr;
static unsigned char mem[512];
static int protect[4];          /* lasts as long as the process */

static enum mode mode = IDLE, next_mode = IDLE;
static int bit, shift, chip_sda = 1, master_ack;
static unsigned char cur;

static int line_sda(void) { return ((out >> 1) & 1) & chip_sda; }

static void save(void)
{
    FILE *f;
    if (!dirty || !present) return;
    f = fopen(path, "wb");
    if (f) { fwrite(mem, 1, 512, f); fclose(f); }
    dirty = 0;
}

static void reset_chip(void) { save(); mode = IDLE; page = 0; chip_sda = 1; bit = 0; }

static void push(unsigned char b)
{
    if (queued == capacity) {
        capacity = capacity ? capacity * 2 : 4096;
        queue = realloc(queue, capacity);
    }
    queue[queued++] = b;
}

/* Block of a protection command, from the three address bits of 0110 xxx. */
static int block_of(int sel)
{
    switch (sel) { case 1: return 0; case 4: return 1; case 5: return 2; case 0: return 3; }
    return -1;
}

/* A whole byte received; answers whether the chip acknowledges it and sets what follows. */
static int received(int b)
{
    int vhv = (out >> 5) & 1, addr, blk;
    switch (mode) {
    case ADDR:
        if (!present) return 0;
        if ((b >> 4) == 0xA && ((b >> 1) & 7) == 0) {
            next_mode = (b & 1) ? TX : RX_PTR;
            return 1;
        }
        if ((b >> 4) != 0x6) return 0;
        if (b & 1) {                              /* RPSn: acknowledged while not protected */
            blk = block_of((b >> 1) & 7);
            if (blk < 0 || protect[blk]) return 0;
            next_mode = TX_RELEASED;
            return 1;
        }
        next_mode = RX_DUMMY;
        switch ((b >> 1) & 7) {
        case 6: page = 0; return 1;               /* SPA0 */
        case 7: page = 1; return 1;               /* SPA1 */
        case 3:                                   /* CWP */
            if (!vhv) return 0;
            memset(protect, 0, sizeof protect);
            return 1;
        default:                                  /* SWPn */
            blk = block_of((b >> 1) & 7);
            if (blk < 0 || !vhv) return 0;
            protect[blk] = 1;
            return 1;
        }
    case RX_PTR:
        ptr = b;
        next_mode = RX_DATA;
        return 1;
    case RX_DATA:
        addr = page * 256 + ptr;
        blk = addr / 128;
        if (protect[blk]) return 0;
        if (mem[addr] != b) { mem[addr] = (unsigned char)b; dirty = 1; }
        ptr = (ptr + 1) & 0xFF;
        next_mode = RX_DATA;
        return 1;
    case RX_DUMMY:
        next_mode = RX_DUMMY;
        return 1;
    default:
        return 0;
    }
}

static void load_byte(void)
{
    cur = mem[page * 256 + ptr];
    ptr = (ptr + 1) & 0xFF;
    chip_sda = cur >> 7;
}

static void step(unsigned char b)
{
    int old_scl = out & 1, old_sda = line_sda(), scl, sda;

    push((unsigned char)((out & mask) | 0xC0 | (old_sda << 2)));
    out = b;
    if (!((b >> 3) & 1)) { reset_chip(); return; }    /* module power off */
    scl = b & 1;
    sda = line_sda();

    if (old_scl && scl) {
        if (old_sda && !sda) { mode = ADDR; bit = 0; shift = 0; chip_sda = 1; }
        else if (!old_sda && sda) { save(); mode = IDLE; chip_sda = 1; }
        return;
    }
    if (mode == IDLE || mode == IGNORE) return;

    if (!old_scl && scl) {                             /* rising edge: a bit is taken */
        bit++;
        if (mode == TX || mode == TX_RELEASED) {
            if (bit == 9) master_ack = !sda;
        } else if (bit <= 8) {
            shift = (shift << 1) | sda;
        }
        return;
    }
    if (!(old_scl && !scl)) return;                    /* falling edge: the chip moves */

    if (mode == TX || mode == TX_RELEASED) {
        if (bit < 8) chip_sda = mode == TX ? (cur >> (7 - bit)) & 1 : 1;
        else if (bit == 8) chip_sda = 1;
        else {
            bit = 0;
            if (master_ack && mode == TX) load_byte();
            else { mode = IGNORE; chip_sda = 1; }
        }
        return;
    }
    if (bit == 8) {
        if (received(shift & 0xFF)) chip_sda = 0;
        else { next_mode = IGNORE; chip_sda = 1; }
    } else if (bit == 9) {
        chip_sda = 1;
        bit = 0;
        shift = 0;
        mode = next_mode;
        if (mode == TX) load_byte();
    }
}

int FT_Open(short device, int *handle)
{
    const char *p = getenv("SPD_MODULE");
    FILE *f;
    long size;

    (void)device;
    if (opened) reset_chip();
    if (!p || !(f = fopen(p, "rb"))) return FT_DEVICE_NOT_FOUND;
    fseek(f, 0, SEEK_END);
    size = ftell(f);
    rewind(f);
    present = size == 512 && fread(mem, 1, 512, f) == 512;
    fclose(f);
    snprintf(path, sizeof path, "%s", p);
    opened = 1;
    queued = 0;
    out = 0;
    mode = IDLE;
    page = 0;
    chip_sda = 1;
    *handle = 1;
    return FT_OK;
}

int FT_Close(int handle)
{
    if (!opened || handle != 1) return FT_INVALID_HANDLE;
    reset_chip();
    opened = 0;
    return FT_OK;
}

int FT_Write(int handle, unsigned char *buffer, int count, int *written)
{
    int i;
    if (!opened || handle != 1) return FT_INVALID_HANDLE;
    for (i = 0; i < count; i++) step(buffer[i]);
    *written = count;
    return FT_OK;
}

int FT_Read(int handle, unsigned char *buffer, int count, int *returned)
{
    size_t n;
    if (!opened || handle != 1) return FT_INVALID_HANDLE;
    n = (size_t)count < queued ? (size_t)count : queued;
    memcpy(buffer, queue, n);
    memmove(queue, queue + n, queued - n);
    queued -= n;
    *returned = (int)n;
    return FT_OK;
}

int FT_Purge(int handle, int flags)
{
    if (!opened || handle != 1) return FT_INVALID_HANDLE;
    if (flags & 1) queued = 0;
    return FT_OK;
}

int FT_SetBitMode(int handle, unsigned char outputs, unsigned char bitmode)
{
    if (!opened || handle != 1) return FT_INVALID_HANDLE;
    mask = bitmode ? outputs : 0xFF;
    return FT_OK;
}

int FT_SetBaudRate(int handle, int rate) { (void)rate; return opened && handle == 1 ? FT_OK : FT_INVALID_HANDLE; }
int FT_SetTimeouts(int handle, int rd, int wr) { (void)rd; (void)wr; return opened && handle == 1 ? FT_OK : FT_INVALID_HANDLE; }
int FT_ResetDevice(int handle) { return opened && handle == 1 ? FT_OK : FT_INVALID_HANDLE; }
int FT_SetLatencyTimer(int handle, unsigned char ms) { (void)ms; return opened && handle == 1 ? FT_OK : FT_INVALID_HANDLE; }
