/* Plain stand-in for the Windows shell's recycle bin, built into libshell32.so beside the exe so
 * that Mono can load it: there is no recycle bin here to empty, and it returns 0 (S_OK). */
int SHEmptyRecycleBinA(int hwnd, const char *root_path, int flags)
{
    (void)hwnd;
    (void)root_path;
    (void)flags;
    return 0;
}
