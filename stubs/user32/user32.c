/*
 * Stand-in for Windows' user32.dll under Mono (not the real library).
 * ucListView sends list-view messages through SendMessage / SendMessageA; Mono's Windows Forms
 * has no such window messages, so this library answers them: -1 ("nothing found") to
 * LVM_FINDITEM and 0 to every other message. syveTec.dll.config maps "user32" to it.
 */
#include <stdint.h>

#define LVM_FINDITEM (0x1000 + 83)

static intptr_t answer(uint32_t msg)
{
    return msg == LVM_FINDITEM ? -1 : 0;
}

intptr_t SendMessage(void *hwnd, uint32_t msg, intptr_t wparam, intptr_t lparam)
{
    (void)hwnd; (void)wparam; (void)lparam;
    return answer(msg);
}

intptr_t SendMessageA(void *hwnd, uint32_t msg, intptr_t wparam, intptr_t lparam)
{
    return SendMessage(hwnd, msg, wparam, lparam);
}

intptr_t SendMessageW(void *hwnd, uint32_t msg, intptr_t wparam, intptr_t lparam)
{
    return SendMessage(hwnd, msg, wparam, lparam);
}
