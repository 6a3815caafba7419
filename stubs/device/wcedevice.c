/*
 * Stand-in for the Windows CE device DLLs (coredll.dll, aygshell.dll) that the handheld client
 * and its control library call through P/Invoke. Mono maps those DLL names to this library with
 * <dllmap> (DalleTro.Windows.Forms.dll.config, JalneRo.exe.config). Only the called functions are
 * here. This host has no CE shell: no taskbar window to find, no SIP; the foreground window is the
 * application's own.
 * Build: gcc -shared -fPIC -o libwcedevice.so wcedevice.c
 */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/utsname.h>

#define SPI_GETOEMINFO 258

/* coredll: the window in front. Any non-zero handle lets the callers go on to SHFullScreen. */
void *GetForegroundWindow(void) { return (void *)1; }

/* coredll: there is no "HHTaskBar" or any other shell window on this host. */
void *FindWindow(const char *cls, const char *name) { return NULL; }

/* coredll: returns the previous state (not disabled). */
int EnableWindow(void *hwnd, int enable) { return 0; }

/* aygshell: nothing to hide or show on this host; reports success. */
int SHFullScreen(void *hwnd, int state) { return 1; }

/* coredll: SPI_GETOEMINFO gives the host's system name and machine, e.g. "Linux x86_64". */
int SystemParametersInfo(unsigned action, unsigned len, char *buf, unsigned winini)
{
    struct utsname u;
    if (action != SPI_GETOEMINFO || buf == NULL || len == 0 || uname(&u) != 0) return 0;
    snprintf(buf, len, "%s %s", u.sysname, u.machine);
    return 1;
}

/* coredll: reports the program it was asked to start (stderr, and the file named by
   WCEDEVICE_LOG if set) and returns success without starting it. */
int CreateProcess(const char *image, const char *cmdline, void *pa, void *ta, int inherit,
                  int flags, void *env, void *dir, unsigned char *si, intptr_t *pi)
{
    const char *log = getenv("WCEDEVICE_LOG");
    FILE *f = log ? fopen(log, "a") : NULL;
    fprintf(stderr, "wcedevice: CreateProcess %s %s\n", image ? image : "", cmdline ? cmdline : "");
    if (f) {
        fprintf(f, "%s %s\n", image ? image : "", cmdline ? cmdline : "");
        fclose(f);
    }
    if (pi) memset(pi, 0, 2 * sizeof(intptr_t) + 2 * sizeof(int32_t));
    return 1;
}

/* coredll: nothing was started, so there is nothing to wait for: WAIT_OBJECT_0. */
int WaitForSingleObject(void *handle, int ms) { return 0; }

int CloseHandle(void *handle) { return 1; }

int GetLastError(void) { return 0; }

/* coredll: this host has no CE sound driver; the sound is accepted and not played. */
int PlaySound(const unsigned char *sound, void *hmod, int flags) { return 1; }
