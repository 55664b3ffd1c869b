/* Stands in for the two Windows DLL functions the program calls: kernel32's GetVolumeInformation
   and wininet's InternetGetConnectedState. Built by the program's build; the exe's config maps
   just these two functions here with Mono dllmap entries. */
#include <ifaddrs.h>
#include <net/if.h>
#include <sys/statvfs.h>

/* Only the serial comes back: that of the root file system, whatever root is asked. */
int GetVolumeInformation(const char *root, char *name, int nameSize, int *serial,
                         int *maxLength, int *flags, char *fsName, int fsNameSize)
{
    struct statvfs s;
    if (statvfs("/", &s) != 0)
        return 0;
    *serial = (int)s.f_fsid;
    return 1;
}

/* "LAN" (flags 18) when a network interface other than loopback is up. */
int InternetGetConnectedState(int *description, int reserved)
{
    struct ifaddrs *all, *i;
    int up = 0;
    if (getifaddrs(&all) != 0)
        return 0;
    for (i = all; i; i = i->ifa_next)
        if ((i->ifa_flags & IFF_UP) && !(i->ifa_flags & IFF_LOOPBACK))
            up = 1;
    freeifaddrs(all);
    *description = up ? 18 : 0;
    return up;
}
