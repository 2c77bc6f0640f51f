/*
 * Stand-in for winmm.dll, the Windows sound API, which cannot be had here.
 * The build makes it beside App.exe as libwinmm.so, where Mono looks for
 * winmm.dll. PlaySound plays nothing: it tells on stderr what it was asked
 * to play (the file name, or the size of the wave held in memory) and
 * returns success.
 */
#include <stdio.h>
#include <string.h>

#define SND_MEMORY 0x4

int PlaySound(const void *sound, void *module, unsigned int flags)
{
    const unsigned char *wave = sound;
    unsigned long size = 0;

    if (sound == NULL) {
        fprintf(stderr, "PlaySound: stop\n");
    } else if (flags & SND_MEMORY) {
        /* A RIFF wave gives its size after the tag, less the 8 bytes of tag and size. */
        if (memcmp(wave, "RIFF", 4) == 0)
            size = (wave[4] | wave[5] << 8 | wave[6] << 16 | (unsigned long)wave[7] << 24) + 8;
        fprintf(stderr, "PlaySound: wave of %lu bytes from memory\n", size);
    } else {
        fprintf(stderr, "PlaySound: %s\n", (const char *)sound);
    }
    return 1;
}
