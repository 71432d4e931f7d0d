/*
 * Replacement for the three kernel32 functions Space Checker declares (a Windows DLL that cannot
 * be had here), answering from the mount table and statvfs. Mono loads it as libkernel32.so
 * beside the program. The signatures follow the program's Declare lines: the pointers Windows
 * takes for the serial number, component length and flags come as plain ints and are ignored;
 * the results are 64-bit.
 */
#include <limits.h>
#include <mntent.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <dirent.h>
#include <sys/statvfs.h>

#define DRIVE_NO_ROOT_DIR 1
#define DRIVE_FIXED 3
#define DRIVE_CDROM 5

/* Finds the mount whose mount point is root; fills the device and the file-system type. */
static int find_mount(const char *root, char *device, char *type)
{
    FILE *mounts = setmntent("/proc/self/mounts", "r");
    struct mntent *entry;
    int found = 0;
    if (mounts == NULL || root == NULL)
        return 0;
    while ((entry = getmntent(mounts)) != NULL) {
        if (strcmp(entry->mnt_dir, root) == 0) {
            snprintf(device, PATH_MAX, "%s", entry->mnt_fsname);
            snprintf(type, PATH_MAX, "%s", entry->mnt_type);
            found = 1;
        }
    }
    endmntent(mounts);
    return found;
}

int GetDriveTypeA(const char *root)
{
    char device[PATH_MAX], type[PATH_MAX];
    if (!find_mount(root, device, type))
        return DRIVE_NO_ROOT_DIR;
    if (strcmp(type, "iso9660") == 0 || strcmp(type, "udf") == 0)
        return DRIVE_CDROM;
    return DRIVE_FIXED;
}

/* The label is the name of the /dev/disk/by-label link that leads to the mount's device. */
static void find_label(const char *device, char *label, int size)
{
    char real_device[PATH_MAX], link[PATH_MAX], target[PATH_MAX];
    DIR *labels = opendir("/dev/disk/by-label");
    struct dirent *entry;
    label[0] = '\0';
    if (labels == NULL || realpath(device, real_device) == NULL) {
        if (labels != NULL)
            closedir(labels);
        return;
    }
    while ((entry = readdir(labels)) != NULL) {
        snprintf(link, sizeof link, "/dev/disk/by-label/%s", entry->d_name);
        if (entry->d_name[0] != '.' && realpath(link, target) != NULL && strcmp(target, real_device) == 0) {
            snprintf(label, size, "%s", entry->d_name);
            break;
        }
    }
    closedir(labels);
}

int64_t GetVolumeInformationA(const char *root, char *volume_name, int volume_name_size,
                              int serial_number, int maximum_component_length, int file_system_flags,
                              char *file_system_name, int file_system_name_size)
{
    char device[PATH_MAX], type[PATH_MAX];
    if (!find_mount(root, device, type))
        return 0;
    if (volume_name != NULL && volume_name_size > 0)
        find_label(device, volume_name, volume_name_size);
    if (file_system_name != NULL && file_system_name_size > 0)
        snprintf(file_system_name, file_system_name_size, "%s", type);
    return 1;
}

int64_t GetDiskFreeSpaceExA(const char *root, int64_t *free_to_caller, int64_t *total_bytes,
                            int64_t *total_free_bytes)
{
    struct statvfs stats;
    if (root == NULL || statvfs(root, &stats) != 0)
        return 0;
    *free_to_caller = (int64_t)stats.f_bavail * stats.f_frsize;
    *total_bytes = (int64_t)stats.f_blocks * stats.f_frsize;
    *total_free_bytes = (int64_t)stats.f_bfree * stats.f_frsize;
    return 1;
}
