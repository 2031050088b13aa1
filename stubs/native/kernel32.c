/*
 * Stand-in for the INI-file functions of Windows' kernel32.dll, built as libkernel32.so so that
 * Mono finds it for `Declare ... Lib "kernel32"` (003 INIService, 019 IniData, 026 SeguridadINI).
 * GetPrivateProfileStringA, WritePrivateProfileStringA and GetPrivateProfileIntA read and write
 * INI files as Windows does: sections and keys match without regard to case, names and values
 * are trimmed, a missing file, section or key gives the default, the count returned is that of
 * the characters copied (nSize - 1 when cut short, nSize - 2 for a cut list of names), a NULL
 * key lists the section's keys, a NULL value deletes the key, a NULL key with WriteA deletes the
 * section, and the file is created on the first write (lines end in CR LF, a blank line between
 * sections). Backslashes in the file name are path separators. Mono hands strings over as UTF-8,
 * so counts are of characters, not bytes, and names compare case-insensitively in ASCII.
 */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

typedef struct { const char *s; size_t n; } span;

typedef struct {
    char *text;   /* whole file, NUL-terminated */
    size_t len;
} inifile;

static char *unix_path(const char *name)
{
    char *p = strdup(name), *c;
    for (c = p; *c; c++)
        if (*c == '\\') *c = '/';
    return p;
}

static int load(const char *name, inifile *f)
{
    char *path = unix_path(name);
    FILE *fp = fopen(path, "rb");
    long n;
    free(path);
    f->text = NULL;
    f->len = 0;
    if (!fp) return 0;
    fseek(fp, 0, SEEK_END);
    n = ftell(fp);
    fseek(fp, 0, SEEK_SET);
    f->text = malloc(n + 1);
    f->len = fread(f->text, 1, n, fp);
    f->text[f->len] = 0;
    fclose(fp);
    return 1;
}

static span trim(const char *s, size_t n)
{
    span r;
    while (n && isspace((unsigned char)*s)) { s++; n--; }
    while (n && isspace((unsigned char)s[n - 1])) n--;
    r.s = s;
    r.n = n;
    return r;
}

static int same(span a, const char *b)
{
    return strlen(b) == a.n && strncasecmp(a.s, b, a.n) == 0;
}

/* One line of the file: [start, end) without the line break, next = start of the next line. */
typedef struct { size_t start, end, next; } line;

static int next_line(const inifile *f, size_t pos, line *l)
{
    const char *nl;
    if (pos >= f->len) return 0;
    l->start = pos;
    nl = memchr(f->text + pos, '\n', f->len - pos);
    l->next = nl ? (size_t)(nl - f->text) + 1 : f->len;
    l->end = nl ? (size_t)(nl - f->text) : f->len;
    if (l->end > l->start && f->text[l->end - 1] == '\r') l->end--;
    return 1;
}

/* A section header gives its name; any other line has none. */
static int header(const inifile *f, const line *l, span *name)
{
    span t = trim(f->text + l->start, l->end - l->start);
    const char *close;
    if (!t.n || t.s[0] != '[') return 0;
    close = memchr(t.s, ']', t.n);
    *name = trim(t.s + 1, close ? (size_t)(close - t.s) - 1 : t.n - 1);
    return 1;
}

/* A "key=value" line gives both; comments (;) and other lines give nothing. */
static int entry(const inifile *f, const line *l, span *key, span *value)
{
    span t = trim(f->text + l->start, l->end - l->start);
    const char *eq;
    if (!t.n || t.s[0] == ';') return 0;
    eq = memchr(t.s, '=', t.n);
    if (!eq) return 0;
    *key = trim(t.s, eq - t.s);
    *value = trim(eq + 1, t.s + t.n - eq - 1);
    return 1;
}

/* Finds the section: its header line and the end of its body (start of the next header). */
static int find_section(const inifile *f, const char *section, line *head, size_t *body_end)
{
    line l;
    span name;
    size_t pos = 0;
    int found = 0;
    while (next_line(f, pos, &l)) {
        pos = l.next;
        if (!header(f, &l, &name)) continue;
        if (found) { *body_end = l.start; return 1; }
        if (same(name, section)) { *head = l; found = 1; }
    }
    if (found) *body_end = f->len;
    return found;
}

static int find_key(const inifile *f, size_t from, size_t to, const char *key, line *kl, span *k, span *v)
{
    line l;
    size_t pos = from;
    while (pos < to && next_line(f, pos, &l)) {
        pos = l.next;
        if (entry(f, &l, k, v) && same(*k, key)) { *kl = l; return 1; }
    }
    return 0;
}

/* Number of characters in n bytes of UTF-8. */
static int chars(const char *s, size_t n)
{
    int c = 0;
    size_t i;
    for (i = 0; i < n; i++)
        if (((unsigned char)s[i] & 0xC0) != 0x80) c++;
    return c;
}

/* Copies a value as Windows does: matching outer quotes dropped, cut to fit with a NUL. */
static int copy_value(char *buf, unsigned size, const char *s, size_t n)
{
    size_t m;
    if (n >= 2 && (s[0] == '"' || s[0] == '\'') && s[n - 1] == s[0]) { s++; n -= 2; }
    m = n < size - 1 ? n : size - 1;
    while (m < n && m && ((unsigned char)s[m] & 0xC0) == 0x80) m--; /* no half characters */
    memcpy(buf, s, m);
    buf[m] = 0;
    return chars(buf, m);
}

/* Appends one NUL-terminated name to a double-NUL list; once the buffer is full, ends the list at
   its last two bytes and returns 0. */
static int list_add(char *buf, unsigned size, size_t *used, span name)
{
    if (*used + name.n + 2 > size) {
        if (size - 2 > *used) memcpy(buf + *used, name.s, size - 2 - *used);
        buf[size - 2] = buf[size - 1] = 0;
        return 0;
    }
    memcpy(buf + *used, name.s, name.n);
    *used += name.n;
    buf[(*used)++] = 0;
    buf[*used] = 0;
    return 1;
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                             char *buf, unsigned size, const char *file)
{
    inifile f;
    line head, kl, l;
    span k, v, d;
    size_t body_end, pos, used = 0;
    int ret;

    if (!buf || !size) return 0;
    d.s = def ? def : ""; /* only trailing blanks of the default are dropped */
    for (d.n = strlen(d.s); d.n && isspace((unsigned char)d.s[d.n - 1]); d.n--) {}

    if (!load(file, &f))
        return copy_value(buf, size, d.s, d.n);

    buf[0] = 0;
    if ((!section || !key) && size < 2) {
        free(f.text);
        return 0;
    }
    if (!section) { /* all section names */
        buf[1] = 0;
        for (pos = 0; next_line(&f, pos, &l); pos = l.next)
            if (header(&f, &l, &k) && !list_add(buf, size, &used, k)) {
                free(f.text);
                return chars(buf, size - 2);
            }
        free(f.text);
        return chars(buf, used);
    }
    if (!key) { /* all keys of the section; none gives the default */
        buf[1] = 0;
        if (find_section(&f, section, &head, &body_end)) {
            for (pos = head.next; pos < body_end && next_line(&f, pos, &l); pos = l.next)
                if (entry(&f, &l, &k, &v) && !list_add(buf, size, &used, k)) {
                    free(f.text);
                    return chars(buf, size - 2);
                }
        }
        free(f.text);
        if (used) return chars(buf, used);
        return copy_value(buf, size, d.s, d.n);
    }
    if (*key && find_section(&f, section, &head, &body_end)
        && find_key(&f, head.next, body_end, key, &kl, &k, &v))
        ret = copy_value(buf, size, v.s, v.n);
    else
        ret = copy_value(buf, size, d.s, d.n);
    free(f.text);
    return ret;
}

/* Integer as Windows reads it: blanks, a sign, 0x/0o/0b prefixes, digits up to the first other. */
int GetPrivateProfileIntA(const char *section, const char *key, int def, const char *file)
{
    char buf[30], *p = buf;
    unsigned int value = 0, base = 10, digit;
    int neg = 0;

    if (!GetPrivateProfileStringA(section, key, "", buf, sizeof buf, file) || !buf[0])
        return def;
    while (*p && (unsigned char)*p <= ' ') p++;
    if (*p == '+' || *p == '-') neg = *p++ == '-';
    if (p[0] == '0' && (p[1] == 'x' || p[1] == 'X')) { base = 16; p += 2; }
    else if (p[0] == '0' && (p[1] == 'o' || p[1] == 'O')) { base = 8; p += 2; }
    else if (p[0] == '0' && (p[1] == 'b' || p[1] == 'B')) { base = 2; p += 2; }
    for (; *p; p++) {
        if (isdigit((unsigned char)*p)) digit = *p - '0';
        else if (isalpha((unsigned char)*p)) digit = tolower((unsigned char)*p) - 'a' + 10;
        else break;
        if (digit >= base) break;
        value = value * base + digit;
    }
    return (int)(neg ? 0u - value : value);
}

static int save(const char *name, const char *a, size_t an, const char *b, size_t bn,
                const char *c, size_t cn)
{
    char *path = unix_path(name);
    FILE *fp = fopen(path, "wb");
    int ok;
    free(path);
    if (!fp) return 0;
    ok = fwrite(a, 1, an, fp) == an && fwrite(b, 1, bn, fp) == bn && fwrite(c, 1, cn, fp) == cn;
    return fclose(fp) == 0 && ok;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value,
                               const char *file)
{
    inifile f;
    line head, kl, l;
    span k, v;
    size_t body_end, pos, at;
    char *add;
    int ret;

    if (!section || !file) return 0;
    load(file, &f);
    if (!f.text) { f.text = strdup(""); f.len = 0; }
    if (value) while (*value == ' ' || *value == '\t') value++;

    if (!find_section(&f, section, &head, &body_end)) {
        if (!key || !value) { free(f.text); return 1; } /* nothing to delete */
        add = malloc(strlen(section) + strlen(key) + strlen(value) + 16);
        sprintf(add, "%s[%s]\r\n%s=%s\r\n",
                f.len == 0 ? "" : (f.text[f.len - 1] == '\n' ? "\r\n" : "\r\n\r\n"),
                section, key, value);
        ret = save(file, f.text, f.len, add, strlen(add), "", 0);
        free(add);
    } else if (!key) { /* delete the whole section */
        ret = save(file, f.text, head.start, "", 0, f.text + body_end, f.len - body_end);
    } else if (find_key(&f, head.next, body_end, key, &kl, &k, &v)) {
        if (!value) {
            ret = save(file, f.text, kl.start, "", 0, f.text + kl.next, f.len - kl.next);
        } else {
            add = malloc(k.n + strlen(value) + 2);
            sprintf(add, "%.*s=%s", (int)k.n, k.s, value);
            ret = save(file, f.text, kl.start, add, strlen(add), f.text + kl.end, f.len - kl.end);
            free(add);
        }
    } else if (!value) {
        ret = 1;
    } else { /* new key after the section's last non-blank line */
        at = head.next;
        for (pos = head.next; pos < body_end && next_line(&f, pos, &l); pos = l.next)
            if (trim(f.text + l.start, l.end - l.start).n) at = l.next;
        add = malloc(strlen(key) + strlen(value) + 8);
        sprintf(add, "%s%s=%s\r\n",
                at > 0 && f.text[at - 1] != '\n' ? "\r\n" : "", key, value);
        ret = save(file, f.text, at, add, strlen(add), f.text + at, f.len - at);
        free(add);
    }
    free(f.text);
    return ret;
}
