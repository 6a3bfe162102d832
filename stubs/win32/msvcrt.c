/* Stand-in for msvcrt's _controlfp (floating-point control word), for running the CW programs under Mono on
 * Linux: it keeps the word the callers set and returns it; the real FPU is left alone. */
static unsigned int control_word = 0x9001F;

unsigned int _controlfp(unsigned int value, unsigned int mask)
{
    control_word = (control_word & ~mask) | (value & mask);
    return control_word;
}
