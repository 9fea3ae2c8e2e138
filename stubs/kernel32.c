/* Stand-in for Windows' kernel32.dll: only SetComputerNameExA, to which the program's
   SetComputerNameEx binds. It accepts a host name of 1 to 63 letters, digits and hyphens and says
   on standard error what it would set; it changes nothing on the machine. */
#include <ctype.h>
#include <errno.h>
#include <stdio.h>
#include <string.h>

int SetComputerNameExA(int nameType, const char *name)
{
    size_t length = name == NULL ? 0 : strlen(name);

    for (size_t i = 0; i < length; i++)
        if (!isalnum((unsigned char)name[i]) && name[i] != '-')
            length = 0;
    if (length < 1 || length > 63) {
        errno = 87; /* ERROR_INVALID_PARAMETER */
        return 0;
    }
    fprintf(stderr, "SetComputerNameEx type=%d name=%s\n", nameType, name);
    return 1;
}
