/* Stand-in for WINMM.DLL's sndPlaySoundA, the Windows sound device, which can't be had here.
   It plays nothing: it writes one line per call to standard error, naming the file it was
   asked to play (or that it stops, for a null or empty name, which plays nothing) and the
   flags, and returns 1. */
#include <stdint.h>
#include <stdio.h>

int32_t sndPlaySoundA(const char *name, uint32_t flags)
{
    if (name == NULL || *name == '\0')
        fprintf(stderr, "sndPlaySound: stop, flags %u\n", (unsigned)flags);
    else
        fprintf(stderr, "sndPlaySound: play %s, flags %u\n", name, (unsigned)flags);
    fflush(stderr);
    return 1;
}
