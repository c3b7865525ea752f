/*
 * Stand-in for a MIDI input device, not winmm. NAudio.Midi's MidiIn, over which ClassInstrument
 * takes the notes of the keyboard concert and the output-test recording, declares the Windows
 * MIDI input functions in winmm.dll. Mono on Linux has no winmm, so it loads this library
 * instead when it lies beside NAudio.Midi.dll as libwinmm.so:
 *     gcc -shared -fPIC -pthread -o <folder of NAudio.Midi.dll>/libwinmm.so stubs/winmm/winmm.c
 * It has only the midiIn functions that MidiIn calls for an input device. It offers one input
 * device. Between midiInStart and midiInStop it reads the named pipe whose path is in
 * MELNOVIK_MIDI_IN (default "midi-in" in the working folder) and hands each 3 bytes written
 * into it (one MIDI message: status, data 1, data 2) to the callback given to midiInOpen as
 * MIM_DATA, with the milliseconds since midiInStart as its time stamp. Note 36 on and off:
 *     printf '\x90\x24\x7f' > midi-in; printf '\x80\x24\x00' > midi-in
 */
#include <errno.h>
#include <fcntl.h>
#include <poll.h>
#include <pthread.h>
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>
#include <unistd.h>

#define MMSYSERR_NOERROR 0
#define MMSYSERR_ERROR 1
#define MMSYSERR_BADDEVICEID 2
#define MMSYSERR_ALLOCATED 4
#define MMSYSERR_INVALHANDLE 5
#define MIM_OPEN 0x3C1
#define MIM_CLOSE 0x3C2
#define MIM_DATA 0x3C3

typedef void (*MidiInCallback)(intptr_t hMidiIn, int32_t wMsg, intptr_t dwInstance,
                               intptr_t dwParam1, intptr_t dwParam2);

/* MIDIINCAPS as Mono marshals NAudio's MidiInCapabilities on Linux (CharSet.Auto: one-byte
 * characters). */
typedef struct {
    uint16_t wMid;
    uint16_t wPid;
    uint32_t vDriverVersion;
    char szPname[32];
    uint32_t dwSupport;
} MIDIINCAPS;

static struct {
    int Aaben;
    int Startet;
    MidiInCallback Callback;
    intptr_t Instans;
    int Roer;                   /* the named pipe */
    int Vaek[2];                /* midiInStop wakes the reader through this pipe */
    pthread_t Laeser;
    struct timespec Start;
} Enhed;

#define HANDLE ((intptr_t)&Enhed)

static intptr_t Millisekunder(void)
{
    struct timespec Nu;
    clock_gettime(CLOCK_MONOTONIC, &Nu);
    return (Nu.tv_sec - Enhed.Start.tv_sec) * 1000 + (Nu.tv_nsec - Enhed.Start.tv_nsec) / 1000000;
}

/* Reads the pipe until midiInStop; every third byte completes a message for the callback. */
static void *Laes(void *Arg)
{
    unsigned char Besked[3];
    int Antal = 0;
    struct pollfd Fd[2] = {{Enhed.Roer, POLLIN, 0}, {Enhed.Vaek[0], POLLIN, 0}};
    (void)Arg;
    for (;;) {
        if (poll(Fd, 2, -1) < 0) {
            if (errno == EINTR) continue;
            break;
        }
        if (Fd[1].revents) break;
        ssize_t n = read(Enhed.Roer, Besked + Antal, 3 - Antal);
        if (n <= 0) continue;
        Antal += n;
        if (Antal < 3) continue;
        Antal = 0;
        Enhed.Callback(HANDLE, MIM_DATA, Enhed.Instans,
                       Besked[0] | Besked[1] << 8 | Besked[2] << 16, Millisekunder());
    }
    return NULL;
}

uint32_t midiInGetNumDevs(void)
{
    return 1;
}

uint32_t midiInGetDevCaps(intptr_t uDeviceID, MIDIINCAPS *pmic, uint32_t cbmic)
{
    if (uDeviceID != 0) return MMSYSERR_BADDEVICEID;
    (void)cbmic;
    memset(pmic, 0, sizeof(*pmic));
    strcpy(pmic->szPname, "MIDI stand-in");
    return MMSYSERR_NOERROR;
}

uint32_t midiInOpen(intptr_t *phmi, intptr_t uDeviceID, MidiInCallback dwCallback,
                    intptr_t dwInstance, uint32_t fdwOpen)
{
    const char *Sti = getenv("MELNOVIK_MIDI_IN");
    (void)fdwOpen;
    if (uDeviceID != 0) return MMSYSERR_BADDEVICEID;
    if (Enhed.Aaben) return MMSYSERR_ALLOCATED;
    /* Read and write, so the pipe stays open between the writers. */
    Enhed.Roer = open(Sti ? Sti : "midi-in", O_RDWR);
    if (Enhed.Roer < 0) return MMSYSERR_ERROR;
    if (pipe(Enhed.Vaek) < 0) {
        close(Enhed.Roer);
        return MMSYSERR_ERROR;
    }
    Enhed.Aaben = 1;
    Enhed.Callback = dwCallback;
    Enhed.Instans = dwInstance;
    *phmi = HANDLE;
    Enhed.Callback(HANDLE, MIM_OPEN, Enhed.Instans, 0, 0);
    return MMSYSERR_NOERROR;
}

uint32_t midiInStart(intptr_t hmi)
{
    if (hmi != HANDLE || !Enhed.Aaben) return MMSYSERR_INVALHANDLE;
    if (Enhed.Startet) return MMSYSERR_NOERROR;
    clock_gettime(CLOCK_MONOTONIC, &Enhed.Start);
    if (pthread_create(&Enhed.Laeser, NULL, Laes, NULL) != 0) return MMSYSERR_ERROR;
    Enhed.Startet = 1;
    return MMSYSERR_NOERROR;
}

uint32_t midiInStop(intptr_t hmi)
{
    char Tegn = 0;
    if (hmi != HANDLE || !Enhed.Aaben) return MMSYSERR_INVALHANDLE;
    if (!Enhed.Startet) return MMSYSERR_NOERROR;
    Enhed.Startet = 0;
    if (write(Enhed.Vaek[1], &Tegn, 1) == 1) {
        pthread_join(Enhed.Laeser, NULL);
        if (read(Enhed.Vaek[0], &Tegn, 1) < 0) return MMSYSERR_ERROR;
    }
    return MMSYSERR_NOERROR;
}

/* With no buffers to hand back, a reset only stops the input. */
uint32_t midiInReset(intptr_t hmi)
{
    return midiInStop(hmi);
}

uint32_t midiInClose(intptr_t hmi)
{
    uint32_t Svar = midiInStop(hmi);
    if (Svar != MMSYSERR_NOERROR) return Svar;
    close(Enhed.Roer);
    close(Enhed.Vaek[0]);
    close(Enhed.Vaek[1]);
    Enhed.Aaben = 0;
    Enhed.Callback(HANDLE, MIM_CLOSE, Enhed.Instans, 0, 0);
    return MMSYSERR_NOERROR;
}
