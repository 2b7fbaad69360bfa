/*
 * Stand-in for Coredll, the device's system library, on this host. It answers the calls the
 * program makes from this machine: the user's language from LANG, the device name as the host
 * name, file attributes from stat, and PlaySound, which only checks that the file exists since
 * there is no sound device. Strings arrive as UTF-8; paths may use the device's "\".
 */
#include <stdlib.h>
#include <string.h>
#include <unistd.h>
#include <sys/stat.h>

#define HKEY_LOCAL_MACHINE ((int)0x80000002)
#define IDENT_KEY 1
#define ERROR_FILE_NOT_FOUND 2

static void host_path(const char *in, char *out, size_t size)
{
    size_t i;
    for (i = 0; in[i] && i + 1 < size; i++)
        out[i] = in[i] == '\\' ? '/' : in[i];
    out[i] = 0;
}

int GetUserDefaultLangID(void)
{
    const char *lang = getenv("LANG");
    return (lang && strncmp(lang, "de", 2) == 0) ? 0x0407 : 0x0409;
}

int RegOpenKeyExW(int hkey, const char *subKey, int options, int sam, int *result)
{
    if (hkey == HKEY_LOCAL_MACHINE && subKey && strcmp(subKey, "\\Ident") == 0) {
        *result = IDENT_KEY;
        return 0;
    }
    return ERROR_FILE_NOT_FOUND;
}

/* The device name: the host name in UTF-16 with its terminator. */
int RegQueryValueExW(int hkey, const char *valueName, int reserved, int *type, unsigned char *data, int *size)
{
    char name[128];
    int i, n;
    if (hkey != IDENT_KEY || !valueName || strcmp(valueName, "Name") != 0)
        return ERROR_FILE_NOT_FOUND;
    if (gethostname(name, sizeof name) != 0)
        name[0] = 0;
    name[sizeof name - 1] = 0;
    n = (int)strlen(name);
    if ((n + 1) * 2 > *size)
        n = *size / 2 - 1;
    for (i = 0; i <= n; i++) {
        data[i * 2] = i < n ? (unsigned char)name[i] : 0;
        data[i * 2 + 1] = 0;
    }
    *type = 1;
    *size = (n + 1) * 2;
    return 0;
}

int RegCloseKey(int hkey)
{
    return 0;
}

int GetFileAttributesW(const char *fileName)
{
    char path[4096];
    struct stat st;
    host_path(fileName, path, sizeof path);
    if (stat(path, &st) != 0)
        return -1;
    return S_ISDIR(st.st_mode) ? 16 : 128;
}

int PlaySound(const char *sound, void *module, int flags)
{
    char path[4096];
    host_path(sound, path, sizeof path);
    return access(path, R_OK) == 0 ? 1 : 0;
}
