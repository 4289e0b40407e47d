/* Stand-in for the Windows print spooler calls (winspool.Drv) and kernel32 GetLastError that
 * POSBuissnes.OpenCashDrawer makes to kick the cash drawer through the receipt printer.
 * Why a native library: the calls are DllImport declarations in the program's own code, so Mono must find
 * a library named "winspool.Drv"; it looks for a file of exactly that name beside the calling assembly, so
 * the simplest thing that works is this C file built with gcc into a file named winspool.Drv (no dllmap
 * config and no change to the code). GetLastError is here too: Mono's own config sends kernel32.dll to
 * the process's global symbols, where this library's symbol is found, because Mono loads winspool.Drv when
 * it compiles OpenCashDrawerFunction, before any of its calls runs.
 * Nothing is printed: every WritePrinter appends one line (time, printer, document, data type, bytes in hex)
 * to cashdrawer.log in the spool folder: $POS_SPOOL, else the folder "spool" beside this library. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <libgen.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <time.h>

typedef struct { char *printer; char doc[256]; char type[64]; } printer_t;
typedef struct { const char *pDocName; const char *pOutputFile; const char *pDataType; } DOC_INFO_1;

static int last_error;

static void spool_path(char *out, size_t n) {
    const char *env = getenv("POS_SPOOL");
    if (env && *env) { snprintf(out, n, "%s", env); return; }
    Dl_info info;
    char self[4096] = ".";
    if (dladdr((void *)spool_path, &info) && info.dli_fname) snprintf(self, sizeof self, "%s", info.dli_fname);
    snprintf(out, n, "%s/spool", dirname(self));
}

int OpenPrinterA(const char *name, void **handle, long long defaults) {
    if (!name || !handle) { last_error = 87; return 0; }
    printer_t *p = calloc(1, sizeof *p);
    p->printer = strdup(name);
    *handle = p;
    return 1;
}

int ClosePrinter(void *handle) {
    printer_t *p = handle;
    if (!p) return 0;
    free(p->printer);
    free(p);
    return 1;
}

int StartDocPrinterA(void *handle, int level, const DOC_INFO_1 *di) {
    printer_t *p = handle;
    if (!p || level != 1 || !di) { last_error = 87; return 0; }
    snprintf(p->doc, sizeof p->doc, "%s", di->pDocName ? di->pDocName : "");
    snprintf(p->type, sizeof p->type, "%s", di->pDataType ? di->pDataType : "");
    return 1;
}

int EndDocPrinter(void *handle) { return handle != NULL; }
int StartPagePrinter(void *handle) { return handle != NULL; }
int EndPagePrinter(void *handle) { return handle != NULL; }

int WritePrinter(void *handle, const unsigned char *bytes, int count, int *written) {
    printer_t *p = handle;
    char dir[4096], file[4200], stamp[32];
    if (!p || !bytes || count < 0) { last_error = 87; return 0; }
    spool_path(dir, sizeof dir);
    mkdir(dir, 0777);
    snprintf(file, sizeof file, "%s/cashdrawer.log", dir);
    FILE *f = fopen(file, "a");
    if (!f) { last_error = errno; return 0; }
    time_t t = time(NULL);
    strftime(stamp, sizeof stamp, "%Y-%m-%d %H:%M:%S", localtime(&t));
    fprintf(f, "%s printer=%s doc=%s type=%s bytes=", stamp, p->printer, p->doc, p->type);
    for (int i = 0; i < count; i++) fprintf(f, i ? " %02X" : "%02X", bytes[i]);
    fputc('\n', f);
    fclose(f);
    if (written) *written = count;
    return 1;
}

int GetLastError(void) { return last_error; }
