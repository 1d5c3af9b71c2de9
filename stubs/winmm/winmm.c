/* Stand-in for winmm.dll, the Windows multimedia timer DLL, which Mono loads as libwinmm.so.
 * STM2.New asks for 1 ms timer resolution; Linux timers need no such request, so the call
 * only answers TIMERR_NOERROR. */
int timeBeginPeriod(int uPeriod)
{
    (void)uPeriod;
    return 0;
}
