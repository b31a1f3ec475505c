/* Stand-in for the Windows CE DLLs that cerun501 declares (Coredll, shelly, telvotra): built into
   libCoredll.so, libshelly.so and libtelvotra.so, which Mono loads for those names. Each call a
   job makes is written as one line on standard output and, when STUBS_LOG names a file, appended
   to it too. Strings arrive as UTF-8 char*. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

static void say(const char *what, const char *arg)
{
    const char *log = getenv("STUBS_LOG");
    printf("%s %s\n", what, arg ? arg : "");
    fflush(stdout);
    if (log && *log) {
        FILE *f = fopen(log, "a");
        if (f) {
            fprintf(f, "%s %s\n", what, arg ? arg : "");
            fclose(f);
        }
    }
}

/* Would start the program with its arguments. */
int CreateProcessW(const char *app, const char *args, int a, int b, int c, int d, int e, int f, int g, int h)
{
    char line[4096];
    snprintf(line, sizeof line, "%s %s", app ? app : "", args ? args : "");
    say("CreateProcessW", line);
    return 1;
}

/* Would open the file with the program registered for it. */
int shellY(const char *file)
{
    say("shellY", file);
    return 1;
}

/* Would play one DTMF tone: 0-9, 10 for #, 11 for *, 12 and 13 for R and S. */
int DTMFDial(int code)
{
    char line[16];
    snprintf(line, sizeof line, "%d", code);
    say("DTMFDial", line);
    return 1;
}

/* 0x0407 (German) when LANG starts with "de", else 0x0409 (English). */
int GetUserDefaultLangID(void)
{
    const char *lang = getenv("LANG");
    return lang && strncmp(lang, "de", 2) == 0 ? 0x0407 : 0x0409;
}
