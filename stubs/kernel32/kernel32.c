/*
 * Stand-in for the Windows system library kernel32, which Linux lacks. It holds only
 * GetPrivateProfileString, the one function the CameraSetup program imports
 * (CameraSetup.SourceSelectOpenDVD.vb, "Lesen"), built as libkernel32.so beside the
 * program's exe, where mono finds it for Lib "kernel32". It reads the INI file for real, as
 * Windows does for the calls the program makes: the value of key in [section] of file,
 * compared without regard to case, with blanks around it and one pair of enclosing quotes
 * removed; def when the file, the section or the key is missing; at most size - 1
 * characters, always ended by a zero. It returns the number of characters copied. Lines
 * beginning with ';' are comments.
 */
#include <stdio.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s))
        s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1]))
        *--e = '\0';
    return s;
}

static unsigned int copy(char *out, unsigned int size, const char *value)
{
    size_t n = strlen(value);
    if (size == 0)
        return 0;
    if (n > size - 1)
        n = size - 1;
    memcpy(out, value, n);
    out[n] = '\0';
    return (unsigned int)n;
}

unsigned int GetPrivateProfileString(const char *section, const char *key, const char *def,
                                     char *out, unsigned int size, const char *file)
{
    char line[4096], *s, *eq, *v;
    int in_section = 0;
    size_t n;
    FILE *f = fopen(file, "r");

    if (f == NULL)
        return copy(out, size, def ? def : "");
    while (fgets(line, sizeof line, f) != NULL) {
        s = trim(line);
        if (*s == '[') {
            v = strchr(s, ']');
            if (v != NULL)
                *v = '\0';
            in_section = strcasecmp(trim(s + 1), section) == 0;
        } else if (in_section && *s != ';' && (eq = strchr(s, '=')) != NULL) {
            *eq = '\0';
            if (strcasecmp(trim(s), key) == 0) {
                v = trim(eq + 1);
                n = strlen(v);
                if (n >= 2 && (*v == '"' || *v == '\'') && v[n - 1] == *v) {
                    v[n - 1] = '\0';
                    v++;
                }
                fclose(f);
                return copy(out, size, v);
            }
        }
    }
    fclose(f);
    return copy(out, size, def ? def : "");
}
