/*
 * Stand-in for the Mifare IC card reader library mwrf32.dll (Module mdl_ic), built into the
 * install folder as libmwrf32.so. The reader is always there; the card on it is the file
 * mwrf32_card.bin beside this library: no file means no card (rf_card answers 1, 无卡), an empty
 * file is a blank card (the first rf_card gives it a serial number and factory keys
 * ffffffffffff), and the file keeps the card's 16 sectors of 4 blocks of 16 bytes, so what is
 * written can be read back. Keys are checked as on a card: rf_authentication compares the key
 * loaded with rf_load_key_hex (mode 0-2 key A, 4-6 key B) with the sector trailer.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>

#define BLOCKS 64
static unsigned char card[BLOCKS][16];
static unsigned char keys[8][16][6]; /* loaded keys by mode and sector */
static int authed_sector = -1;

static void card_path(char *path, size_t size)
{
    Dl_info info;
    dladdr((void *)card_path, &info);
    snprintf(path, size, "%s", info.dli_fname);
    char *slash = strrchr(path, '/');
    snprintf(slash ? slash + 1 : path, size - (slash ? slash + 1 - path : 0), "mwrf32_card.bin");
}

static void save_card(void)
{
    char path[4096];
    card_path(path, sizeof path);
    FILE *f = fopen(path, "wb");
    if (f) { fwrite(card, 1, sizeof card, f); fclose(f); }
}

/* 0 when a card is on the reader (loaded into card[]), 1 otherwise. */
static int load_card(void)
{
    char path[4096];
    card_path(path, sizeof path);
    FILE *f = fopen(path, "rb");
    if (!f) return 1;
    size_t n = fread(card, 1, sizeof card, f);
    fclose(f);
    if (n == sizeof card) return 0;
    memset(card, 0, sizeof card); /* a blank card */
    srand((unsigned)time(NULL) ^ (unsigned)clock());
    for (int i = 0; i < 4; i++) card[0][i] = (unsigned char)(rand() & 0xff);
    card[0][4] = card[0][0] ^ card[0][1] ^ card[0][2] ^ card[0][3];
    static const unsigned char trailer[16] = {0xff, 0xff, 0xff, 0xff, 0xff, 0xff, 0xff, 0x07,
                                              0x80, 0x69, 0xff, 0xff, 0xff, 0xff, 0xff, 0xff};
    for (int s = 0; s < 16; s++) memcpy(card[s * 4 + 3], trailer, 16);
    save_card();
    return 0;
}

/* 0 when the block can be used now, else the reader's error code. */
static int check_block(short address)
{
    if (address < 0 || address >= BLOCKS) return -48;
    if (load_card()) return 1;
    if (address / 4 != authed_sector) return 4;
    return 0;
}

int rf_init(short port, int baud) { (void)baud; return port + 1; }
short rf_exit(int icdev) { (void)icdev; authed_sector = -1; return 0; }
short rf_beep(int icdev, short time) { (void)icdev; (void)time; return 0; }

short rf_get_status(int icdev, char *status)
{
    (void)icdev;
    strcpy(status, "mwrf32-stub");
    return 0;
}

short rf_card(int icdev, short mode, unsigned char *snr)
{
    (void)icdev; (void)mode;
    authed_sector = -1;
    if (load_card()) return 1;
    memcpy(snr, card[0], 4);
    return 0;
}

/* Two digits a byte and no terminator: under Mono a Declare's ByVal String holds only as many
   bytes as the string has characters (class_ic passes 8 for 4 bytes). */
short hex_a(const unsigned char *hex, char *a, short len)
{
    static const char digits[] = "0123456789abcdef";
    for (int i = 0; i < len; i++) {
        a[2 * i] = digits[hex[i] >> 4];
        a[2 * i + 1] = digits[hex[i] & 15];
    }
    return 0;
}

static short parse_hex(const char *a, unsigned char *hex, short len)
{
    for (int i = 0; i < len / 2; i++) {
        unsigned int byte;
        if (sscanf(a + 2 * i, "%2x", &byte) != 1) return -48;
        hex[i] = (unsigned char)byte;
    }
    return 0;
}

short rf_load_key_hex(int icdev, short mode, short sector, const char *key)
{
    (void)icdev;
    if (mode < 0 || mode > 7 || sector < 0 || sector > 15 || strlen(key) < 12) return -48;
    return parse_hex(key, keys[mode][sector], 12);
}

short rf_authentication(int icdev, short mode, short sector)
{
    (void)icdev;
    if (mode < 0 || mode > 7 || sector < 0 || sector > 15) return -48;
    if (load_card()) return 1;
    const unsigned char *trailer = card[sector * 4 + 3];
    if (memcmp(keys[mode][sector], mode < 4 ? trailer : trailer + 10, 6) != 0) {
        authed_sector = -1;
        return 10;
    }
    authed_sector = sector;
    return 0;
}

short rf_read(int icdev, short address, char *data)
{
    (void)icdev;
    int st = check_block(address);
    if (st) return st;
    memcpy(data, card[address], 16);
    data[16] = 0;
    return 0;
}

short rf_write(int icdev, short address, char *data)
{
    (void)icdev;
    int st = check_block(address);
    if (st) return st;
    if (address == 0 || address % 4 == 3) return 15; /* maker block and trailers: rf_changeb3 */
    /* Text arrives in Mono's ANSI code page, UTF-8: keep whole characters only. */
    size_t len = strnlen(data, 16);
    while (len < strlen(data) && len > 0 && (data[len] & 0xc0) == 0x80) len--;
    memset(card[address], 0, 16);
    memcpy(card[address], data, len);
    save_card();
    /* Mono copies a Declare's ByVal String back taking as many bytes as the string had
       characters; end the text at a character boundary within that many bytes, so the copy
       stays valid UTF-8 (the caller does not read it again). */
    size_t chars = 0, bytes = strlen(data), cut = 0;
    for (size_t i = 0; i < bytes; i++)
        if ((data[i] & 0xc0) != 0x80) chars += ((unsigned char)data[i] >= 0xf0) ? 2 : 1;
    for (size_t i = 0; i <= bytes && i <= chars; i++)
        if (i == bytes || (data[i] & 0xc0) != 0x80) cut = i;
    memset(data + cut, 0, bytes - cut);
    return 0;
}

short rf_changeb3(int icdev, short sector, const unsigned char *keyA, short b0, short b1, short b2,
                  short b3, short bk, const unsigned char *keyB)
{
    (void)icdev; (void)bk;
    int st = check_block((short)(sector * 4 + 3));
    if (st) return st;
    unsigned char *trailer = card[sector * 4 + 3];
    memcpy(trailer, keyA, 6);
    trailer[6] = (unsigned char)b0; trailer[7] = (unsigned char)b1;
    trailer[8] = (unsigned char)b2; trailer[9] = (unsigned char)b3;
    memcpy(trailer + 10, keyB, 6);
    save_card();
    return 0;
}

/* A value block: the value, its complement, the value again, then the address four times. */
static void put_value(short address, int value)
{
    unsigned char *b = card[address];
    memcpy(b, &value, 4);
    int inverse = ~value;
    memcpy(b + 4, &inverse, 4);
    memcpy(b + 8, &value, 4);
    b[12] = b[14] = (unsigned char)address;
    b[13] = b[15] = (unsigned char)~address;
    save_card();
}

static int get_value(short address, int *value)
{
    const unsigned char *b = card[address];
    int inverse;
    memcpy(value, b, 4);
    memcpy(&inverse, b + 4, 4);
    if (inverse != ~*value || memcmp(b, b + 8, 4) != 0) return -49;
    return 0;
}

short rf_initval(int icdev, short address, int je)
{
    (void)icdev;
    int st = check_block(address);
    if (st) return st;
    put_value(address, je);
    return 0;
}

short rf_readval(int icdev, short address, int *je)
{
    (void)icdev;
    int st = check_block(address);
    return st ? st : get_value(address, je);
}

short rf_increment(int icdev, short address, int je)
{
    (void)icdev;
    int value, st = check_block(address);
    if (st || (st = get_value(address, &value))) return st;
    put_value(address, value + je);
    return 0;
}

short rf_decrement(int icdev, short address, int je)
{
    (void)icdev;
    int value, st = check_block(address);
    if (st || (st = get_value(address, &value))) return st;
    if (value < je) return -80;
    put_value(address, value - je);
    return 0;
}
