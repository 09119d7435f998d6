/* Stand-in for the INI functions of Windows' Kernel32 (GetPrivateProfileStringA,
 * GetPrivateProfileIntA, WritePrivateProfileStringA), built as libKernel32.so beside each program
 * so that Mono finds it for Declare ... Lib "Kernel32". It reads and writes real INI files:
 * "[section]" lines, "key=value" lines, ';' comments; section and key names match without regard
 * to case; values are trimmed and lose one pair of surrounding quotes; paths may use backslashes.
 * Windows' rules for the calls: a missing key gives the default (trailing blanks dropped), a value
 * longer than the buffer is cut to nSize - 1 characters, the return counts the characters copied;
 * a write with no key deletes the section, with no value deletes the key, and returns 0 when the
 * file cannot be written. Strings are passed as the bytes Mono hands over (UTF-8). */
#include <alloca.h>
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

typedef struct { char **line; int count; } Lines;

static char *unix_path(const char *path)
{
    char *p = strdup(path), *c;
    for (c = p; *c; c++) if (*c == '\\') *c = '/';
    return p;
}

static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s)) s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

static int load(const char *path, Lines *l)
{
    char *p = unix_path(path), buf[4096];
    FILE *f = fopen(p, "r");
    free(p);
    l->line = NULL; l->count = 0;
    if (!f) return 0;
    while (fgets(buf, sizeof buf, f)) {
        buf[strcspn(buf, "\r\n")] = 0;
        l->line = realloc(l->line, sizeof(char *) * (l->count + 1));
        l->line[l->count++] = strdup(buf);
    }
    fclose(f);
    return 1;
}

static void release(Lines *l)
{
    int i;
    for (i = 0; i < l->count; i++) free(l->line[i]);
    free(l->line);
}

/* Index of the "[section]" line, or -1. */
static int find_section(Lines *l, const char *section)
{
    int i;
    for (i = 0; i < l->count; i++) {
        char *t = trim(strcpy(alloca(strlen(l->line[i]) + 1), l->line[i]));
        size_t n = strlen(t);
        if (n >= 2 && t[0] == '[' && t[n - 1] == ']') {
            t[n - 1] = 0;
            if (strcasecmp(trim(t + 1), section) == 0) return i;
        }
    }
    return -1;
}

static int is_section(const char *line)
{
    while (isspace((unsigned char)*line)) line++;
    return *line == '[';
}

/* Index of the key's line within the section starting at s, or -1; *value gets its text. */
static int find_key(Lines *l, int s, const char *key, char **value)
{
    int i;
    for (i = s + 1; i < l->count && !is_section(l->line[i]); i++) {
        char *eq = strchr(l->line[i], '='), *name;
        if (!eq || *trim(l->line[i]) == ';') continue;
        name = strndup(l->line[i], eq - l->line[i]);
        if (strcasecmp(trim(name), key) == 0) {
            free(name);
            if (value) *value = eq + 1;
            return i;
        }
        free(name);
    }
    return -1;
}

static int lookup(const char *section, const char *key, const char *file, char **out)
{
    Lines l;
    int s, found = 0;
    char *value;
    if (!section || !key || !file || !load(file, &l)) return 0;
    s = find_section(&l, section);
    if (s >= 0 && find_key(&l, s, key, &value) >= 0) {
        char *copy = strdup(value), *v = trim(copy);
        size_t n = strlen(v);
        if (n >= 2 && (v[0] == '"' || v[0] == '\'') && v[n - 1] == v[0]) { v[n - 1] = 0; v++; }
        *out = strdup(v);
        free(copy);
        found = 1;
    }
    release(&l);
    return found;
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                             char *buffer, int size, const char *file)
{
    char *value = NULL;
    int n;
    if (size <= 0 || !buffer) return 0;
    if (!lookup(section, key, file, &value)) {
        value = strdup(def ? def : "");
        for (n = strlen(value); n > 0 && value[n - 1] == ' '; n--) value[n - 1] = 0;
    }
    n = strlen(value);
    if (n > size - 1) n = size - 1;
    memcpy(buffer, value, n);
    buffer[n] = 0;
    free(value);
    return n;
}

int GetPrivateProfileIntA(const char *section, const char *key, int def, const char *file)
{
    char *value = NULL;
    int n;
    if (!lookup(section, key, file, &value)) return def;
    n = (int)strtol(value, NULL, 0);
    free(value);
    return n;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value,
                               const char *file)
{
    Lines l;
    int s, k, i, end;
    char *p, *line = NULL;
    FILE *f;
    if (!section || !file) return 0;
    load(file, &l);
    s = find_section(&l, section);
    if (key && value) {
        line = malloc(strlen(key) + strlen(value) + 2);
        sprintf(line, "%s=%s", key, value);
    }
    if (s < 0) {
        if (line) {
            l.line = realloc(l.line, sizeof(char *) * (l.count + 2));
            p = malloc(strlen(section) + 3);
            sprintf(p, "[%s]", section);
            l.line[l.count++] = p;
            l.line[l.count++] = line;
        }
    } else if (!key) {
        for (end = s + 1; end < l.count && !is_section(l.line[end]); end++) free(l.line[end]);
        free(l.line[s]);
        memmove(l.line + s, l.line + end, sizeof(char *) * (l.count - end));
        l.count -= end - s;
    } else if ((k = find_key(&l, s, key, NULL)) >= 0) {
        free(l.line[k]);
        if (line) l.line[k] = line;
        else { memmove(l.line + k, l.line + k + 1, sizeof(char *) * (l.count - k - 1)); l.count--; }
    } else if (line) {
        for (end = s + 1; end < l.count && !is_section(l.line[end]); end++) ;
        while (end > s + 1 && *trim(strcpy(alloca(strlen(l.line[end - 1]) + 1), l.line[end - 1])) == 0) end--;
        l.line = realloc(l.line, sizeof(char *) * (l.count + 1));
        memmove(l.line + end + 1, l.line + end, sizeof(char *) * (l.count - end));
        l.line[end] = line;
        l.count++;
    }
    p = unix_path(file);
    f = fopen(p, "w");
    free(p);
    if (f) for (i = 0; i < l.count; i++) fprintf(f, "%s\r\n", l.line[i]);
    release(&l);
    return f && fclose(f) == 0;
}
