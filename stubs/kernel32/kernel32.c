/* Stand-in for the two profile functions of kernel32.dll that the dialogs declare, for Mono on
 * Linux, which maps kernel32.dll to this library through the dllmap in WindowsApplication1.exe.config.
 * Section and key names match in any letter case, values come back without surrounding blanks,
 * and a backslash in the file name is taken as a slash, so ".\x.ini" is x.ini in the current
 * directory. Lines are written with CR LF, as on Windows. */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

static FILE *open_profile(const char *file, const char *mode)
{
    char *path = strdup(file), *c;
    for (c = path; *c; c++)
        if (*c == '\\')
            *c = '/';
    FILE *f = fopen(path, mode);
    free(path);
    return f;
}

/* The file's lines, each without its line break, in one buffer; NULL when it cannot be read. */
static char **read_lines(const char *file, int *count, char **buffer)
{
    FILE *f = open_profile(file, "rb");
    if (!f)
        return NULL;
    fseek(f, 0, SEEK_END);
    long size = ftell(f);
    rewind(f);
    *buffer = malloc(size + 1);
    size = fread(*buffer, 1, size, f);
    (*buffer)[size] = 0;
    fclose(f);
    char **lines = malloc((size + 1) * sizeof(char *)), *c;
    for (c = *buffer; *c;) {
        lines[(*count)++] = c;
        c += strcspn(c, "\n");
        if (*c)
            *c++ = 0;
    }
    for (int i = 0; i < *count; i++)
        lines[i][strcspn(lines[i], "\r")] = 0;
    return lines;
}

static char *trim(char *s)
{
    while (isspace((unsigned char)*s))
        s++;
    char *e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1]))
        *--e = 0;
    return s;
}

/* Splits a copy of the line into its trimmed parts: a section header gives the name and 1, a
 * key line gives key and value and 2, any other line 0. */
static int parse(const char *line, char *copy, char **name, char **value)
{
    strcpy(copy, line);
    char *t = trim(copy), *eq = strchr(t, '=');
    if (*t == '[') {
        t[strcspn(t, "]")] = 0;
        *name = trim(t + 1);
        return 1;
    }
    if (!eq)
        return 0;
    *eq = 0;
    *name = trim(t);
    *value = trim(eq + 1);
    return 2;
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *deflt,
                             char *returned, int size, const char *file)
{
    int count = 0, in = 0, kind;
    char *buffer = NULL, *name, *value, *copy = NULL;
    char **lines = read_lines(file, &count, &buffer);
    const char *found = deflt ? deflt : "";
    for (int i = 0; i < count; i++) {
        copy = realloc(copy, strlen(lines[i]) + 1);
        kind = parse(lines[i], copy, &name, &value);
        if (kind == 1)
            in = strcasecmp(name, section) == 0;
        else if (kind == 2 && in && strcasecmp(name, key) == 0) {
            found = value;
            break;
        }
    }
    int len = strlen(found);
    if (len > size - 1)
        len = size - 1;
    memcpy(returned, found, len);
    returned[len] = 0;
    free(copy);
    free(lines);
    free(buffer);
    return len;
}

/* Replaces the key's line, or adds it after the section's last line, or adds the section at the
 * end of the file, which is created when missing. Returns 0 when the file cannot be written. */
int WritePrivateProfileStringA(const char *section, const char *key, const char *value,
                               const char *file)
{
    int count = 0, in = 0, section_line = -1, last = -1, key_line = -1, kind;
    char *buffer = NULL, *name, *old, *copy = NULL;
    char **lines = read_lines(file, &count, &buffer);
    for (int i = 0; i < count; i++) {
        copy = realloc(copy, strlen(lines[i]) + 1);
        kind = parse(lines[i], copy, &name, &old);
        if (kind == 1) {
            in = section_line < 0 && strcasecmp(name, section) == 0;
            if (in)
                section_line = last = i;
        } else if (in && (kind == 2 || *trim(copy))) {
            last = i;
            if (kind == 2 && key_line < 0 && strcasecmp(name, key) == 0)
                key_line = i;
        }
    }
    FILE *f = open_profile(file, "wb");
    if (f) {
        for (int i = 0; i < count; i++) {
            if (i == key_line)
                fprintf(f, "%s=%s\r\n", key, value);
            else
                fprintf(f, "%s\r\n", lines[i]);
            if (key_line < 0 && i == last)
                fprintf(f, "%s=%s\r\n", key, value);
        }
        if (section_line < 0)
            fprintf(f, "[%s]\r\n%s=%s\r\n", section, key, value);
        fclose(f);
    }
    free(copy);
    free(lines);
    free(buffer);
    return f != NULL;
}
