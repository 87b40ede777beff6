/* A plain stand-in for Windows' Notepad (not part of the program): the G-Force models export starts
   "notepad.exe" and kills the process named "notepad" once its file is written. This one only waits
   until it is killed. stubs/start.sh and tests/run.sh build it as stubs/notepad.exe and put stubs/
   on the PATH: gcc -o notepad.exe notepad.c */
#include <unistd.h>

int main(void)
{
    for (;;)
        pause();
}
