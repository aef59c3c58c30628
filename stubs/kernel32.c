/* Stand-in for the two Windows kernel32 calls that src/Library.vb declares, GetPrivateProfileStringA and
 * WritePrivateProfileStringA, built as libkernel32.so, which Mono loads for "kernel32". They read and write
 * a real INI file of [section] and key=value lines; sections and keys match without regard to case. */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

typedef struct { char **line; int count; } Ini;

/* A backslash in a Windows file name is a path separator. */
static char *unix_path(const char *name) {
    char *path = strdup(name), *c;
    for (c = path; *c; c++) if (*c == '\\') *c = '/';
    return path;
}

/* Reads the file's lines without their line ends; a file that can't be read has none. */
static void ini_read(const char *file, Ini *ini) {
    char *path = unix_path(file), *text = NULL;
    size_t size = 0;
    ssize_t length;
    FILE *f = fopen(path, "r");
    free(path);
    ini->line = NULL;
    ini->count = 0;
    if (!f) return;
    while ((length = getline(&text, &size, f)) >= 0) {
        while (length > 0 && (text[length - 1] == '\n' || text[length - 1] == '\r')) text[--length] = 0;
        ini->line = realloc(ini->line, (ini->count + 1) * sizeof(char *));
        ini->line[ini->count++] = strdup(text);
    }
    free(text);
    fclose(f);
}

static void ini_free(Ini *ini) {
    int i;
    for (i = 0; i < ini->count; i++) free(ini->line[i]);
    free(ini->line);
}

/* Skips leading blanks and gives the length without trailing blanks. */
static const char *span(const char *s, const char *stop, int *length) {
    const char *end;
    while (isspace((unsigned char)*s)) s++;
    end = stop ? stop : s + strlen(s);
    while (end > s && isspace((unsigned char)end[-1])) end--;
    *length = (int)(end - s);
    return s;
}

static int same(const char *s, int length, const char *name) {
    return length == (int)strlen(name) && strncasecmp(s, name, length) == 0;
}

/* Returns the key's line, or -1. *section is the section's header line, or -1; *end is the line after
 * the section's last line that isn't blank. */
static int ini_find(const Ini *ini, const char *app, const char *key, int *section, int *end) {
    int i, length, inside = 0;
    const char *s, *stop;
    *section = -1;
    *end = ini->count;
    for (i = 0; i < ini->count; i++) {
        s = span(ini->line[i], NULL, &length);
        if (length == 0 || *s == ';') continue;
        if (*s == '[') {
            if (inside) break;
            stop = strchr(s, ']');
            s = span(s + 1, stop ? stop : s + length, &length);
            inside = same(s, length, app);
            if (inside) *section = i;
        } else if (inside && (stop = strchr(s, '=')) != NULL) {
            s = span(s, stop, &length);
            if (same(s, length, key)) return *end = i;
        }
        if (inside) *end = i + 1;
    }
    return -1;
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *fallback, char *returned, int size,
                             const char *file) {
    Ini ini;
    int section, end, at, length = 0;
    const char *value = fallback ? fallback : "";
    ini_read(file, &ini);
    at = ini_find(&ini, app, key, &section, &end);
    if (at >= 0) value = span(strchr(ini.line[at], '=') + 1, NULL, &length);
    else length = (int)strlen(value);
    if (length > size - 1) length = size - 1;
    if (length < 0) length = 0;
    if (size > 0) {
        memcpy(returned, value, length);
        returned[length] = 0;
    }
    ini_free(&ini);
    return length;
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *value, const char *file) {
    Ini ini;
    int i, section, end, at;
    char *path = unix_path(file);
    FILE *f;
    ini_read(file, &ini);
    at = ini_find(&ini, app, key, &section, &end);
    f = fopen(path, "w");
    free(path);
    if (!f) {
        ini_free(&ini);
        return 0;
    }
    for (i = 0; i < ini.count; i++) {
        if (i == at) fprintf(f, "%s=%s\n", key, value);
        else fprintf(f, "%s\n", ini.line[i]);
        if (at < 0 && section >= 0 && i == end - 1) fprintf(f, "%s=%s\n", key, value);
    }
    if (section < 0) fprintf(f, "[%s]\n%s=%s\n", app, key, value);
    ini_free(&ini);
    return fclose(f) == 0;
}
