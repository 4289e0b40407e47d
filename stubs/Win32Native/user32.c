/* Stand-in for the two user32 calls that the program's key handlers make (GetKeyboardState, ToAscii) to turn
 * a key code into its character. Why a native library: they are Declare/DllImport declarations of
 * "User32.dll" in the program's own forms; Mono looks for libUser32.so beside the calling assembly, so the
 * simplest thing that works is this C file built with gcc into libUser32.so (no dllmap config, no code change).
 * There is no Windows keyboard state here: GetKeyboardState gives all keys up, and ToAscii maps the virtual
 * key codes of letters, digits, the number pad and the space bar as an unshifted US keyboard does. */
#include <string.h>

int GetKeyboardState(unsigned char *state) {
    if (!state) return 0;
    memset(state, 0, 256);
    return 1;
}

int ToAscii(int vk, int scan, const unsigned char *state, unsigned char *out, int flags) {
    int shift = state && ((state[0x10] & 0x80) != 0);
    int caps = state && ((state[0x14] & 1) != 0);
    int c;
    if (vk >= 'A' && vk <= 'Z') c = (shift != caps) ? vk : vk + 32;
    else if (vk >= '0' && vk <= '9' && !shift) c = vk;
    else if (vk >= 0x60 && vk <= 0x69) c = '0' + vk - 0x60;
    else if (vk == 0x20) c = ' ';
    else return 0;
    if (!out) return 0;
    out[0] = (unsigned char)c;
    return 1;
}
