/* Stand-in for kernel32's GetVolumeInformationA, which Mono loads in its place through the dllmap
 * in Quarevex.exe.config. It fills the file system name buffer with the real type of the file
 * system that holds the given root (read from /proc/mounts) and returns 0 when the path does not
 * exist. */
#include <limits.h>
#include <mntent.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

int GetVolumeInformationA(const char *root, char *volumeName, int volumeNameSize, int serial,
                          int maxComponent, int flags, char *fsName, int fsNameSize)
{
    char real[PATH_MAX];
    size_t best = 0;
    struct mntent *m;
    FILE *mounts;
    if (realpath(root, real) == NULL || (mounts = setmntent("/proc/mounts", "r")) == NULL)
        return 0;
    if (volumeNameSize > 0)
        volumeName[0] = '\0';
    fsName[0] = '\0';
    while ((m = getmntent(mounts)) != NULL) {
        size_t n = strlen(m->mnt_dir);
        int under = strncmp(real, m->mnt_dir, n) == 0 && (real[n] == '/' || real[n] == '\0' || n == 1);
        if (under && n >= best) {
            best = n;
            snprintf(fsName, fsNameSize, "%s", m->mnt_type);
        }
    }
    endmntent(mounts);
    return 1;
}
