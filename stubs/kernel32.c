/* Stand-in for the two INI calls of Windows' kernel32 that Form1 declares
 * (GetPrivateProfileStringA, WritePrivateProfileStringA), for Mono on Linux.
 * It reads and writes plain INI files: [section] lines and key=value lines.
 * Section and key names match without regard to case; a path's backslashes
 * become '/'. The build compiles it with gcc into the output folder as
 * libkernel32.so, where Mono finds it for Lib "kernel32". */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

#define MAXLINES 4096

static char *unix_path(const char *p)
{
    char *s = strdup(p), *c;
    for (c = s; *c; c++)
        if (*c == '\\') *c = '/';
    return s;
}

static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s)) s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

/* Reads the file into lines (without line ends); returns the count, or -1 when it cannot be read. */
static int read_lines(const char *path, char **lines)
{
    char buf[4096];
    int n = 0;
    FILE *f = fopen(path, "r");
    if (!f) return -1;
    while (n < MAXLINES && fgets(buf, sizeof buf, f)) {
        buf[strcspn(buf, "\r\n")] = 0;
        lines[n++] = strdup(buf);
    }
    fclose(f);
    return n;
}

/* 1 when the line is "[section]" for this name. */
static int is_section(const char *line, const char *name)
{
    char tmp[4096], *t;
    strncpy(tmp, line, sizeof tmp - 1);
    tmp[sizeof tmp - 1] = 0;
    t = trim(tmp);
    if (*t != '[' || t[strlen(t) - 1] != ']') return 0;
    t[strlen(t) - 1] = 0;
    return name == NULL || strcasecmp(trim(t + 1), name) == 0;
}

/* The value's start when the line is "key=value" for this key, else NULL. */
static const char *key_value(const char *line, const char *key)
{
    const char *eq = strchr(line, '=');
    char tmp[4096];
    size_t len;
    if (!eq) return NULL;
    len = (size_t)(eq - line) < sizeof tmp ? (size_t)(eq - line) : sizeof tmp - 1;
    memcpy(tmp, line, len);
    tmp[len] = 0;
    return strcasecmp(trim(tmp), key) == 0 ? eq + 1 : NULL;
}

/* Returns the number of characters copied into ret, without the closing null. */
int GetPrivateProfileStringA(const char *app, const char *key, const char *def,
                             char *ret, int size, const char *file)
{
    char *lines[MAXLINES], *path = unix_path(file), val[4096];
    const char *found = NULL, *v;
    int n = read_lines(path, lines), i, in = 0, len;
    for (i = 0; i < n; i++) {
        if (!found && is_section(lines[i], NULL)) in = is_section(lines[i], app);
        else if (!found && in && (v = key_value(lines[i], key))) {
            strncpy(val, v, sizeof val - 1);
            val[sizeof val - 1] = 0;
            found = trim(val);
        }
    }
    if (!found) found = def ? def : "";
    len = (int)strlen(found);
    if (size <= 0) len = 0;
    else {
        if (len > size - 1) len = size - 1;
        memcpy(ret, found, len);
        ret[len] = 0;
    }
    for (i = 0; i < n; i++) free(lines[i]);
    free(path);
    return len;
}

/* Sets key=value in the section, creating file, section or key. A NULL value deletes the key
 * and a NULL key the whole section. Returns 0 when the file cannot be written. */
int WritePrivateProfileStringA(const char *app, const char *key, const char *value, const char *file)
{
    char *lines[MAXLINES], *path = unix_path(file);
    int n = read_lines(path, lines), i, in = 0, sec = -1, end = -1, done = 0, ok;
    FILE *f;
    if (n < 0) n = 0;
    for (i = 0; i < n; i++) {
        if (is_section(lines[i], NULL)) {
            in = is_section(lines[i], app);
            if (in && sec < 0) sec = i;
        } else if (in && key && !done && key_value(lines[i], key)) {
            free(lines[i]);
            lines[i] = NULL;
            if (value) {
                lines[i] = malloc(strlen(key) + strlen(value) + 2);
                sprintf(lines[i], "%s=%s", key, value);
            }
            done = 1;
        } else if (in && !key) {
            free(lines[i]);
            lines[i] = NULL;
        }
        if (in && lines[i] && *trim(lines[i])) end = i;
    }
    f = fopen(path, "w");
    ok = f != NULL;
    for (i = 0; f && i < n; i++) {
        if (lines[i] && !(key == NULL && i == sec))
            fprintf(f, "%s\n", lines[i]);
        if (!done && key && value && i == end) {
            fprintf(f, "%s=%s\n", key, value);
            done = 1;
        }
    }
    if (f && !done && key && value) {
        if (sec < 0) fprintf(f, "[%s]\n", app);
        fprintf(f, "%s=%s\n", key, value);
    }
    if (f) ok = fclose(f) == 0;
    for (i = 0; i < n; i++) free(lines[i]);
    free(path);
    return ok;
}
