/*
 * Stand-in for the sound call of winmm.dll (Class_PlaySound), built into the install folder as
 * libwinmm.so. There is no sound device: PlaySound plays nothing and answers success (TRUE).
 */
int PlaySound(const char *name, int module, int flags)
{
    (void)name; (void)module; (void)flags;
    return 1;
}
