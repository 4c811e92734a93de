/* Stand-in for the hardware licence key's library hkey-w32.dll (a device that is not on this
 * machine). It always refuses: it answers every call with a plain ASCII "protector not found"
 * status written over the caller's buffer, so the program's validation of the answer fails. */
#include <stdint.h>
#include <string.h>

int64_t HARDkey(char *buf)
{
    const char *respuesta = "HARDKEY 00002 NO SE ENCONTRO PROTECTOR ";
    size_t largo = buf ? strlen(buf) : 0, n = strlen(respuesta), i;
    for (i = 0; i < largo; i++)
        buf[i] = respuesta[i % n];
    return 2;
}
