/* Stand-in for Windows' kernel32, which can't be had here: only GetVolumeInformationA, called by
   ModuleRegister.GetHardDiskID. It gives the serial of the file system that holds the root it is
   asked about (a drive root such as "C:\" stands for "/"), taken from statvfs's file-system id,
   so the serial is this machine's own. The other out-parameters are left as they are. Built into
   libkernel32.so beside the program. */
#include <stdint.h>
#include <string.h>
#include <sys/statvfs.h>

int GetVolumeInformationA(const char *root, char *volumeName, int volumeNameSize,
                          uint32_t *serial, uint32_t *maxComponentLength, uint32_t *flags,
                          char *fileSystemName, int fileSystemNameSize)
{
    struct statvfs fs;
    const char *path = root;
    if (root == NULL || (strlen(root) >= 2 && root[1] == ':'))
        path = "/";
    if (statvfs(path, &fs) != 0)
        return 0;
    if (serial != NULL)
        *serial = (uint32_t)(fs.f_fsid ^ (fs.f_fsid >> 32));
    return 1;
}
