/* Stand-in for the handheld's CoreDll.dll (Windows CE): only KernelIoControl, answering
   IOCTL_HAL_GET_DEVICEID with a DEVICE_ID whose preset and platform IDs are the first and
   last 8 bytes of this machine's /etc/machine-id. Mono loads it as libCoreDll.so and reads
   the error through errno. */
#include <errno.h>
#include <stdio.h>
#include <string.h>

#define IOCTL_HAL_GET_DEVICEID ((257 << 16) | (0x15 << 2))
#define ERROR_NOT_SUPPORTED 50
#define ERROR_INSUFFICIENT_BUFFER 122
#define ID_BYTES 8

int KernelIoControl(int code, void *in, int inSize, unsigned char *out, int outSize, int *returned)
{
    unsigned int header[5] = { 20 + 2 * ID_BYTES, 20, ID_BYTES, 20 + ID_BYTES, ID_BYTES };
    unsigned int byte;
    char hex[2 * 2 * ID_BYTES + 1];
    FILE *f;
    int i;

    if (code != IOCTL_HAL_GET_DEVICEID) {
        errno = ERROR_NOT_SUPPORTED;
        return 0;
    }
    if (outSize < (int)header[0]) {
        if (outSize >= 4)
            memcpy(out, header, 4);
        errno = ERROR_INSUFFICIENT_BUFFER;
        return 0;
    }
    f = fopen("/etc/machine-id", "r");
    if (f == NULL || fread(hex, 1, sizeof hex - 1, f) != sizeof hex - 1) {
        if (f != NULL)
            fclose(f);
        errno = ERROR_NOT_SUPPORTED;
        return 0;
    }
    fclose(f);
    memcpy(out, header, sizeof header);
    for (i = 0; i < 2 * ID_BYTES; i++) {
        sscanf(hex + 2 * i, "%2x", &byte);
        out[20 + i] = (unsigned char)byte;
    }
    *returned = header[0];
    return 1;
}
