/* Stand-in for Windows' Kernel32.DLL, which Linux does not have: only the
   SetThreadExecutionState call that Form1 declares. There is no power manager
   to tell, so it keeps the state that it is given and returns the one before.
   Built into a shared library and loaded with LD_PRELOAD (see README.md). */
static unsigned int execution_state;

unsigned int SetThreadExecutionState(unsigned int state)
{
    unsigned int previous = execution_state;
    execution_state = state;
    return previous;
}
