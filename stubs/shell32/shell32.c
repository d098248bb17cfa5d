/* Stand-in for the Windows shell's shell32.dll, built beside the program as libshell32.so.
 * Only SHChangeNotify, which ModRegister calls after writing a file association: it tells the
 * Windows desktop shell to reload its associations. No such shell runs here, so there is
 * nothing to tell; the call returns as the real one does, without a result. */
void SHChangeNotify(int wEventId, int uFlags, int dwItem1, int dwItem2)
{
    (void)wEventId; (void)uFlags; (void)dwItem1; (void)dwItem2;
}
