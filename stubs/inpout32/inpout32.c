/* Stand-in for the inpout32 parallel port driver, a Windows device library that cannot be had
   here. It exports Out32 alone and, instead of writing to the port, prints each write as one
   line "<port> <value>" in decimal on stdout. */
#include <stdio.h>

void Out32(int port, int value)
{
    printf("%d %d\n", port, value);
    fflush(stdout);
}
