/* Stand-in for KernelIoControl of Coredll.dll, the Windows CE kernel call: it prints the control
   code that it was asked for and reports success. The build puts it beside Webcams.exe as
   libCoredll.so. */
#include <stdio.h>

int KernelIoControl(int code, const char *inBuf, int inSize, const char *outBuf, int outSize, int bytesReturned)
{
    printf("KernelIoControl 0x%X\n", code);
    fflush(stdout);
    return 1;
}
