/*
 * Stand-in for the licence dongle driver "living1" (LIV_* functions declared in
 * 002_WindowsApplication1/src/MyLiv/living.vb). It answers as the driver does when no
 * dongle is attached: LIV_open finds no device, so the program takes its unregistered
 * path (trial counter, document limits, timed re-checks). It never reports a dongle.
 * Built by stubs/living1/living1.targets into the install folder as libliving1.so.
 */
#define LIV_FIND_DEVICE_FAILED 2
#define LIV_INVALID_PARAMETER 3

/* No dongle is attached at any index. */
int LIV_open(int vendor, int index, int *handle)
{
    (void)vendor; (void)index;
    if (handle) *handle = 0;
    return LIV_FIND_DEVICE_FAILED;
}

/* The calls below need a handle from a successful LIV_open, which never happens. */
int LIV_close(int handle) { (void)handle; return LIV_INVALID_PARAMETER; }
int LIV_passwd(int handle, int flag, const char *passwd) { (void)handle; (void)flag; (void)passwd; return LIV_INVALID_PARAMETER; }
int LIV_read(int handle, int block, unsigned char *buffer) { (void)handle; (void)block; (void)buffer; return LIV_INVALID_PARAMETER; }
int LIV_get_hardware_info(int handle, void *info) { (void)handle; (void)info; return LIV_INVALID_PARAMETER; }
