/* Stand-in for inpout32.dll, the parallel port driver that the program calls as Inp32/Out32.
   There is no parallel port here: a register file keeps one byte per port address.
   Out32 stores the byte and prints "address <- value"; Inp32 returns what is stored.
   Build: gcc -shared -fPIC -o libinpout32.so inpout32.c */
#include <stdio.h>

static unsigned char registers[65536];

int Inp32(int address)
{
    return registers[address & 0xFFFF];
}

void Out32(int address, int value)
{
    registers[address & 0xFFFF] = value;
    printf("%04X <- %02X\n", address & 0xFFFF, value & 0xFF);
    fflush(stdout);
}
