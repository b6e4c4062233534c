/* Part of the stand-in for the Windows capture DLL avicap32.dll and for user32 (see avicap32.c):
 * the capture devices it pretends to have. They come from the environment variable STUB_CAMERAS,
 * device names separated by ';'. Unset means one device, "Stand-in camera"; empty means none. */
#include <stdlib.h>
#include <string.h>

/* Copies device `index`'s name into `name` (at most `size` bytes with the closing zero) and
 * returns 1, or returns 0 where there is no such device. */
static int camera_name(int index, char *name, int size)
{
    const char *list = getenv("STUB_CAMERAS");
    size_t length;

    if (list == NULL)
        list = "Stand-in camera";
    if (index < 0 || *list == '\0')
        return 0;
    for (; index > 0; index--) {
        list = strchr(list, ';');
        if (list == NULL)
            return 0;
        list++;
    }
    length = strcspn(list, ";");
    if (name != NULL && size > 0) {
        if (length > (size_t)size - 1)
            length = size - 1;
        memcpy(name, list, length);
        name[length] = '\0';
    }
    return 1;
}
