/* Stand-in for the sound device behind PlaySoundA (winmm): it plays nothing, and answers TRUE
   when the named file opens, FALSE when it does not. Built into libwinmm.so beside bigboules.exe. */
#include <stdio.h>

int PlaySoundA(const char *name, int module, int flags)
{
    FILE *f = name ? fopen(name, "rb") : NULL;

    (void)module;
    (void)flags;
    if (!f)
        return 0;
    fclose(f);
    return 1;
}
