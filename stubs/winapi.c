/* Stand-in for the Windows DLL functions that the program declares: kernel32's
   GetPrivateProfileString and WritePrivateProfileString, and USER32's FindWindow and
   SetForegroundWindow. Mono finds it through the <dllmap> lines of src/App.config.
   Strings come and go as UTF-8; a file name's backslashes are path separators. */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

static void unix_path(const char *name, char *path, size_t size)
{
    snprintf(path, size, "%s", name);
    for (char *p = path; *p; p++)
        if (*p == '\\') *p = '/';
}

static char *read_file(const char *name, long *length)
{
    char path[4096];
    unix_path(name, path, sizeof path);
    FILE *f = fopen(path, "rb");
    char *text = NULL;
    *length = 0;
    if (f) {
        fseek(f, 0, SEEK_END);
        *length = ftell(f);
        rewind(f);
        text = malloc(*length + 1);
        *length = fread(text, 1, *length, f);
        text[*length] = '\0';
        fclose(f);
    }
    return text;
}

/* Copies [start, end) of a line, blanks on both sides cut, into out. */
static void trimmed(const char *start, const char *end, char *out, size_t size)
{
    while (start < end && isspace((unsigned char)*start)) start++;
    while (end > start && isspace((unsigned char)end[-1])) end--;
    size_t n = (size_t)(end - start) < size - 1 ? (size_t)(end - start) : size - 1;
    memcpy(out, start, n);
    out[n] = '\0';
}

/* Walks the lines of text. Section and key names compare case-insensitively. Gives the
   offsets of: the key's line (key_at, -1 when missing), the end of the section's last
   non-blank line (section_end, -1 when the section is missing). */
static void find_key(const char *text, long length, const char *section, const char *key,
                     long *key_at, long *key_end, long *section_end)
{
    char name[1024];
    int inside = 0;
    *key_at = *key_end = *section_end = -1;
    for (long at = 0; at < length;) {
        const char *line = text + at;
        const char *nl = memchr(line, '\n', length - at);
        long end = nl ? nl - text : length;
        trimmed(line, text + end, name, sizeof name);
        if (name[0] == '[') {
            char *close = strchr(name, ']');
            if (close) *close = '\0';
            inside = strcasecmp(name + 1, section) == 0;
            if (inside) *section_end = end;
        } else if (inside && name[0]) {
            *section_end = end;
            const char *eq = memchr(line, '=', end - at);
            if (eq) {
                trimmed(line, eq, name, sizeof name);
                if (strcasecmp(name, key) == 0 && *key_at < 0) {
                    *key_at = at;
                    *key_end = end;
                }
            }
        }
        at = end + 1;
    }
    if (*section_end > 0 && text[*section_end - 1] == '\r') (*section_end)--;
    if (*key_end > 0 && text[*key_end - 1] == '\r') (*key_end)--;
}

/* Copies the key's value, or lpDefault when the key, section or file is missing, into at
   most nSize bytes with the terminator, and returns how many UTF-16 characters it copied. */
int GetPrivateProfileString(const char *lpAppName, const char *lpKeyName, const char *lpDefault,
                            char *lpReturnedString, int nSize, const char *lpFileName)
{
    char value[4096];
    long length, key_at, key_end, section_end;
    char *text = read_file(lpFileName, &length);
    snprintf(value, sizeof value, "%s", lpDefault ? lpDefault : "");
    if (text && lpAppName && lpKeyName) {
        find_key(text, length, lpAppName, lpKeyName, &key_at, &key_end, &section_end);
        if (key_at >= 0)
            trimmed(strchr(text + key_at, '=') + 1, text + key_end, value, sizeof value);
    }
    free(text);
    if (nSize <= 0) return 0;
    size_t n = strlen(value);
    if (n > (size_t)nSize - 1) {
        n = nSize - 1;
        while (n > 0 && ((unsigned char)value[n] & 0xC0) == 0x80) n--;
    }
    memcpy(lpReturnedString, value, n);
    lpReturnedString[n] = '\0';
    int characters = 0;
    for (size_t i = 0; i < n; i++) {
        unsigned char c = (unsigned char)value[i];
        if ((c & 0xC0) != 0x80) characters += c >= 0xF0 ? 2 : 1;
    }
    return characters;
}

/* Replaces the key's value, or adds the key, the section or the file. Returns 0 only when
   the file cannot be written. */
int WritePrivateProfileString(const char *lpAppName, const char *lpKeyName, const char *lpString,
                              const char *lpFileName)
{
    char path[4096];
    long length, key_at, key_end, section_end;
    if (!lpAppName || !lpKeyName || !lpString) return 0;
    char *text = read_file(lpFileName, &length);
    if (!text) text = calloc(1, 1);
    find_key(text, length, lpAppName, lpKeyName, &key_at, &key_end, &section_end);
    unix_path(lpFileName, path, sizeof path);
    FILE *f = fopen(path, "wb");
    if (!f) {
        free(text);
        return 0;
    }
    if (key_at >= 0) {
        char name[1024];
        trimmed(text + key_at, strchr(text + key_at, '='), name, sizeof name);
        fwrite(text, 1, key_at, f);
        fprintf(f, "%s=%s", name, lpString);
        fputs(text + key_end, f);
    } else if (section_end >= 0) {
        fwrite(text, 1, section_end, f);
        fprintf(f, "\r\n%s=%s", lpKeyName, lpString);
        fputs(text + section_end, f);
    } else {
        fputs(text, f);
        if (length > 0 && text[length - 1] != '\n') fputs("\r\n", f);
        fprintf(f, "[%s]\r\n%s=%s\r\n", lpAppName, lpKeyName, lpString);
    }
    int ok = fclose(f) == 0;
    free(text);
    return ok;
}

/* No Windows console window exists under X, so none is ever found. */
void *FindWindow(const char *lpClassName, const char *lpWindowName)
{
    return NULL;
}

int SetForegroundWindow(void *hWnd)
{
    return 0;
}
