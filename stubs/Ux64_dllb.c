/* Stand-in for the USB signal-lamp unit's driver library (Ux64_dllb), for machines
   without the device. Which units 0-3 are plugged in comes from UX64_DLLB_UNITS:
   each digit 0-3 in it is one unit ("0,2": units 0 and 2; empty: none); unset: unit 0. */
#include <stdio.h>
#include <stdlib.h>

static int state;

int Usb_Qu_Getstate(void)
{
    return state;
}

void Usb_Qu_Open(void)
{
    const char *units = getenv("UX64_DLLB_UNITS");
    state = units ? 0 : 1;
    for (; units && *units; units++)
        if (*units >= '0' && *units <= '3')
            state |= 1 << (*units - '0');
    fprintf(stderr, "Ux64_dllb stand-in: opened, state %d\n", state);
}

void Usb_Qu_Close(void)
{
    state = 0;
    fprintf(stderr, "Ux64_dllb stand-in: closed\n");
}

int Usb_Qu_write(unsigned char Q_index, unsigned char Q_type, unsigned char *pQ_data)
{
    int i;
    if (Q_index > 3 || !(state & (1 << Q_index)))
        return 0;
    fprintf(stderr, "Ux64_dllb stand-in: unit %d type %d data", Q_index, Q_type);
    for (i = 0; i < 18; i++)
        fprintf(stderr, " %02x", pQ_data[i]);
    fprintf(stderr, "\n");
    return 1;
}
