/*
 * Stand-in for the Windows kernel32 function SetThreadExecutionState, which
 * GenerelleFunktionerThreadExecution.vb declares (Lib "kernel32"). Mono on Linux has no
 * kernel32, so it loads this library instead when it lies beside Melnovik.exe as
 * libkernel32.so:
 *     gcc -shared -fPIC -o <folder of Melnovik.exe>/libkernel32.so stubs/kernel32/kernel32.c
 * There is no sleep to block here; like the real call it keeps the flags and returns the
 * previous ones.
 */
static unsigned int Tilstand = 0x80000000u;    /* ES_CONTINUOUS */

unsigned int SetThreadExecutionState(unsigned int esFlags)
{
    unsigned int Forrige = Tilstand;
    Tilstand = esFlags;
    return Forrige;
}
