/*
 * Native stand-in for the three kernel32.dll calls that modMain declares (this host has no
 * kernel32): GetPrivateProfileStringA and WritePrivateProfileStringA read and write INI files,
 * GlobalMemoryStatus reports this machine's memory. Built into libkernel32.so beside the exe.
 */
#include <ctype.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/resource.h>

/* The code builds its paths with "\": here those are path separators. */
static char *unix_path(const char *name)
{
    char *p = strdup(name), *c;
    for (c = p; *c; c++)
        if (*c == '\\') *c = '/';
    return p;
}

/* Reads the whole file into a NUL-ended buffer; "" when it is missing. */
static char *read_all(const char *path)
{
    FILE *f = fopen(path, "rb");
    size_t n = 0, cap = 4096, got;
    char *buf = malloc(cap);
    while (f && (got = fread(buf + n, 1, cap - n - 1, f)) > 0) {
        n += got;
        if (cap - n - 1 == 0) buf = realloc(buf, cap *= 2);
    }
    if (f) fclose(f);
    buf[n] = 0;
    return buf;
}

/* Trims white space in place and returns the start. */
static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s)) s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

/* If line is "[name]" returns name (trimmed, in place), else NULL. */
static char *section_name(char *line)
{
    char *s = trim(line), *end;
    if (*s != '[') return NULL;
    end = strchr(s, ']');
    if (!end) return NULL;
    *end = 0;
    return trim(s + 1);
}

/* If line is "key=value" with this key, returns the value (trimmed, in place), else NULL. */
static char *key_value(char *line, const char *key)
{
    char *eq = strchr(line, '=');
    if (!eq) return NULL;
    *eq = 0;
    if (strcasecmp(trim(line), key) != 0) return NULL;
    return trim(eq + 1);
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                             char *buffer, int size, const char *file)
{
    char *path = unix_path(file), *text = read_all(path), *line, *save = NULL, *name;
    const char *found = def ? def : "";
    int in_section = 0, n;
    char *value = NULL;
    for (line = strtok_r(text, "\r\n", &save); line && !value; line = strtok_r(NULL, "\r\n", &save)) {
        char copy[4096];
        snprintf(copy, sizeof copy, "%s", line);
        if ((name = section_name(copy)) != NULL)
            in_section = strcasecmp(name, section) == 0;
        else if (in_section)
            value = key_value(line, key);
    }
    if (value) {
        n = (int)strlen(value);
        /* A value in matching quotation marks loses them. */
        if (n >= 2 && (value[0] == '"' || value[0] == '\'') && value[n - 1] == value[0]) {
            value[n - 1] = 0;
            value++;
        }
        found = value;
    }
    n = 0;
    if (size > 0) {
        n = (int)strlen(found);
        if (n > size - 1) n = size - 1;
        memcpy(buffer, found, n);
        buffer[n] = 0;
    }
    free(text);
    free(path);
    return n;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value,
                               const char *file)
{
    char *path = unix_path(file), *text = read_all(path), *p = text, *name;
    size_t len = strlen(text), sec_start = 0, sec_end = (size_t)-1, key_start = 0, key_end = 0;
    int in_section = 0, have_key = 0;
    FILE *f;
    if (!value) value = "";
    /* Finds the section's last line end and the key's line within it. */
    while (*p) {
        char *eol = p + strcspn(p, "\r\n"), copy[4096];
        size_t next = (size_t)(eol - text);
        while (text[next] == '\r' || text[next] == '\n') next++;
        snprintf(copy, sizeof copy, "%.*s", (int)(eol - p), p);
        if ((name = section_name(copy)) != NULL) {
            in_section = strcasecmp(name, section) == 0;
            if (in_section) {
                sec_start = (size_t)(p - text);
                sec_end = next;
            }
        } else if (in_section) {
            /* The section ends after its last line that is not blank. */
            if (*trim(copy)) sec_end = next;
            if (key && !have_key && key_value(copy, key)) {
                have_key = 1;
                key_start = (size_t)(p - text);
                key_end = (size_t)(eol - text);
            }
        }
        p = text + next;
    }
    f = fopen(path, "wb");
    if (!f) {
        free(text);
        free(path);
        return 0;
    }
    if (!key) {
        /* No key name: the section is removed, as Windows does. */
        fwrite(text, 1, sec_end != (size_t)-1 ? sec_start : len, f);
        if (sec_end != (size_t)-1) fwrite(text + sec_end, 1, len - sec_end, f);
    } else if (have_key) {
        fwrite(text, 1, key_start, f);
        fprintf(f, "%s=%s", key, value);
        fwrite(text + key_end, 1, len - key_end, f);
    } else if (sec_end != (size_t)-1) {
        fwrite(text, 1, sec_end, f);
        if (sec_end > 0 && text[sec_end - 1] != '\n') fputs("\r\n", f);
        fprintf(f, "%s=%s\r\n", key, value);
        fwrite(text + sec_end, 1, len - sec_end, f);
    } else {
        fwrite(text, 1, len, f);
        if (len > 0 && text[len - 1] != '\n') fputs("\r\n", f);
        fprintf(f, "[%s]\r\n%s=%s\r\n", section, key, value);
    }
    fclose(f);
    free(text);
    free(path);
    return 1;
}

typedef struct {
    int32_t dwLength, dwMemoryLoad, dwTotalPhys, dwAvailPhys,
            dwTotalPageFile, dwAvailPageFile, dwTotalVirtual, dwAvailVirtual;
} MEMORYSTATUS;

/* A byte count too large for a 32-bit field is capped, as Windows does for a 32-bit caller. */
static int32_t cap(unsigned long long bytes)
{
    return bytes > 2147483647ULL ? 2147483647 : (int32_t)bytes;
}

/* The value in kB of one "Name: n kB" line of a /proc file, in bytes. */
static unsigned long long proc_bytes(const char *file, const char *name)
{
    char *text = read_all(file), *line = strstr(text, name);
    unsigned long long kb = 0;
    if (line) sscanf(line + strlen(name), ": %llu", &kb);
    free(text);
    return kb * 1024ULL;
}

void GlobalMemoryStatus(MEMORYSTATUS *m)
{
    unsigned long long total = proc_bytes("/proc/meminfo", "MemTotal");
    unsigned long long avail = proc_bytes("/proc/meminfo", "MemAvailable");
    unsigned long long swap = proc_bytes("/proc/meminfo", "SwapTotal");
    unsigned long long swap_free = proc_bytes("/proc/meminfo", "SwapFree");
    unsigned long long used_virtual = proc_bytes("/proc/self/status", "VmSize");
    unsigned long long virt = 2147483647ULL;
    struct rlimit as;
    if (getrlimit(RLIMIT_AS, &as) == 0 && as.rlim_cur != RLIM_INFINITY && as.rlim_cur < virt)
        virt = as.rlim_cur;
    m->dwLength = sizeof(MEMORYSTATUS);
    m->dwMemoryLoad = total ? (int32_t)(100 * (total - avail) / total) : 0;
    m->dwTotalPhys = cap(total);
    m->dwAvailPhys = cap(avail);
    m->dwTotalPageFile = cap(total + swap);
    m->dwAvailPageFile = cap(avail + swap_free);
    m->dwTotalVirtual = cap(virt);
    m->dwAvailVirtual = cap(virt > used_virtual ? virt - used_virtual : 0);
}
