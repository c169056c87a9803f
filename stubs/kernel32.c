/* Stand-in for the two kernel32 ini functions that modini.vb declares, for machines without
 * Windows. Built into libkernel32.so beside OrderSubmit.exe, where Mono looks for "kernel32".
 * The file holds [section] lines and key=value lines; names match without regard to case, and
 * '\' in the file name is read as a separator. Parameter types follow modini.vb's Declares. */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

typedef struct { const char *s, *e; } span;

static span trim(const char *s, const char *e)
{
    while (s < e && isspace((unsigned char)*s)) s++;
    while (e > s && isspace((unsigned char)e[-1])) e--;
    return (span){ s, e };
}

static int same(span a, const char *name)
{
    size_t n = strlen(name);
    return (size_t)(a.e - a.s) == n && strncasecmp(a.s, name, n) == 0;
}

static char *unix_path(const char *name)
{
    char *path = strdup(name);
    for (char *c = path; *c; c++)
        if (*c == '\\') *c = '/';
    return path;
}

/* The whole file, ending in a line break; NULL when it can't be read. */
static char *read_file(const char *path)
{
    FILE *f = fopen(path, "rb");
    if (!f) return NULL;
    fseek(f, 0, SEEK_END);
    long n = ftell(f);
    rewind(f);
    char *text = malloc(n + 3);
    n = (long)fread(text, 1, n, f);
    fclose(f);
    if (n > 0 && text[n - 1] != '\n') { text[n++] = '\r'; text[n++] = '\n'; }
    text[n] = 0;
    return text;
}

/* What follows key= in [app], up to the line break, or {NULL, NULL}. *app_end is where a new
 * key of app goes, after the section's last line that isn't blank; NULL when there is no [app]. */
static span find(const char *text, const char *app, const char *key, const char **app_end)
{
    int in_app = 0;
    *app_end = NULL;
    for (const char *s = text; *s; ) {
        const char *e = strchr(s, '\n'), *next = e + 1;
        span t = trim(s, e);
        if (t.s < t.e && *t.s == '[') {
            const char *close = memchr(t.s, ']', t.e - t.s);
            in_app = close && same(trim(t.s + 1, close), app);
            if (in_app) *app_end = next;
        } else if (in_app && t.s < t.e) {
            const char *eq = memchr(t.s, '=', t.e - t.s);
            if (eq && same(trim(t.s, eq), key)) return (span){ eq + 1, e[-1] == '\r' ? e - 1 : e };
            *app_end = next;
        }
        s = next;
    }
    return (span){ NULL, NULL };
}

/* Copies the value, or def where the file, section or key is missing, into buf: at most
 * size - 1 characters and a terminating zero. Returns the count copied. */
short GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *buf,
                               short size, const char *file)
{
    char *path = unix_path(file), *text = read_file(path);
    const char *app_end;
    span value = { def, def + strlen(def) };
    if (text) {
        span found = find(text, app, key, &app_end);
        if (found.s) value = trim(found.s, found.e);
    }
    size_t n = value.e - value.s;
    if (n > (size_t)size - 1) n = size - 1;
    memcpy(buf, value.s, n);
    buf[n] = 0;
    free(text);
    free(path);
    return (short)n;
}

/* Sets key in [app] to value, adding the file, the section or the key where missing and
 * keeping every other line. Nonzero on success, 0 when the file can't be written. */
int WritePrivateProfileStringA(const char *app, const char *key, const char *value, const char *file)
{
    char *path = unix_path(file), *text = read_file(path);
    if (!text) text = strdup("");
    const char *app_end;
    span found = find(text, app, key, &app_end);
    FILE *f = fopen(path, "wb");
    free(path);
    if (!f) { free(text); return 0; }
    if (found.s) {
        fwrite(text, 1, found.s - text, f);
        fprintf(f, "%s%s", value, found.e);
    } else if (app_end) {
        fwrite(text, 1, app_end - text, f);
        fprintf(f, "%s=%s\r\n%s", key, value, app_end);
    } else {
        fprintf(f, "%s[%s]\r\n%s=%s\r\n", text, app, key, value);
    }
    free(text);
    return fclose(f) == 0;
}
