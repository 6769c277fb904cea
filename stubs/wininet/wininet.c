/* Stand-in for wininet.dll, the Windows Internet library: InternetGetConnectedState always
   reports no connection, since this machine has none. Built into libwininet.so beside the exe,
   where Mono resolves DllImport "wininet.dll" to it. */
int InternetGetConnectedState(int *description, int reserved)
{
    *description = 0;
    return 0;
}
