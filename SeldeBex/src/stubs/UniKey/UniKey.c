/* Stand-in for UniKey.DLL, the driver of the USB licence dongle (a device, not rebuilt here).
   No dongle is present on this machine: every call answers "key not found" (non-zero status)
   and writes nothing back, so the program's licence check goes on as it does without a key. */
#define UNIKEY_ERROR_NO_UNIKEY 200

int UniKey(int fcode, int *handle, long long *lp1, long long *lp2,
           int *p1, int *p2, int *p3, int *p4, unsigned char *buffer)
{
    return UNIKEY_ERROR_NO_UNIKEY;
}
