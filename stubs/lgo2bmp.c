/* Stand-in for lgo2bmp.dll, the logo converter the program calls as MakeBmpFromLgo(lgo, bmp).
 * Built as liblgo2bmp.so beside the program. It reads a logo file of this format:
 *   2-byte little-endian width in dots, 2-byte little-endian height in dots, then `height` rows
 *   of ceil(width / 8) bytes, most significant bit leftmost, 1 = black,
 * and writes the picture the program reads back as a BMP. Mono's GDI+ drops the alpha a colour
 * remap table gives unless the image it draws has an alpha channel, which no BMP it loads has; so
 * the file holds PNG data (GDI+ reads a picture by its content, not its name): 8-bit grey and alpha,
 * each dot opaque black or opaque white, 200 dots per inch. Paths are used exactly as given. The
 * program reads the picture back both through Mono's path mapping (a backslash there is a folder
 * separator) and without it (Image.FromFile takes the name literally), so a name with backslashes
 * is written under both.
 * Returns 0 after writing bmp; non-zero for an empty name, a missing or a bad file. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <zlib.h>

static void put32(unsigned char *p, unsigned long v) { p[0] = v >> 24; p[1] = (v >> 16) & 255; p[2] = (v >> 8) & 255; p[3] = v & 255; }

static int WritePicture(const char *bmpFileName, const unsigned char *bits, unsigned width, unsigned height);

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

    rc = WritePicture(bmpFileName, bits, width, height);
    if (rc == 0 && strchr(bmpFileName, '\\') != NULL) {
        char *mapped = strdup(bmpFileName), *p;
        for (p = mapped; *p; p++)
            if (*p == '\\')
                *p = '/';
        rc = WritePicture(mapped, bits, width, height);
        free(mapped);
    }
    free(bits);
    return rc;
}

/* Writes one PNG chunk: its length, type and data, then the CRC of type and data. */
static void PutChunk(FILE *out, const char *type, const unsigned char *data, unsigned long length)
{
    unsigned char word[4];
    unsigned long crc = crc32(crc32(0, (const Bytef *)type, 4), data, length);

    put32(word, length);
    fwrite(word, 1, 4, out);
    fwrite(type, 1, 4, out);
    fwrite(data, 1, length, out);
    put32(word, crc);
    fwrite(word, 1, 4, out);
}

static int WritePicture(const char *bmpFileName, const unsigned char *bits, unsigned width, unsigned height)
{
    static const unsigned char signature[8] = {137, 'P', 'N', 'G', '\r', '\n', 26, '\n'};
    unsigned char head[13] = {0}, dpi[9] = {0}, *raw, *packed;
    unsigned rowBytes = (width + 7) / 8, line = 1 + width * 2, x, y;
    uLongf packedSize = compressBound((uLong)line * height);
    FILE *out;
    int rc = 4;

    raw = calloc((size_t)line, height);
    packed = malloc(packedSize);
    if (raw != NULL && packed != NULL) {
        /* each row: filter 0, then grey and alpha for every dot */
        for (y = 0; y < height; y++)
            for (x = 0; x < width; x++) {
                raw[(size_t)y * line + 1 + x * 2] = bits[(size_t)y * rowBytes + x / 8] & (0x80 >> (x % 8)) ? 0 : 255;
                raw[(size_t)y * line + 2 + x * 2] = 255;
            }
        out = compress(packed, &packedSize, raw, (uLong)line * height) == Z_OK ? fopen(bmpFileName, "wb") : NULL;
        if (out != NULL) {
            put32(head, width);
            put32(head + 4, height);
            head[8] = 8; /* bits per sample */
            head[9] = 4; /* grey and alpha */
            put32(dpi, 7874); /* 200 dots per inch, in dots per metre */
            put32(dpi + 4, 7874);
            dpi[8] = 1;
            fwrite(signature, 1, 8, out);
            PutChunk(out, "IHDR", head, sizeof head);
            PutChunk(out, "pHYs", dpi, sizeof dpi);
            PutChunk(out, "IDAT", packed, packedSize);
            PutChunk(out, "IEND", head, 0);
            rc = fclose(out) == 0 ? 0 : 4;
        }
    }
    free(raw);
    free(packed);
    return rc;
}
