/* Stand-in for clk.dll, the Windows copy-protection library, which can't be had here.
   It is a licence check and stays in force: it never answers Successful (3964). It has no
   activation window, so each call answers CanNotShowActivationWindow (7830) and says on
   stderr what it was asked. Build: gcc -shared -fPIC -o stubs/libclk.so stubs/clk.c */
#include <stdio.h>

#define CanNotShowActivationWindow 7830

int cCheckLock(const char *AppName, const char *ParamFile, const char *ParamEncPass,
               int ParamEncMethod, int HardwareIDMethod)
{
    fprintf(stderr, "clk stand-in: cCheckLock(%s, %s, %d, %d)\n",
            AppName, ParamFile, ParamEncMethod, HardwareIDMethod);
    return CanNotShowActivationWindow;
}

int ShowLockWindow(const char *AppName, const char *ParamFile, const char *ParamEncPass,
                   int ParamEncMethod, const char *OptionalMessage, int HardwareIDMethod)
{
    fprintf(stderr, "clk stand-in: ShowLockWindow(%s, %s, %d, \"%s\", %d)\n",
            AppName, ParamFile, ParamEncMethod, OptionalMessage, HardwareIDMethod);
    return CanNotShowActivationWindow;
}
