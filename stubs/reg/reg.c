/* Stand-in for reg.dll (a device reader): ReadPhysicalDrive returns an identifier of this machine
   (its machine-id, else its host name) in place of the disk's serial number, the same on every call.
   Mono marshals the returned string and frees it with free(). */
#include <stdlib.h>
#include <string.h>
#include <stdio.h>
#include <unistd.h>

char *ReadPhysicalDrive(void)
{
    const char *files[] = { "/etc/machine-id", "/var/lib/dbus/machine-id" };
    char id[256] = "";
    for (int i = 0; i < 2 && id[0] == 0; i++) {
        FILE *f = fopen(files[i], "r");
        if (f) {
            if (!fgets(id, sizeof id, f)) id[0] = 0;
            fclose(f);
        }
    }
    if (id[0] == 0) gethostname(id, sizeof id - 1);
    id[strcspn(id, "\r\n")] = 0;
    return strdup(id);
}
