/* Plain stand-in of the system's user32 library for Mono: the host stand-in already places a
   panel's window in its project manager pane, so SetParent has nothing left to do. It answers
   0, the value the system gives when there was no previous parent. */
int SetParent(int child, int parent)
{
    (void)child;
    (void)parent;
    return 0;
}
