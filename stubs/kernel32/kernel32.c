/* Stand-in for the two INI functions of the Windows DLL kernel32, which cannot be had here:
   ModINI's Declare statements call GetPrivateProfileStringA and WritePrivateProfileStringA.
   Built by sysINIModule.vbproj with gcc into libkernel32.so beside the assemblies. */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* Drops the spaces around s in place and returns its first character that is not one. */
static char *trim(char *s)
{
    char *end;
    while (isspace((unsigned char)*s)) s++;
    end = s + strlen(s);
    while (end > s && isspace((unsigned char)end[-1])) *--end = '\0';
    return s;
}

/* Reads the whole file into a new buffer ended with a null; NULL when it cannot be read. */
static char *read_file(const char *path)
{
    FILE *f = fopen(path, "rb");
    char *text;
    long size;
    if (!f) return NULL;
    fseek(f, 0, SEEK_END);
    size = ftell(f);
    fseek(f, 0, SEEK_SET);
    text = malloc(size + 1);
    size = (long)fread(text, 1, size, f);
    text[size] = '\0';
    fclose(f);
    return text;
}

/* Copies the line that starts at line into copy, without its line end, and returns the start
   of the next line. */
static char *next_line(char *line, char *copy, size_t size)
{
    size_t length = strcspn(line, "\n");
    snprintf(copy, size, "%.*s", (int)strcspn(line, "\r\n"), line);
    return line + length + (line[length] ? 1 : 0);
}

/* Is the line a section header (then *header is 1), and does it name section? */
static int is_section(const char *line, int *header, const char *section)
{
    char copy[4096], *name, *close;
    snprintf(copy, sizeof copy, "%s", line);
    name = trim(copy);
    *header = name[0] == '[' && (close = strchr(name, ']')) != NULL;
    if (!*header) return 0;
    *close = '\0';
    return strcasecmp(trim(name + 1), section) == 0;
}

/* Does the line in copy set key? Then *value points at its value, in copy. */
static int is_key(char *copy, const char *key, char **value)
{
    char *equals = strchr(copy, '=');
    if (!equals) return 0;
    *equals = '\0';
    *value = trim(equals + 1);
    return strcasecmp(trim(copy), key) == 0;
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                             char *buffer, int size, const char *file)
{
    char *text = file ? read_file(file) : NULL, *line, copy[4096], *value;
    const char *found = def ? def : "";
    int inside = 0, header, count = 0;
    for (line = text; line && *line;) {
        line = next_line(line, copy, sizeof copy);
        if (is_section(copy, &header, section)) inside = 1;
        else if (header) inside = 0;
        else if (inside && is_key(copy, key, &value)) {
            found = value;
            break;
        }
    }
    if (size > 0) {
        count = (int)strlen(found);
        if (count > size - 1) count = size - 1;
        memcpy(buffer, found, count);
        buffer[count] = '\0';
    }
    free(text);
    return count;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value,
                               const char *file)
{
    char *text = read_file(file), *line, *next, copy[4096], *old;
    char *end_of_section = NULL, *key_line = NULL, *after_key = NULL;
    int inside = 0, header, written;
    FILE *f;
    if (!text) text = calloc(1, 1);
    /* Finds the key's line, or else the end of the section's last line that is not blank. */
    for (line = text; *line && !key_line; line = next) {
        next = next_line(line, copy, sizeof copy);
        if (is_section(copy, &header, section)) { inside = 1; end_of_section = next; }
        else if (header) inside = 0;
        else if (inside && is_key(copy, key, &old)) { key_line = line; after_key = next; }
        else if (inside && *trim(copy)) end_of_section = next;
    }
    f = fopen(file, "wb");
    if (!f) { free(text); return 0; }
    if (key_line) {
        fwrite(text, 1, key_line - text, f);
        fprintf(f, "%s=%s\r\n%s", key, value, after_key);
    } else if (end_of_section) {
        fwrite(text, 1, end_of_section - text, f);
        if (end_of_section[-1] != '\n') fputs("\r\n", f);
        fprintf(f, "%s=%s\r\n%s", key, value, end_of_section);
    } else {
        fputs(text, f);
        if (*text && text[strlen(text) - 1] != '\n') fputs("\r\n", f);
        fprintf(f, "[%s]\r\n%s=%s\r\n", section, key, value);
    }
    written = fclose(f) == 0;
    free(text);
    return written;
}
