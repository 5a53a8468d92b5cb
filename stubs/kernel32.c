/* Stand-in for the Windows kernel32 library: the two INI-file calls that the dialogs declare,
 * GetPrivateProfileStringA and WritePrivateProfileStringA, built as libkernel32.so beside the
 * programs. Files are read and written with Windows' rules: the default comes back when the file,
 * section or key is missing; writing makes the file and the section when they are missing;
 * section and key names match without regard to case; a backslash in the path is a separator.
 * Mono hands the strings over as UTF-8, so the count returned is the number of UTF-16 characters
 * copied, which is what the callers' Substring(0, count) expects. Mono also copies each string
 * argument back into the caller's variable, reading as many bytes as the string had characters;
 * fit_for_copy_back keeps those bytes whole characters, so text that is not ASCII comes through. */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

static char *unix_path(const char *path)
{
    char *p = strdup(path), *c;
    for (c = p; *c; c++)
        if (*c == '\\')
            *c = '/';
    return p;
}

static char *read_all(const char *path)
{
    char *name = unix_path(path), *text = NULL;
    FILE *f = fopen(name, "rb");
    free(name);
    if (!f)
        return NULL;
    fseek(f, 0, SEEK_END);
    long n = ftell(f);
    fseek(f, 0, SEEK_SET);
    text = malloc(n + 1);
    text[fread(text, 1, n, f)] = 0;
    fclose(f);
    return text;
}

/* Trims [*b, *e) of blanks on both ends. */
static void trim(const char **b, const char **e)
{
    while (*b < *e && isspace((unsigned char)**b))
        (*b)++;
    while (*e > *b && isspace((unsigned char)(*e)[-1]))
        (*e)--;
}

static int same_name(const char *b, const char *e, const char *name)
{
    return (size_t)(e - b) == strlen(name) && strncasecmp(b, name, e - b) == 0;
}

/* Finds section/key in text. Returns the start of the section's line after its header in
 * *sec_end (NULL when the section is missing), and the key's line as [*line, *line_end). */
static void find(const char *text, const char *section, const char *key, const char **sec_end,
                 const char **line, const char **line_end)
{
    int in = 0;
    const char *p = text;
    *sec_end = *line = *line_end = NULL;
    while (p && *p) {
        const char *eol = strchr(p, '\n'), *b = p, *e;
        if (!eol)
            eol = p + strlen(p);
        e = eol;
        trim(&b, &e);
        if (b < e && *b == '[') {
            const char *close = memchr(b, ']', e - b);
            const char *nb = b + 1, *ne = close ? close : e;
            trim(&nb, &ne);
            in = same_name(nb, ne, section);
            if (in)
                *sec_end = *eol ? eol + 1 : eol;
        } else if (in) {
            const char *eq = memchr(b, '=', e - b);
            if (eq) {
                const char *kb = b, *ke = eq;
                trim(&kb, &ke);
                if (same_name(kb, ke, key)) {
                    *line = p;
                    *line_end = e;
                    return;
                }
            }
            if (b < e)
                *sec_end = *eol ? eol + 1 : eol;
        }
        p = *eol ? eol + 1 : NULL;
    }
}

/* The length in bytes of the UTF-8 character that starts with c. */
static int char_len(unsigned char c)
{
    return c < 0x80 ? 1 : c >= 0xF0 ? 4 : c >= 0xE0 ? 3 : c >= 0xC0 ? 2 : 1;
}

/* Cuts s to whole characters within as many bytes as it has UTF-16 characters, padded with
 * blanks, so that Mono's copy back decodes; the callers never read these arguments again. */
static void fit_for_copy_back(char *s)
{
    size_t bytes, units = 0, i;
    if (!s)
        return;
    bytes = strlen(s);
    for (i = 0; i < bytes; i += char_len(s[i]))
        units += char_len(s[i]) == 4 ? 2 : 1;
    for (i = 0; i + char_len(s[i]) <= units;)
        i += char_len(s[i]);
    memset(s + i, ' ', units - i);
}

/* Copies [b, e) into buf, never half a character, and returns the number of UTF-16 characters
 * copied. Mono hands over the caller's string as a buffer of its UTF-8 bytes and copies it all
 * back, stopping at a NUL when it hands it over the next time: so the value is followed by blanks
 * to the end of that buffer instead of a NUL, and takes at most size - 1 bytes of it. */
static int copy_out(const char *b, const char *e, char *buf, int size)
{
    size_t room = strlen(buf), n = 0;
    int chars = 0;
    if (size <= 0)
        return 0;
    if (room > (size_t)size - 1)
        room = size - 1;
    while (b + n < e && n + char_len(b[n]) <= room) {
        chars += char_len(b[n]) == 4 ? 2 : 1;
        n += char_len(b[n]);
    }
    memcpy(buf, b, n);
    memset(buf + n, ' ', strlen(buf + n));
    return chars;
}

int GetPrivateProfileStringA(char *section, char *key, char *def, char *buf, int size, char *file)
{
    char *text = read_all(file);
    const char *sec_end, *line, *line_end, *b, *e;
    int n;
    static char empty[] = "";
    if (!def)
        def = empty;
    if (text && section && key)
        find(text, section, key, &sec_end, &line, &line_end);
    else
        line = NULL;
    if (line) {
        b = strchr(line, '=') + 1;
        e = line_end;
        trim(&b, &e);
        if (e - b >= 2 && ((*b == '"' && e[-1] == '"') || (*b == '\'' && e[-1] == '\''))) {
            b++;
            e--;
        }
    } else {
        b = def;
        e = def + strlen(def);
        trim(&b, &e);
    }
    n = copy_out(b, e, buf, size);
    free(text);
    fit_for_copy_back(def);
    fit_for_copy_back(section);
    fit_for_copy_back(key);
    fit_for_copy_back(file);
    return n;
}

int WritePrivateProfileStringA(char *section, char *key, char *value, char *file)
{
    char *text = read_all(file), *name = unix_path(file);
    const char *sec_end, *line, *line_end;
    FILE *f;
    if (!text)
        text = strdup("");
    find(text, section, key, &sec_end, &line, &line_end);
    f = fopen(name, "wb");
    free(name);
    if (!f) {
        free(text);
        return 0;
    }
    if (line) {
        fwrite(text, 1, line - text, f);
        fprintf(f, "%s=%s", key, value);
        fputs(line_end, f);
    } else if (sec_end) {
        fwrite(text, 1, sec_end - text, f);
        if (sec_end > text && sec_end[-1] != '\n')
            fputs("\r\n", f);
        fprintf(f, "%s=%s\r\n", key, value);
        fputs(sec_end, f);
    } else {
        fputs(text, f);
        if (*text && text[strlen(text) - 1] != '\n')
            fputs("\r\n", f);
        fprintf(f, "[%s]\r\n%s=%s\r\n", section, key, value);
    }
    fclose(f);
    free(text);
    fit_for_copy_back(section);
    fit_for_copy_back(key);
    fit_for_copy_back(value);
    fit_for_copy_back(file);
    return 1;
}
