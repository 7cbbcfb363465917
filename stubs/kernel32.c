/* Stand-in for the three kernel32 calls that QwikSecure declares (Sleep, GetDriveTypeA,
 * GetVolumeInformationA), built with cc into libkernel32.so beside the exe, where Mono finds
 * Lib "kernel32". A drive such as "C:\" is the folder "C:" in the current folder. */
#include <string.h>
#include <sys/stat.h>
#include <sys/statvfs.h>
#include <unistd.h>

/* "C:\" becomes "C:", the folder that stands for the drive. */
static void drive_folder(const char *root, char *folder, size_t size)
{
    size_t n = strlen(root);
    if (n >= size)
        n = size - 1;
    memcpy(folder, root, n);
    folder[n] = '\0';
    while (n > 0 && (folder[n - 1] == '\\' || folder[n - 1] == '/'))
        folder[--n] = '\0';
}

void Sleep(unsigned int milliseconds)
{
    usleep(milliseconds * 1000u);
}

/* 3 (fixed) where the drive's folder exists, else 1 (no root). */
unsigned int GetDriveTypeA(const char *root)
{
    char folder[4096];
    struct stat st;
    if (root == NULL)
        return 1;
    drive_folder(root, folder, sizeof folder);
    return stat(folder, &st) == 0 && S_ISDIR(st.st_mode) ? 3 : 1;
}

/* The serial is the id of the file system that holds the drive's folder. The string buffers
 * are left as they are. */
int GetVolumeInformationA(const char *root, char *volume_name, unsigned int volume_name_size,
                          unsigned int *serial, unsigned int *max_component, unsigned int *flags,
                          char *file_system_name, unsigned int file_system_name_size)
{
    char folder[4096];
    struct statvfs vfs;
    (void)volume_name; (void)volume_name_size; (void)file_system_name; (void)file_system_name_size;
    if (root == NULL)
        return 0;
    drive_folder(root, folder, sizeof folder);
    if (statvfs(folder, &vfs) != 0)
        return 0;
    if (serial)
        *serial = (unsigned int)vfs.f_fsid;
    if (max_component)
        *max_component = (unsigned int)vfs.f_namemax;
    if (flags)
        *flags = 0;
    return 1;
}
