/* Stand-in for Windows' IP Helper library (iphlpapi.dll), which these machines lack.
 * It holds only SendARP, as F_main declares it, and answers from this machine's own
 * neighbour (ARP) table, /proc/net/arp. Built as libiphlpapi.so beside PingPong.exe,
 * where Mono finds it for Lib "iphlpapi.dll". */
#include <stdio.h>
#include <arpa/inet.h>

#define ERROR_BAD_NET_NAME 67

int SendARP(unsigned int DestIP, unsigned int SrcIP, unsigned char *pMacAddr, unsigned int *PhyAddrLen)
{
    char line[256], ip[64], hw[64];
    unsigned int type, flags, mac[6];
    int result = ERROR_BAD_NET_NAME;
    FILE *arp = fopen("/proc/net/arp", "r");

    if (arp == NULL)
        return result;
    while (result != 0 && fgets(line, sizeof line, arp) != NULL) {
        /* IP address, HW type, Flags, HW address; flag 0x2 marks a completed entry. */
        if (sscanf(line, "%63s %x %x %63s", ip, &type, &flags, hw) == 4 && (flags & 0x2)
            && inet_addr(ip) == DestIP
            && sscanf(hw, "%x:%x:%x:%x:%x:%x", &mac[0], &mac[1], &mac[2], &mac[3], &mac[4], &mac[5]) == 6) {
            for (int i = 0; i < 6; i++)
                pMacAddr[i] = (unsigned char)mac[i];
            *PhyAddrLen = 6;
            result = 0;
        }
    }
    fclose(arp);
    return result;
}
