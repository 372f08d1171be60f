/* Stand-in for lgo2bmp.dll, the logo converter the program calls as MakeBmpFromLgo(lgo, bmp).
 * Built as liblgo2bmp.so beside the program. It reads a logo file of this format:
 *   2-byte little-endian width in dots, 2-byte little-endian height in dots, then `height` rows
 *   of ceil(width / 8) bytes, most significant bit leftmost, 1 = black,
 * and writes it as a monochrome BMP. Paths are used exactly as given. The program reads the BMP
 * back both through Mono's path mapping (a backslash there is a folder separator) and without it
 * (Image.FromFile takes the name literally), so a name with backslashes is written under both.
 * Returns 0 after writing bmp; non-zero for an empty name, a missing or a bad file. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

static void put16(unsigned char *p, unsigned v) { p[0] = v & 255; p[1] = (v >> 8) & 255; }
static void put32(unsigned char *p, unsigned long v) { put16(p, v & 0xFFFF); put16(p + 2, v >> 16); }

static int WriteBmp(const char *bmpFileName, const unsigned char *bits, unsigned width, unsigned height);

int MakeBmpFromLgo(const char *lgoFileName, const char *bmpFileName)
{
    FILE *in;
    unsigned char head[4];
    unsigned char *bits;
    unsigned width, height, rowBytes;
    long size;
    int rc;

    if (lgoFileName == NULL || bmpFileName == NULL || *lgoFileName == 0 || *bmpFileName == 0)
        return 1;
    in = fopen(lgoFileName, "rb");
    if (in == NULL)
        return 2;
    if (fread(head, 1, 4, in) != 4) {
        fclose(in);
        return 3;
    }
    width = head[0] | (head[1] << 8);
    height = head[2] | (head[3] << 8);
    rowBytes = (width + 7) / 8;
    fseek(in, 0, SEEK_END);
    size = ftell(in);
    if (width == 0 || height == 0 || size != 4 + (long)rowBytes * height) {
        fclose(in);
        return 3;
    }
    bits = malloc((size_t)rowBytes * height);
    fseek(in, 4, SEEK_SET);
    if (bits == NULL || fread(bits, 1, (size_t)rowBytes * height, in) != (size_t)rowBytes * height) {
        free(bits);
        fclose(in);
        return 3;
    }
    fclose(in);

    rc = WriteBmp(bmpFileName, bits, width, height);
    if (rc == 0 && strchr(bmpFileName, '\\') != NULL) {
        char *mapped = strdup(bmpFileName), *p;
        for (p = mapped; *p; p++)
            if (*p == '\\')
                *p = '/';
        rc = WriteBmp(mapped, bits, width, height);
        free(mapped);
    }
    free(bits);
    return rc;
}

static int WriteBmp(const char *bmpFileName, const unsigned char *bits, unsigned width, unsigned height)
{
    FILE *out;
    unsigned char bmp[62];
    unsigned rowBytes = (width + 7) / 8, bmpRow, y;

    out = fopen(bmpFileName, "wb");
    if (out == NULL)
        return 4;
    bmpRow = (rowBytes + 3) & ~3u;
    memset(bmp, 0, sizeof bmp);
    bmp[0] = 'B';
    bmp[1] = 'M';
    put32(bmp + 2, 62 + (unsigned long)bmpRow * height);
    put32(bmp + 10, 62);
    put32(bmp + 14, 40);
    put32(bmp + 18, width);
    put32(bmp + 22, height);
    put16(bmp + 26, 1);
    put16(bmp + 28, 1);
    put32(bmp + 34, (unsigned long)bmpRow * height);
    put32(bmp + 38, 7874); /* 200 dots per inch */
    put32(bmp + 42, 7874);
    put32(bmp + 46, 2);
    /* palette: index 0 white, index 1 black, so the logo's bits go out unchanged */
    bmp[54] = bmp[55] = bmp[56] = 255;
    fwrite(bmp, 1, sizeof bmp, out);
    for (y = height; y-- > 0;) {
        unsigned char pad[3] = {0, 0, 0};
        fwrite(bits + (size_t)y * rowBytes, 1, rowBytes, out);
        fwrite(pad, 1, bmpRow - rowBytes, out);
    }
    return fclose(out) == 0 ? 0 : 4;
}