/* Stand-in for kernel32, a Windows DLL that Mono has not: the three functions that ppt2 calls.
 * GetPrivateProfileStringA and WritePrivateProfileStringA read and write an INI file (sections in
 * brackets, key=value lines, names compared without case); GetSystemDefaultLCID gives the LCID of
 * the locale in LC_ALL or LANG: 2052 for Simplified Chinese, 1033 for any other.
 * src/ppt2.vbproj builds it into libkernel32.so beside ppt2.exe, where Mono finds Lib "kernel32". */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

/* The file's path with the Windows separators the caller wrote turned into slashes. */
static char *unix_path(const char *path)
{
    char *p = strdup(path);
    for (char *c = p; *c; c++)
        if (*c == '\\')
            *c = '/';
    return p;
}

/* The whole file as a string, or an empty one when it does not exist. */
static char *read_all(const char *path)
{
    char *p = unix_path(path);
    FILE *f = fopen(p, "rb");
    free(p);
    long n = 0;
    char *text;
    if (f) {
        fseek(f, 0, SEEK_END);
        n = ftell(f);
        fseek(f, 0, SEEK_SET);
    }
    text = calloc(n + 1, 1);
    if (f) {
        n = (long)fread(text, 1, n, f);
        text[n] = 0;
        fclose(f);
    }
    return text;
}

/* Copies s[0..n) without the blanks around it into out, of size at least n + 1. */
static void trimmed(const char *s, size_t n, char *out)
{
    while (n && isspace((unsigned char)*s))
        s++, n--;
    while (n && isspace((unsigned char)s[n - 1]))
        n--;
    memcpy(out, s, n);
    out[n] = 0;
}

/* Walks the lines of text. For the line that holds key in section it sets *start and *end around
 * that line and returns 1. Otherwise *end is where the section's last key line ends (or -1 when the
 * section is missing), and it returns 0. */
static int find_key(const char *text, const char *section, const char *key, long *start, long *end)
{
    int in_section = 0;
    *end = -1;
    for (const char *line = text; *line;) {
        const char *eol = strchr(line, '\n');
        size_t len = eol ? (size_t)(eol - line) : strlen(line);
        char *buf = malloc(len + 1);
        trimmed(line, len, buf);
        const char *next = eol ? eol + 1 : line + len;
        if (buf[0] == '[') {
            char *close = strchr(buf, ']');
            if (close)
                *close = 0;
            char *name = malloc(strlen(buf));
            trimmed(buf + 1, strlen(buf + 1), name);
            in_section = strcasecmp(name, section) == 0;
            free(name);
            if (in_section)
                *end = next - text;
        } else if (in_section && buf[0]) {
            char *eq = strchr(buf, '=');
            *end = next - text;
            if (eq) {
                char *name = malloc(eq - buf + 1);
                trimmed(buf, eq - buf, name);
                int found = strcasecmp(name, key) == 0;
                free(name);
                if (found) {
                    *start = line - text;
                    free(buf);
                    return 1;
                }
            }
        }
        free(buf);
        line = next;
    }
    return 0;
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def, char *ret, int size, const char *file)
{
    char *text = read_all(file);
    long start, end;
    const char *value = def ? def : "";
    char *found = NULL;
    if (find_key(text, section, key, &start, &end)) {
        const char *eq = strchr(text + start, '=') + 1;
        const char *eol = strchr(eq, '\n');
        size_t len = eol ? (size_t)(eol - eq) : strlen(eq);
        found = malloc(len + 1);
        trimmed(eq, len, found);
        value = found;
    }
    int n = 0;
    if (size > 0) {
        n = (int)strlen(value);
        if (n > size - 1)
            n = size - 1;
        memcpy(ret, value, n);
        ret[n] = 0;
    }
    free(found);
    free(text);
    return n;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value, const char *file)
{
    char *text = read_all(file);
    long start, end;
    char *path = unix_path(file);
    FILE *f = fopen(path, "wb");
    free(path);
    if (!f) {
        free(text);
        return 0;
    }
    if (find_key(text, section, key, &start, &end)) {
        const char *eol = strchr(text + start, '\n');
        fwrite(text, 1, start, f);
        fprintf(f, "%s=%s\n%s", key, value ? value : "", eol ? eol + 1 : "");
    } else if (end >= 0) {
        fwrite(text, 1, end, f);
        if (end > 0 && text[end - 1] != '\n')
            fputc('\n', f);
        fprintf(f, "%s=%s\n%s", key, value ? value : "", text + end);
    } else {
        fputs(text, f);
        if (text[0] && text[strlen(text) - 1] != '\n')
            fputc('\n', f);
        fprintf(f, "[%s]\n%s=%s\n", section, key, value ? value : "");
    }
    fclose(f);
    free(text);
    return 1;
}

int GetSystemDefaultLCID(void)
{
    const char *locale = getenv("LC_ALL");
    if (!locale || !*locale)
        locale = getenv("LANG");
    if (locale && (strncmp(locale, "zh_CN", 5) == 0 || strncmp(locale, "zh_SG", 5) == 0))
        return 2052;
    return 1033;
}
