/* Stand-in for winmm.dll, which Linux lacks: Mono loads libwinmm.so in its place when midihelp.vb
   asks for the MIDI device lists. It reports one port on each side, the virtual pedalboard unit
   that the Sanford.Multimedia.Midi stand-in (Sanford.Multimedia.Midi.vb) opens as device 0. */
#include <string.h>

static const char port_name[] = "PB Virtual Unit";

/* Both caps structures start with two shorts and an int, then the 32-byte device name. The size
   the caller passes is its VB Len, larger than the marshalled structure, so only the name is set. */
static int fill_caps(int id, unsigned char *caps)
{
    if (id != 0) return 2; /* MMSYSERR_BADDEVICEID */
    memcpy(caps + 8, port_name, sizeof port_name);
    return 0;
}

int midiOutGetNumDevs(void) { return 1; }
int midiInGetNumDevs(void) { return 1; }
int midiOutGetDevCaps(int id, unsigned char *caps, int size) { return fill_caps(id, caps); }
int midiInGetDevCaps(int id, unsigned char *caps, int size) { return fill_caps(id, caps); }
