/* Stand-in for the printer maker's native status library (CvStat32.dll / CvStat64.dll).
 * The printers are simulated: each call reads the plain text file named by $CVSTAT_DATA
 * (default ./cvstat.txt) afresh, so an edit shows at the next call. The file holds one
 * [section] per printer, named by its port name, with key=value lines: status, total, media,
 * offset, count, initial, firmware, serial, resolution, cwdver, cwdsum, cwdver300, cwdsum300,
 * cwdver600, cwdsum600, romcheck. */
#include <limits.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define MAXPORTS 64
#define BUFLEN 255

static char *ports[MAXPORTS];
static int nports;

static char *trim(char *s)
{
    char *e;
    while (*s == ' ' || *s == '\t') s++;
    e = s + strlen(s);
    while (e > s && (e[-1] == ' ' || e[-1] == '\t' || e[-1] == '\r' || e[-1] == '\n')) *--e = 0;
    return s;
}

/* Finds the port's section and, when key is not NULL, copies its value into out.
 * Returns 1 when the section (and the key) is found. */
static int lookup(const char *port, const char *key, char *out, size_t n)
{
    const char *path = getenv("CVSTAT_DATA");
    char line[512], *s, *eq;
    int in = 0, found = 0;
    FILE *f = fopen(path && *path ? path : "cvstat.txt", "r");

    if (!f) return 0;
    while (!found && fgets(line, sizeof line, f)) {
        s = trim(line);
        if (*s == '[') {
            eq = strrchr(s, ']');
            if (eq) *eq = 0;
            in = strcmp(s + 1, port) == 0;
            if (in && !key) found = 1;
        } else if (in && *s != '#' && (eq = strchr(s, '='))) {
            *eq = 0;
            if (strcmp(trim(s), key) == 0) {
                snprintf(out, n, "%s", trim(eq + 1));
                found = 1;
            }
        }
    }
    fclose(f);
    return found;
}

/* Port numbers start at 1, so an unset number (0) has no printer behind it. */
static const char *port_name(int num)
{
    return num >= 1 && num <= nports ? ports[num - 1] : NULL;
}

static int get_int(int num, const char *key)
{
    char v[64];
    const char *port = port_name(num);
    if (!port || !lookup(port, key, v, sizeof v)) return -1;
    return (int)strtol(v, NULL, 0);
}

static int get_text(int num, const char *key, char *buf)
{
    char v[BUFLEN];
    const char *port = port_name(num);
    if (!buf || !port || !lookup(port, key, v, sizeof v)) return -1;
    strcpy(buf, v);
    return (int)strlen(v);
}

int CvInitialize(const char *port)
{
    int i;
    if (!port || !lookup(port, NULL, NULL, 0)) return -1;
    for (i = 0; i < nports; i++)
        if (strcmp(ports[i], port) == 0) return i + 1;
    if (nports == MAXPORTS) return -1;
    ports[nports] = strdup(port);
    return ++nports;
}

int CvGetStatus(int num)
{
    char v[64];
    const char *port = port_name(num);
    if (!port || !lookup(port, "status", v, sizeof v)) return INT_MIN;
    return (int)strtoul(v, NULL, 0);
}

int GetCounterL(int num) { return get_int(num, "total"); }
int GetMedia(int num, char *buf) { return get_text(num, "media", buf); }
int GetMediaCountOffset(int num) { return get_int(num, "offset"); }
int GetMediaCounter(int num) { return get_int(num, "count"); }
int GetInitialMediaCount(int num) { return get_int(num, "initial"); }
int GetFirmwVersion(int num, char *buf) { return get_text(num, "firmware", buf); }
int CvGetSerialNo(int num, char *buf) { return get_text(num, "serial", buf); }
int CvGetResolutionV(int num) { return get_int(num, "resolution"); }
int CvGetColorDataVersion(int num, char *buf) { return get_text(num, "cwdver", buf); }
int CvGetColorDataChecksum(int num, char *buf) { return get_text(num, "cwdsum", buf); }
int CvGetColorDataRomCheck(int num) { return get_int(num, "romcheck"); }

static int get_dpi_text(int num, const char *prefix, int dpi, char *buf)
{
    char key[32];
    if (dpi != 300 && dpi != 600) return -1;
    snprintf(key, sizeof key, "%s%d", prefix, dpi);
    return get_text(num, key, buf);
}

int CvGetColorDataVersionDpi(int num, int dpi, char *buf) { return get_dpi_text(num, "cwdver", dpi, buf); }
int CvGetColorDataChecksumDpi(int num, int dpi, char *buf) { return get_dpi_text(num, "cwdsum", dpi, buf); }
