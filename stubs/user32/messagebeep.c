/* Stand-in for the sound device: USER32.DLL MessageBeep, which Module1.CallBeeper calls.
   Mono reaches it through the <dllmap> in the program's config. There is no sound card to drive,
   so the beep is reported on standard error ("MessageBeep <type>"), and the call succeeds. */
#include <stdio.h>

int MessageBeep(int type)
{
    fprintf(stderr, "MessageBeep %d\n", type);
    fflush(stderr);
    return 1;
}
