/* Stand-in for the device's native coredll, built with gcc as libcoredll.so: only the two
   functions MoblMsg declares. It resets nothing and reads no device hardware. */
#include <stdio.h>
#include <string.h>

/* Device reset request: written to standard error; nothing is rebooted. */
int SetSystemPowerState(const char *state, int flags, int options)
{
    fprintf(stderr, "SetSystemPowerState(%s, %d, %d): device reset requested\n",
            state ? state : "NULL", flags, options);
    return 0;
}

/* 20 bytes derived from this machine's /etc/machine-id and the application data, the same on
   every call: a 64-bit FNV-1a over both, stirred for each output byte. */
int GetDeviceUniqueID(const unsigned char *appData, int appDataLength, int version,
                      unsigned char *output, int *outputLength)
{
    unsigned long long hash = 14695981039346656037ULL;
    char machine[64] = "";
    FILE *f = fopen("/etc/machine-id", "r");
    if (f) {
        if (!fgets(machine, sizeof machine, f)) machine[0] = 0;
        fclose(f);
    }
    for (size_t i = 0; i < strlen(machine); i++) hash = (hash ^ (unsigned char)machine[i]) * 1099511628211ULL;
    for (int i = 0; i < appDataLength; i++) hash = (hash ^ appData[i]) * 1099511628211ULL;
    if (*outputLength < 20) return -1;
    for (int i = 0; i < 20; i++) {
        hash = (hash ^ (unsigned long long)(i + version)) * 1099511628211ULL;
        output[i] = (unsigned char)(hash >> 56);
    }
    *outputLength = 20;
    return 0;
}
