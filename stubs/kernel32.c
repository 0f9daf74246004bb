/* Stand-in for KERNEL32.DLL under Mono: the two ini calls that src/main.vb declares, on a plain
   ini file ([section] and key=value lines, names compared without case). */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

/* Opens a Windows path ('\' turned into '/'). */
static FILE *open_ini(const char *name, const char *mode)
{
    char path[4096];
    size_t i;
    for (i = 0; name[i] && i < sizeof path - 1; i++)
        path[i] = name[i] == '\\' ? '/' : name[i];
    path[i] = '\0';
    return fopen(path, mode);
}

static char *trim(char *s)
{
    char *end = s + strlen(s);
    while (isspace((unsigned char)*s))
        s++;
    while (end > s && isspace((unsigned char)end[-1]))
        *--end = '\0';
    return s;
}

/* 1 for a "[section]" line, 2 for "key=value", else 0; the parts point into copy. */
static int parse(const char *line, char *copy, char **section, char **key, char **value)
{
    char *s, *eq;
    strcpy(copy, line);
    s = trim(copy);
    if (*s == '[' && (eq = strchr(s, ']')) != NULL) {
        *eq = '\0';
        *section = trim(s + 1);
        return 1;
    }
    if ((eq = strchr(s, '=')) == NULL)
        return 0;
    *eq = '\0';
    *key = trim(s);
    *value = trim(eq + 1);
    return 2;
}

int GetPrivateProfileStringA(const char *lpAppName, const char *lpKeyName, const char *lpDefault,
                             char *lpReturnedString, int nSize, const char *lpFileName)
{
    char line[4096], copy[4096], *section, *key, *value;
    const char *found = lpDefault ? lpDefault : "";
    int in = 0, kind, n = 0;
    FILE *f = open_ini(lpFileName, "r");

    while (f && fgets(line, sizeof line, f)) {
        kind = parse(line, copy, &section, &key, &value);
        if (kind == 1)
            in = strcasecmp(section, lpAppName) == 0;
        else if (kind == 2 && in && strcasecmp(key, lpKeyName) == 0) {
            found = value;
            break;
        }
    }
    if (nSize > 0) {
        n = (int)strlen(found) < nSize - 1 ? (int)strlen(found) : nSize - 1;
        memcpy(lpReturnedString, found, n);
        lpReturnedString[n] = '\0';
    }
    if (f)
        fclose(f);
    return n;
}

int WritePrivateProfileStringA(const char *lpAppName, const char *lpKeyName, const char *lpString,
                               const char *lpFileName)
{
    char line[4096], copy[4096], *section, *key, *value, *out = NULL;
    size_t size = 0;
    int in = 0, done = 0, kind, ok;
    FILE *f = open_ini(lpFileName, "r"), *m = open_memstream(&out, &size);

    /* The file is copied to memory with the key set, then written back. */
    while (f && fgets(line, sizeof line, f)) {
        kind = parse(line, copy, &section, &key, &value);
        if (kind == 1 && in && !done) {
            fprintf(m, "%s=%s\n", lpKeyName, lpString);
            done = 1;
        }
        if (kind == 1)
            in = strcasecmp(section, lpAppName) == 0;
        if (kind == 2 && in && !done && strcasecmp(key, lpKeyName) == 0) {
            fprintf(m, "%s=%s\n", lpKeyName, lpString);
            done = 1;
        } else if (fputs(line, m) >= 0 && line[strlen(line) - 1] != '\n')
            fputc('\n', m);
    }
    if (f)
        fclose(f);
    if (!done && !in)
        fprintf(m, "[%s]\n", lpAppName);
    if (!done)
        fprintf(m, "%s=%s\n", lpKeyName, lpString);
    fclose(m);
    f = open_ini(lpFileName, "w");
    ok = f != NULL && fwrite(out, 1, size, f) == size;
    if (f != NULL)
        ok = fclose(f) == 0 && ok;
    free(out);
    return ok;
}
