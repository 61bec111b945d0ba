/* Stand-in for EasySet_Utilities.dll, which counts and names the attached USB units of a driver
 * class. The units are read from a device list file named by the environment variable
 * EASYSET_USB_DEVICES: one unit a line, "<driver class GUID> <device ID>". No file means no
 * unit is attached. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* Copies the device ID of unit index (counted from 0) of the class into id; 0 when not found. */
static int find_unit(const char *guid, int index, char *id, size_t size)
{
    const char *list = getenv("EASYSET_USB_DEVICES");
    char line[1024], *class_id, *device_id;
    FILE *f = list ? fopen(list, "r") : NULL;
    int found = 0;
    if (!f)
        return 0;
    while (fgets(line, sizeof line, f)) {
        class_id = strtok(line, " \t\r\n");
        device_id = strtok(NULL, " \t\r\n");
        if (class_id && device_id && guid && strcasecmp(class_id, guid) == 0 && index-- == 0) {
            snprintf(id, size, "%s", device_id);
            found = 1;
            break;
        }
    }
    fclose(f);
    return found;
}

int PBUTIL_NumberofDevices(const char *DriverClassGuid)
{
    char id[1024];
    int count = 0;
    while (find_unit(DriverClassGuid, count, id, sizeof id))
        count++;
    return count;
}

/* Returns the length of the device ID; with a buffer, copies up to ibuffSize characters of it. */
int PBUTIL_GetDeviceID(const char *DriverClassGuid, int index, int ibuffSize, char *DeviceID)
{
    char id[1024];
    int n;
    if (!find_unit(DriverClassGuid, index, id, sizeof id))
        return 0;
    n = (int)strlen(id);
    if (DeviceID && ibuffSize > 0)
        memcpy(DeviceID, id, (size_t)(n < ibuffSize ? n : ibuffSize));
    return n;
}
