/* Stand-in for the kernel32 functions that SelreRex declares (HideForm, ShutDownModule), for Mono
   on Linux. Global atoms live in a table that every process of one X display shares: a locked file
   under /tmp named for $DISPLAY, one "atom name" line each. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <fcntl.h>
#include <unistd.h>
#include <sys/file.h>

static FILE *open_table(void)
{
    char path[256];
    const char *display = getenv("DISPLAY");
    snprintf(path, sizeof path, "/tmp/kernel32-atoms%s", display ? display : "");
    int fd = open(path, O_RDWR | O_CREAT, 0600);
    if (fd < 0) return NULL;
    flock(fd, LOCK_EX);
    return fdopen(fd, "r+");
}

/* Reads the table; returns the atom of name (0 if absent) and the highest atom in use. */
static unsigned short find(FILE *f, const char *name, unsigned short *highest)
{
    char line[512], entry[480];
    unsigned atom, found = 0;
    *highest = 0xBFFF;
    rewind(f);
    while (fgets(line, sizeof line, f))
        if (sscanf(line, "%u %479[^\n]", &atom, entry) == 2) {
            if (atom > *highest) *highest = atom;
            if (name && strcmp(entry, name) == 0) found = atom;
        }
    return found;
}

unsigned short GlobalFindAtomA(const char *name)
{
    unsigned short highest, atom = 0;
    FILE *f = open_table();
    if (!f) return 0;
    atom = find(f, name, &highest);
    fclose(f);
    return atom;
}

unsigned short GlobalAddAtomA(const char *name)
{
    unsigned short highest, atom;
    FILE *f = open_table();
    if (!f) return 0;
    atom = find(f, name, &highest);
    if (!atom) {
        atom = highest + 1;
        fseek(f, 0, SEEK_END);
        fprintf(f, "%u %s\n", atom, name);
    }
    fclose(f);
    return atom;
}

unsigned short GlobalDeleteAtom(unsigned short atom)
{
    char line[512], kept[65536] = "";
    unsigned entry;
    FILE *f = open_table();
    if (!f) return atom;
    rewind(f);
    while (fgets(line, sizeof line, f))
        if (sscanf(line, "%u", &entry) == 1 && entry != atom && strlen(kept) + strlen(line) < sizeof kept)
            strcat(kept, line);
    if (ftruncate(fileno(f), 0) == 0) {
        rewind(f);
        fputs(kept, f);
    }
    fclose(f);
    return 0;
}

int GetCurrentProcess(void)
{
    return -1;
}

/* OSVERSIONINFOA: size, major, minor, build, platform id, then 128 characters. */
int GetVersionExA(int *info)
{
    info[1] = 5;
    info[2] = 1;
    info[3] = 2600;
    info[4] = 2; /* VER_PLATFORM_WIN32_NT */
    memset(info + 5, 0, 128);
    return 1;
}
