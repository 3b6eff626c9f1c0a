/* Stand-in for the two kernel32 entries that lireINI and ecrireINI (Module2) call: the INI work
   is handed on to Debian's iniparser. Built into libkernel32.so beside bigboules.exe. */
#include <stdio.h>
#include <string.h>
#include <unistd.h>
#include <iniparser.h>

int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                             char *buffer, int size, const char *file)
{
    char entry[1024];
    dictionary *ini = access(file, R_OK) == 0 ? iniparser_load(file) : NULL;
    const char *value = def ? def : "";
    int n = 0;

    snprintf(entry, sizeof entry, "%s:%s", section, key);
    if (ini)
        value = iniparser_getstring(ini, entry, value);
    if (size > 0) {
        n = (int)strlen(value);
        if (n > size - 1)
            n = size - 1;
        memcpy(buffer, value, n);
        buffer[n] = '\0';
    }
    if (ini)
        iniparser_freedict(ini);
    return n;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value,
                               const char *file)
{
    char entry[1024];
    dictionary *ini = access(file, R_OK) == 0 ? iniparser_load(file) : NULL;
    FILE *out;

    if (!ini)
        ini = dictionary_new(0);
    snprintf(entry, sizeof entry, "%s:%s", section, key);
    iniparser_set(ini, section, NULL);
    iniparser_set(ini, entry, value);
    out = fopen(file, "w");
    if (out) {
        iniparser_dump_ini(ini, out);
        fclose(out);
    }
    iniparser_freedict(ini);
    return out != NULL;
}
