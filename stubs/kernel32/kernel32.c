/* Stand-in for Windows kernel32's GetPrivateProfileString and WritePrivateProfileString
   (INI files), as IniFile calls them through Mono's [DllImport("kernel32")].
   Build: gcc -shared -fPIC -o libkernel32.so kernel32.c */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>
#include <stdint.h>

/* Reads the whole file; NULL when it can't be opened. */
static char *load(const char *path, long *len)
{
    FILE *f = fopen(path, "rb");
    char *buf;
    if (!f) return NULL;
    fseek(f, 0, SEEK_END);
    *len = ftell(f);
    fseek(f, 0, SEEK_SET);
    buf = malloc(*len + 1);
    *len = (long)fread(buf, 1, *len, f);
    buf[*len] = 0;
    fclose(f);
    return buf;
}

/* Trims blanks from both ends of [*s, *e). */
static void trim(const char **s, const char **e)
{
    while (*s < *e && isspace((unsigned char)**s)) (*s)++;
    while (*e > *s && isspace((unsigned char)(*e)[-1])) (*e)--;
}

static int same(const char *s, const char *e, const char *name)
{
    size_t n = strlen(name);
    return (size_t)(e - s) == n && strncasecmp(s, name, n) == 0;
}

/* Finds key in section. Returns 1 and sets the value span when found. Always sets
   *secend to the end of the section's last non-blank line (NULL when no such section). */
static int find(const char *buf, const char *section, const char *key, const char **vs, const char **ve,
                const char **secend)
{
    const char *p = buf;
    int in = 0;
    *secend = NULL;
    while (*p) {
        const char *e = strchr(p, '\n');
        if (!e) e = p + strlen(p);
        const char *ls = p, *le = e;
        p = *e ? e + 1 : e;
        trim(&ls, &le);
        if (ls < le && *ls == '[') {
            const char *ns = ls + 1, *ne = memchr(ns, ']', le - ns);
            if (in) return 0;
            if (!ne) continue;
            trim(&ns, &ne);
            in = same(ns, ne, section);
            if (in) *secend = e;
            continue;
        }
        if (!in || ls == le) continue;
        *secend = e;
        const char *eq = memchr(ls, '=', le - ls);
        if (!eq || *ls == ';') continue;
        const char *ks = ls, *ke = eq;
        trim(&ks, &ke);
        if (!same(ks, ke, key)) continue;
        *vs = eq + 1; *ve = le;
        trim(vs, ve);
        return 1;
    }
    return 0;
}

int GetPrivateProfileString(const char *section, const char *key, const char *def,
                            char *ret, int size, const char *path)
{
    long len;
    const char *vs, *ve, *secend;
    char *buf = load(path, &len);
    size_t n;
    if (!def) def = "";
    if (buf && section && key && find(buf, section, key, &vs, &ve, &secend))
        n = ve - vs;
    else
        vs = def, n = strlen(def);
    if (size <= 0) { free(buf); return 0; }
    if (n > (size_t)size - 1) n = size - 1;
    memcpy(ret, vs, n);
    ret[n] = 0;
    free(buf);
    return (int)n;
}

int64_t WritePrivateProfileString(const char *section, const char *key, const char *val, const char *path)
{
    long len = 0;
    const char *vs, *ve, *secend;
    char *buf = load(path, &len);
    const char *nl;
    FILE *f;
    if (!section || !key) { free(buf); return 0; }
    if (!val) val = "";
    if (!buf) { buf = malloc(1); buf[0] = 0; len = 0; }
    nl = strstr(buf, "\r\n") ? "\r\n" : "\n";
    f = fopen(path, "wb");
    if (!f) { free(buf); return 0; }
    if (find(buf, section, key, &vs, &ve, &secend)) {
        /* replace the value, keeping the key as written */
        fwrite(buf, 1, vs - buf, f);
        fputs(val, f);
        fputs(ve, f);
    } else if (secend) {
        /* new key at the end of the section */
        fwrite(buf, 1, secend - buf, f);
        if (!*secend) fputs(nl, f); else fputc('\n', f);
        fprintf(f, "%s=%s", key, val);
        if (!*secend) fputs(nl, f); else { if (secend[-1] == '\r') fputc('\r', f); fputs(secend, f); }
    } else {
        /* new section at the end of the file */
        fputs(buf, f);
        if (len && buf[len - 1] != '\n') fputs(nl, f);
        fprintf(f, "[%s]%s%s=%s%s", section, nl, key, val, nl);
    }
    fclose(f);
    free(buf);
    return 1;
}
