/* Stand-in for the Windows spooler calls (winspool.drv) that GetCvPort and pJob make.
 * It hands them on to CUPS through libcups: a printer is a CUPS queue, its port is the
 * queue's device URI, and its jobs are the queue's active jobs. */
#include <cups/cups.h>
#include <stdint.h>
#include <string.h>

typedef struct {
    char *pPrinterName, *pPortName;
    uint32_t Attributes, DeviceNotSelectedTimeout, TransmissionRetryTimeout;
} PRINTER_INFO_5;

typedef struct {
    uint32_t JobId;
    char *pPrinterName, *pMachineName, *pUserName, *pDocument, *pDatatype, *pStatus;
    uint32_t Status, Priority, Position, TotalPages, PagesPrinted;
    uint16_t Submitted[8];
} JOB_INFO_1;

int OpenPrinterA(const char *name, cups_dest_t **handle, void *defaults)
{
    (void)defaults;
    *handle = name ? cupsGetNamedDest(CUPS_HTTP_DEFAULT, name, NULL) : NULL;
    return *handle != NULL;
}

int ClosePrinter(cups_dest_t *handle)
{
    if (!handle) return 0;
    cupsFreeDests(1, handle);
    return 1;
}

int GetPrinterA(cups_dest_t *h, int level, unsigned char *buf, int cb, int *needed)
{
    const char *uri = cupsGetOption("device-uri", h->num_options, h->options);
    size_t nlen, ulen;
    PRINTER_INFO_5 *pi = (PRINTER_INFO_5 *)buf;

    if (!uri) uri = "";
    nlen = strlen(h->name) + 1;
    ulen = strlen(uri) + 1;
    *needed = level == 5 ? (int)(sizeof *pi + nlen + ulen) : 0;
    if (level != 5 || !buf || cb < *needed) return 0;
    memset(pi, 0, sizeof *pi);
    pi->pPrinterName = (char *)(buf + sizeof *pi);
    pi->pPortName = pi->pPrinterName + nlen;
    memcpy(pi->pPrinterName, h->name, nlen);
    memcpy(pi->pPortName, uri, ulen);
    return 1;
}

int EnumJobsA(cups_dest_t *h, int first, int count, int level, unsigned char *buf, int cb,
              int *needed, int *returned)
{
    cups_job_t *jobs;
    int i, n = cupsGetJobs2(CUPS_HTTP_DEFAULT, &jobs, h->name, 0, CUPS_WHICHJOBS_ACTIVE);
    JOB_INFO_1 *ji = (JOB_INFO_1 *)buf;

    if (n < 0) n = 0;
    if (first > n) first = n;
    if (count > n - first) count = n - first;
    *needed = level == 1 ? count * (int)sizeof *ji : 0;
    *returned = 0;
    if (level == 1 && count > 0 && buf && cb >= *needed) {
        memset(buf, 0, *needed);
        for (i = 0; i < count; i++) {
            ji[i].JobId = jobs[first + i].id;
            ji[i].Position = first + i + 1;
        }
        *returned = count;
    }
    cupsFreeJobs(n, jobs);
    return level == 1 && (count == 0 || *returned == count);
}
