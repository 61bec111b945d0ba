/* Stand-in for the Windows advapi32.dll registry calls the program declares (RegOpenKeyExA,
 * RegCreateKeyA, RegEnumKeyExA, RegCloseKey, RegDeleteKeyA, RegDeleteValueA). It works on the
 * files in which Mono keeps HKEY_LOCAL_MACHINE ($MONO_REGISTRY_PATH, default /etc/mono/registry,
 * then LocalMachine/<key path in lower case>/values.xml), so these calls and Mono's
 * Microsoft.Win32.Registry see one registry. It returns Windows' error codes. */
#include <ctype.h>
#include <dirent.h>
#include <errno.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>
#include <unistd.h>

#define ERROR_SUCCESS 0
#define ERROR_FILE_NOT_FOUND 2
#define ERROR_ACCESS_DENIED 5
#define ERROR_INVALID_HANDLE 6
#define ERROR_MORE_DATA 234
#define ERROR_NO_MORE_ITEMS 259
#define HKEY_LOCAL_MACHINE ((int)0x80000002u)
#define MAX_HANDLES 4096

static char *handles[MAX_HANDLES]; /* handle n + 1 is the folder of an open key */

static const char *key_folder(int hKey)
{
    static char root[4096];
    if (hKey == HKEY_LOCAL_MACHINE) {
        const char *base = getenv("MONO_REGISTRY_PATH");
        snprintf(root, sizeof root, "%s/LocalMachine", base && *base ? base : "/etc/mono/registry");
        return root;
    }
    if (hKey >= 1 && hKey <= MAX_HANDLES)
        return handles[hKey - 1];
    return NULL;
}

/* The folder of subKey under hKey: '\' becomes '/', letters become lower case. */
static int sub_folder(int hKey, const char *subKey, char *out, size_t size)
{
    const char *base = key_folder(hKey);
    size_t n;
    if (!base)
        return ERROR_INVALID_HANDLE;
    n = (size_t)snprintf(out, size, "%s", base);
    if (subKey && *subKey && n + 1 < size) {
        out[n++] = '/';
        for (; *subKey && n + 1 < size; subKey++)
            out[n++] = *subKey == '\\' ? '/' : (char)tolower((unsigned char)*subKey);
        out[n] = '\0';
        while (n > 0 && out[n - 1] == '/')
            out[--n] = '\0';
    }
    return ERROR_SUCCESS;
}

static int is_folder(const char *path)
{
    struct stat st;
    return stat(path, &st) == 0 && S_ISDIR(st.st_mode);
}

static int new_handle(const char *path, int *phkResult)
{
    for (int i = 0; i < MAX_HANDLES; i++) {
        if (!handles[i]) {
            handles[i] = strdup(path);
            *phkResult = i + 1;
            return ERROR_SUCCESS;
        }
    }
    return ERROR_ACCESS_DENIED;
}

int RegOpenKeyExA(int hKey, const char *lpSubKey, int ulOptions, int samDesired, int *phkResult)
{
    char path[4096];
    int rc = sub_folder(hKey, lpSubKey, path, sizeof path);
    (void)ulOptions;
    (void)samDesired;
    if (rc != ERROR_SUCCESS)
        return rc;
    if (!is_folder(path))
        return ERROR_FILE_NOT_FOUND;
    return new_handle(path, phkResult);
}

int RegCreateKeyA(int hKey, const char *lpSubKey, int *phkResult)
{
    char path[4096];
    int rc = sub_folder(hKey, lpSubKey, path, sizeof path);
    if (rc != ERROR_SUCCESS)
        return rc;
    for (char *p = path + 1;; p++) {
        if (*p == '/' || *p == '\0') {
            char c = *p;
            *p = '\0';
            if (mkdir(path, 0755) != 0 && errno != EEXIST)
                return ERROR_ACCESS_DENIED;
            *p = c;
            if (c == '\0')
                break;
        }
    }
    return new_handle(path, phkResult);
}

int RegCloseKey(int hKey)
{
    if (hKey < 1 || hKey > MAX_HANDLES || !handles[hKey - 1])
        return ERROR_INVALID_HANDLE;
    free(handles[hKey - 1]);
    handles[hKey - 1] = NULL;
    return ERROR_SUCCESS;
}

static int compare_names(const void *a, const void *b)
{
    return strcmp(*(char *const *)a, *(char *const *)b);
}

/* The names of the subkeys of a folder, sorted; the caller frees them. */
static int list_subkeys(const char *path, char ***names)
{
    DIR *dir = opendir(path);
    struct dirent *entry;
    int count = 0, size = 0;
    char child[4096];
    *names = NULL;
    if (!dir)
        return 0;
    while ((entry = readdir(dir)) != NULL) {
        if (entry->d_name[0] == '.')
            continue;
        snprintf(child, sizeof child, "%s/%s", path, entry->d_name);
        if (!is_folder(child))
            continue;
        if (count == size) {
            size = size ? size * 2 : 16;
            *names = realloc(*names, (size_t)size * sizeof **names);
        }
        (*names)[count++] = strdup(entry->d_name);
    }
    closedir(dir);
    qsort(*names, (size_t)count, sizeof **names, compare_names);
    return count;
}

static void free_names(char **names, int count)
{
    for (int i = 0; i < count; i++)
        free(names[i]);
    free(names);
}

int RegEnumKeyExA(int hKey, int dwIndex, char *lpName, int *lpcbName, int lpReserved,
                  char *lpClass, int *lpcbClass, void *lpftLastWriteTime)
{
    const char *path = key_folder(hKey);
    char **names;
    int count, rc;
    (void)lpReserved;
    (void)lpClass;
    (void)lpcbClass;
    if (!path)
        return ERROR_INVALID_HANDLE;
    count = list_subkeys(path, &names);
    if (dwIndex < 0 || dwIndex >= count) {
        rc = ERROR_NO_MORE_ITEMS;
    } else if ((int)strlen(names[dwIndex]) >= *lpcbName) {
        rc = ERROR_MORE_DATA;
    } else {
        strcpy(lpName, names[dwIndex]);
        *lpcbName = (int)strlen(names[dwIndex]);
        if (lpftLastWriteTime)
            memset(lpftLastWriteTime, 0, 8);
        rc = ERROR_SUCCESS;
    }
    free_names(names, count);
    return rc;
}

/* Fails with ERROR_ACCESS_DENIED while the key still has subkeys, as on Windows. */
int RegDeleteKeyA(int hKey, const char *lpSubKey)
{
    char path[4096], file[4200];
    char **names;
    int rc = sub_folder(hKey, lpSubKey, path, sizeof path), count;
    if (rc != ERROR_SUCCESS)
        return rc;
    if (!lpSubKey || !*lpSubKey || !is_folder(path))
        return ERROR_FILE_NOT_FOUND;
    count = list_subkeys(path, &names);
    free_names(names, count);
    if (count > 0)
        return ERROR_ACCESS_DENIED;
    snprintf(file, sizeof file, "%s/values.xml", path);
    unlink(file);
    return rmdir(path) == 0 ? ERROR_SUCCESS : ERROR_ACCESS_DENIED;
}

/* The name as Mono writes it in values.xml, with &, <, >, " and ' escaped. */
static void escape_xml(const char *text, char *out, size_t size)
{
    size_t n = 0;
    for (; *text && n + 7 < size; text++) {
        const char *e = NULL;
        switch (*text) {
        case '&': e = "&amp;"; break;
        case '<': e = "&lt;"; break;
        case '>': e = "&gt;"; break;
        case '"': e = "&quot;"; break;
        case '\'': e = "&apos;"; break;
        }
        if (e)
            n += (size_t)sprintf(out + n, "%s", e);
        else
            out[n++] = *text;
    }
    out[n] = '\0';
}

/* Removes one <value name="..."> element from the key's values.xml; names match without regard
 * to case, as Windows' value names do. */
int RegDeleteValueA(int hKey, const char *lpValueName)
{
    const char *path = key_folder(hKey);
    char file[4200], name[2048], *text, *p;
    FILE *f;
    long size;
    size_t name_len;
    if (!path)
        return ERROR_INVALID_HANDLE;
    snprintf(file, sizeof file, "%s/values.xml", path);
    f = fopen(file, "rb");
    if (!f)
        return ERROR_FILE_NOT_FOUND;
    fseek(f, 0, SEEK_END);
    size = ftell(f);
    fseek(f, 0, SEEK_SET);
    text = calloc((size_t)size + 1, 1);
    size = (long)fread(text, 1, (size_t)size, f);
    fclose(f);
    escape_xml(lpValueName ? lpValueName : "", name, sizeof name);
    name_len = strlen(name);
    for (p = strstr(text, "<value name=\""); p; p = strstr(p + 1, "<value name=\"")) {
        char *q = p + strlen("<value name=\"");
        if (strncasecmp(q, name, name_len) == 0 && q[name_len] == '"') {
            char *end_tag = strstr(q, "</value>"), *end_empty = strstr(q, "/>"), *end;
            if (end_tag && (!end_empty || end_tag < end_empty))
                end = end_tag + strlen("</value>");
            else if (end_empty)
                end = end_empty + 2;
            else
                break;
            if (*end == '\n')
                end++;
            f = fopen(file, "wb");
            if (!f) {
                free(text);
                return ERROR_ACCESS_DENIED;
            }
            fwrite(text, 1, (size_t)(p - text), f);
            fwrite(end, 1, strlen(end), f);
            fclose(f);
            free(text);
            return ERROR_SUCCESS;
        }
    }
    free(text);
    return ERROR_FILE_NOT_FOUND;
}
