/* Stand-in for HTML Help (hhctrl.ocx), a Windows program that is not to be had here.
 * HtmlHelpA opens no window: it writes the request to standard error and returns 0,
 * the handle of no window. Built as libhhctrl.ocx.so beside the program. */
#include <stdint.h>
#include <stdio.h>

#define HH_DISPLAY_TOPIC 0x0

int HtmlHelpA(int hwndCaller, const char *pszFile, unsigned int uCommand, intptr_t dwData)
{
    if (uCommand == HH_DISPLAY_TOPIC)
        fprintf(stderr, "HtmlHelp: file %s, command %u, topic %s\n", pszFile, uCommand, (const char *)dwData);
    else
        fprintf(stderr, "HtmlHelp: file %s, command %u, context %d\n", pszFile, uCommand, (int)dwData);
    return 0;
}
