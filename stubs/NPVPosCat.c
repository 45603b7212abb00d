/*
 * Stand-in for the NICE card terminal library NPVPosCat.dll (a device, not to be had here).
 * It exports the seven entries frmNicePayments binds. The setters keep what they are given and
 * open no connection. The two AUTH entries append each request, as one line, to NPVPosCat.log
 * beside this library, and answer as a terminal does: an amount of zero is declined; otherwise
 * the reply buffer gets, at the offsets NP_CardSet reads, values made from the request and the
 * clock. Text is code page 949, as the terminal's.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/time.h>
#include <time.h>

static int serial_port, serial_baud;
static char socket_ip[64];
static int socket_port;
static unsigned long approvals;

int FN_TPAYPOS_SERIAL_SET(int port, int baud, int dialog_show_flag)
{
    serial_port = port;
    serial_baud = baud;
    return 1;
}

int FN_TPAYPOS_WINSOCK_SET(const char *ip, int port)
{
    snprintf(socket_ip, sizeof socket_ip, "%s", ip ? ip : "");
    socket_port = port;
    return 1;
}

static void journal(const char *entry, const char *connection, int print, const unsigned char *input, int len)
{
    Dl_info info;
    char path[4096];
    if (!dladdr((void *)journal, &info) || !info.dli_fname)
        return;
    snprintf(path, sizeof path, "%s", info.dli_fname);
    char *slash = strrchr(path, '/');
    snprintf(slash ? slash + 1 : path, sizeof path - (slash ? (size_t)(slash + 1 - path) : 0), "NPVPosCat.log");
    FILE *f = fopen(path, "ab");
    if (!f)
        return;
    fprintf(f, "%s\t%s\t%d\t", entry, connection, print);
    fwrite(input, 1, (size_t)len, f);
    fputc('\n', f);
    fclose(f);
}

/* Writes text into a field of the reply, padded with spaces to its width. */
static void field(unsigned char *out, int offset, int width, const char *text)
{
    int n = (int)strlen(text);
    memset(out + offset, ' ', (size_t)width);
    memcpy(out + offset, text, (size_t)(n < width ? n : width));
}

static long digits(const unsigned char *input, int offset, int width)
{
    char buf[16];
    memcpy(buf, input + offset, (size_t)width);
    buf[width] = 0;
    return atol(buf);
}

static int answer(const unsigned char *input, int len, unsigned char *out)
{
    static const char *issuers[][3] = {
        {"0100", "BC\xc4\xab\xb5\xe5", "9410-61**-****-"},
        {"0200", "\xb1\xb9\xb9\xce\xc4\xab\xb5\xe5", "9445-41**-****-"},
        {"0300", "\xbd\xc5\xc7\xd1\xc4\xab\xb5\xe5", "4518-44**-****-"},
    };
    char code[5] = {0}, text[32];
    int card, cancel, amount_at;
    if (len < 4)
        return 0;
    memcpy(code, input, 4);
    card = !strcmp(code, "1010") || !strcmp(code, "1050");
    cancel = !strcmp(code, "1050") || !strcmp(code, "5050");
    amount_at = card ? 35 : 17;
    if (len < (card ? 161 : 104)) {
        field(out, 0, 32, "E002 REQUEST TOO SHORT");
        return 0;
    }
    long amount = digits(input, amount_at, 9);
    if (amount == 0) {
        field(out, 0, 32, "E001 \xb1\xdd\xbe\xd7\xbf\xc0\xb7\xf9 AMOUNT 0");
        return 0;
    }

    struct timeval tv;
    gettimeofday(&tv, NULL);
    struct tm now;
    localtime_r(&tv.tv_sec, &now);

    if (cancel)
        memcpy(text, input + (card ? 79 : 59), 12), text[12] = 0;
    else
        snprintf(text, sizeof text, "%08lu", ((unsigned long)tv.tv_sec * 10 + approvals++) % 100000000UL);
    field(out, 99, 12, text);
    strftime(text, sizeof text, "%y%m%d%H%M%S", &now);
    field(out, 111, 12, text);
    snprintf(text, sizeof text, "%012llu", ((unsigned long long)tv.tv_sec * 1000 + tv.tv_usec / 1000) % 1000000000000ULL);
    field(out, 123, 12, text);

    if (card) {
        const char **issuer = issuers[amount % 3];
        field(out, 144, 4, issuer[0]);
        field(out, 148, 20, issuer[1]);
        field(out, 168, 4, issuer[0]);
        field(out, 172, 20, issuer[1]);
        snprintf(text, sizeof text, "%s%04ld", issuer[2], (long)(tv.tv_usec % 10000));
        field(out, 375, 20, text);
    } else {
        char type = (char)input[16];
        field(out, 144, 20, type == '0' ? "\xbc\xd2\xb5\xe6\xb0\xf8\xc1\xa6"
                          : type == '1' ? "\xc1\xf6\xc3\xe2\xc1\xf5\xba\xf9"
                                        : "\xc0\xda\xc1\xf8\xb9\xdf\xb1\xde");
    }
    return 1;
}

int FN_TPAYPOS_AUTH_SERIAL(int job_kind, int print, const unsigned char *input, int len, unsigned char *output)
{
    char connection[32];
    snprintf(connection, sizeof connection, "%d:%d", serial_port, serial_baud);
    journal("SERIAL", connection, print, input, len);
    return answer(input, len, output);
}

int FN_TPAYPOS_AUTH_SOCKET(int job_kind, int print, const unsigned char *input, int len, unsigned char *output)
{
    char connection[96];
    snprintf(connection, sizeof connection, "%s:%d", socket_ip, socket_port);
    journal("SOCKET", connection, print, input, len);
    return answer(input, len, output);
}

int FN_TPAYPOS_AUTH_SERIALEX(int job_kind, int detail_kind, const unsigned char *input, int len, unsigned char *output)
{
    return 1;
}

int FN_TPAYPOS_AUTH_SOCKETEX(int job_kind, int detail_kind, const unsigned char *input, int len, unsigned char *output)
{
    return 1;
}

int FN_TPAYPOS_GET_SIGNBMP(const unsigned char *file_name, int len, const unsigned char *input)
{
    return 1;
}
