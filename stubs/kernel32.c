/* Stand-in for the two profile (INI file) functions of Windows' kernel32.dll that
   FormRemoteStarter calls through Declare ... Lib "kernel32". Built as libkernel32.so;
   Mono finds it through LD_LIBRARY_PATH. Windows paths are taken with \ turned into /. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

static char *load(const char *name, char *path)
{
    strncpy(path, name, 4095);
    path[4095] = 0;
    for (char *p = path; *p; p++)
        if (*p == '\\') *p = '/';
    FILE *f = fopen(path, "rb");
    if (!f) return calloc(1, 1);
    fseek(f, 0, SEEK_END);
    long n = ftell(f);
    rewind(f);
    char *text = calloc(n + 1, 1);
    if (fread(text, 1, n, f) != (size_t)n) text[0] = 0;
    fclose(f);
    return text;
}

/* Trims [*s, *e) of blanks and line ends. */
static void trim(const char **s, const char **e)
{
    while (*s < *e && strchr(" \t\r\n", **s)) (*s)++;
    while (*e > *s && strchr(" \t\r\n", (*e)[-1])) (*e)--;
}

static int same(const char *s, const char *e, const char *name)
{
    return (size_t)(e - s) == strlen(name) && strncasecmp(s, name, e - s) == 0;
}

/* Walks the lines of text. For the line holding key in section, sets *found to its start
   and *value to its value. Sets *end to where a new line of the section goes (after its
   last line), or NULL where the section is missing. */
static void find(const char *text, const char *section, const char *key,
                 const char **found, const char **value, const char **end)
{
    int in = 0;
    *found = *value = *end = NULL;
    for (const char *line = text; *line; ) {
        const char *next = strchr(line, '\n');
        next = next ? next + 1 : line + strlen(line);
        const char *s = line, *e = next;
        trim(&s, &e);
        if (s < e && *s == '[') {
            const char *close = memchr(s, ']', e - s);
            if (in) return;
            if (close) { s++; trim(&s, &close); in = same(s, close, section); }
            if (in) *end = next;
        } else if (in) {
            const char *eq = memchr(s, '=', e - s);
            if (eq) {
                const char *ke = eq;
                trim(&s, &ke);
                if (!*found && same(s, ke, key)) { *found = line; *value = eq + 1; }
            }
            if (s < e) *end = next;
        }
        line = next;
    }
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                             char *buffer, int size, const char *file)
{
    char path[4096];
    char *text = load(file, path);
    const char *found, *s, *end, *e;
    find(text, section, key, &found, &s, &end);
    if (found) {
        e = s + strcspn(s, "\n");
        trim(&s, &e);
    } else {
        s = def ? def : "";
        e = s + strlen(s);
    }
    int n = 0;
    if (size > 0) {
        n = e - s < size - 1 ? (int)(e - s) : size - 1;
        memcpy(buffer, s, n);
        buffer[n] = 0;
    }
    free(text);
    return n;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value,
                               const char *file)
{
    char path[4096];
    char *text = load(file, path);
    const char *found, *v, *end;
    find(text, section, key, &found, &v, &end);
    FILE *f = fopen(path, "wb");
    if (!f) { free(text); return 0; }
    if (found) {
        const char *rest = v + strcspn(v, "\n");
        rest += *rest == '\n';
        fwrite(text, 1, found - text, f);
        fprintf(f, "%s=%s\r\n%s", key, value, rest);
    } else if (end) {
        fwrite(text, 1, end - text, f);
        fprintf(f, "%s=%s\r\n%s", key, value, end);
    } else {
        fprintf(f, "%s%s[%s]\r\n%s=%s\r\n", text,
                *text && text[strlen(text) - 1] != '\n' ? "\r\n" : "", section, key, value);
    }
    free(text);
    return fclose(f) == 0;
}
