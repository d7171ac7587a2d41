/* Stand-in for Windows' setupapi.dll, which can't be had here: the four functions that
   ComHardInfo.get_com_name calls, over this machine's present serial device nodes (/dev/ttyS*,
   /dev/ttyUSB*, /dev/ttyACM*). A device's friendly name is "<what the node links to, or its
   driver> (<its path>)", as Windows' "USB Serial Port (COM3)". The build makes libsetupapi.so of
   it beside Renraro.exe, where Mono finds it for DllImport("setupapi.dll"). */
#include <dirent.h>
#include <limits.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

#define SPDRP_FRIENDLYNAME 0x0C
#define MAX_SETS 64
#define MAX_DEVICES 256

typedef struct {
    int cbSize;
    unsigned char classGuid[16];
    int devInst;
    uintptr_t reserved;
} SP_DEVINFO_DATA;

typedef struct {
    int count;
    char names[MAX_DEVICES][NAME_MAX + 1];
} DEVICE_SET;

static DEVICE_SET *sets[MAX_SETS];

static int is_serial(const char *name) {
    return strncmp(name, "ttyS", 4) == 0 || strncmp(name, "ttyUSB", 6) == 0 || strncmp(name, "ttyACM", 6) == 0;
}

/* Handles are small numbers (set index + 1), so they fit in 32 bits; -1 is INVALID_HANDLE_VALUE. */
static DEVICE_SET *set_of(void *h) {
    long i = (long)h - 1;
    return i >= 0 && i < MAX_SETS ? sets[i] : NULL;
}

/* As Windows, a cbSize other than the native struct's size is refused. */
static int valid(SP_DEVINFO_DATA *data) {
    return data && data->cbSize == (int)sizeof *data;
}

void *SetupDiGetClassDevs(void *classGuid, unsigned int enumerator, void *hwndParent, unsigned int flags) {
    for (long i = 0; i < MAX_SETS; i++) {
        if (sets[i]) continue;
        DEVICE_SET *set = calloc(1, sizeof *set);
        DIR *dir = opendir("/dev");
        struct dirent *d;
        while (dir && (d = readdir(dir)) && set->count < MAX_DEVICES)
            if (is_serial(d->d_name)) strcpy(set->names[set->count++], d->d_name);
        if (dir) closedir(dir);
        sets[i] = set;
        return (void *)(i + 1);
    }
    return (void *)-1L;
}

int SetupDiEnumDeviceInfo(void *h, unsigned int index, SP_DEVINFO_DATA *data) {
    DEVICE_SET *set = set_of(h);
    if (!set || !valid(data) || index >= (unsigned int)set->count) return 0;
    data->devInst = (int)index;
    return 1;
}

int SetupDiGetDeviceRegistryProperty(void *h, SP_DEVINFO_DATA *data, unsigned int property, unsigned int regType,
                                     char *buffer, unsigned int size, void *requiredSize) {
    DEVICE_SET *set = set_of(h);
    if (!set || !valid(data) || data->devInst < 0 || data->devInst >= set->count || property != SPDRP_FRIENDLYNAME || !buffer) return 0;
    const char *name = set->names[data->devInst];
    char path[PATH_MAX], sys[PATH_MAX], link[PATH_MAX], words[PATH_MAX];
    snprintf(path, sizeof path, "/dev/%s", name);
    snprintf(sys, sizeof sys, "/sys/class/tty/%s/device/driver", name);
    ssize_t n;
    if ((n = readlink(path, words, sizeof words - 1)) >= 0) {
        words[n] = 0;
    } else if ((n = readlink(sys, link, sizeof link - 1)) >= 0) {
        link[n] = 0;
        snprintf(words, sizeof words, "%s", strrchr(link, '/') ? strrchr(link, '/') + 1 : link);
    } else {
        snprintf(words, sizeof words, "%s", name);
    }
    snprintf(buffer, size, "%s (%s)", words, path);
    return 1;
}

int SetupDiDestroyDeviceInfoList(void *h) {
    DEVICE_SET *set = set_of(h);
    if (!set) return 0;
    free(set);
    sets[(long)h - 1] = NULL;
    return 1;
}
