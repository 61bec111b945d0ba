/* Stand-in for the Windows KERNEL32 call the program declares: GetPrivateProfileStringA, which
 * reads one value of an INI file as Windows does. Sections and keys match without regard to
 * case, spaces around the key and the value are dropped, a missing file, section or key gives
 * the default, and the number of characters copied is returned. '\' in the file path is read
 * as '/'. */
#include <ctype.h>
#include <stdio.h>
#include <string.h>
#include <strings.h>

static char *trim(char *s)
{
    char *end;
    while (isspace((unsigned char)*s))
        s++;
    end = s + strlen(s);
    while (end > s && isspace((unsigned char)end[-1]))
        *--end = '\0';
    return s;
}

static int copy_out(const char *value, char *lpReturnedString, int nSize)
{
    int n = (int)strlen(value);
    if (nSize <= 0)
        return 0;
    if (n > nSize - 1)
        n = nSize - 1;
    memcpy(lpReturnedString, value, (size_t)n);
    lpReturnedString[n] = '\0';
    return n;
}

int GetPrivateProfileStringA(const char *lpAppName, const char *lpKeyName, const char *lpDefault,
                             char *lpReturnedString, int nSize, const char *lpFileName)
{
    char path[4096], line[4096];
    int in_section = 0;
    FILE *f;
    size_t i;
    for (i = 0; lpFileName && lpFileName[i] && i + 1 < sizeof path; i++)
        path[i] = lpFileName[i] == '\\' ? '/' : lpFileName[i];
    path[i] = '\0';
    f = fopen(path, "r");
    if (f && lpAppName && lpKeyName) {
        while (fgets(line, sizeof line, f)) {
            char *s = trim(line), *eq;
            if (*s == '[') {
                char *close = strchr(s, ']');
                if (close)
                    *close = '\0';
                in_section = strcasecmp(trim(s + 1), lpAppName) == 0;
            } else if (in_section && *s != ';' && (eq = strchr(s, '=')) != NULL) {
                *eq = '\0';
                if (strcasecmp(trim(s), lpKeyName) == 0) {
                    fclose(f);
                    return copy_out(trim(eq + 1), lpReturnedString, nSize);
                }
            }
        }
    }
    if (f)
        fclose(f);
    return copy_out(lpDefault ? lpDefault : "", lpReturnedString, nSize);
}
