/*
 * Stand-in for the native CAN engine library VxCAN.dll and the boards behind it, which these
 * machines lack. It is not the real engine: it keeps its boards and ports in memory and passes
 * frames between its own open ports as if they were on one bus. Build it into libVxCAN.so;
 * Mono resolves the wrapper's "VxCAN.dll" to that name on LD_LIBRARY_PATH.
 *
 * Boards come from VXCAN_MODULES when the engine is activated: a comma-separated list of
 * code:moduleID:ports (numbers as strtoul reads them with base 0). Unset: one two-port board,
 * code 2002, module ID 0. Set but empty: no boards. At most 50 ports.
 *
 * Every call returns 0 on success, else one of these codes:
 *   1  the engine is not active
 *   2  no such port
 *   3  the port is not open
 *   4  baud rate code not 0 to 8
 *   5  mode not 0 (11-bit ID) or 1 (29-bit ID)
 *   6  data length over 8
 *   7  ID does not fit the mode
 *   8  no frame waiting
 */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>

#define ERR_INACTIVE 1
#define ERR_PORT 2
#define ERR_NOT_OPEN 3
#define ERR_BAUD 4
#define ERR_MODE 5
#define ERR_LEN 6
#define ERR_ID 7
#define ERR_EMPTY 8

#define MAX_PORTS 50
#define QUEUE_SIZE 256

typedef struct {
    uint32_t id;
    uint8_t mode, rtr, len, data[8];
    uint64_t stamp;
} Frame;

typedef struct {
    uint32_t module_name, module_id;
    uint8_t local_port, open, baud;
    uint32_t code, mask;
    Frame queue[QUEUE_SIZE];
    int head, count;
} Port;

static Port ports[MAX_PORTS];
static int total_ports, active, shown;
static uint64_t start_time;

static uint64_t now_100ns(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return (uint64_t)t.tv_sec * 10000000u + (uint64_t)t.tv_nsec / 100u;
}

static void close_all(void)
{
    for (int i = 0; i < total_ports; i++) {
        ports[i].open = 0;
        ports[i].count = 0;
    }
}

static void load_boards(void)
{
    const char *list = getenv("VXCAN_MODULES");
    char *p, *end;
    total_ports = 0;
    if (list == NULL)
        list = "2002:0:2";
    for (p = (char *)list; *p != '\0'; p = *end == ',' ? end + 1 : end) {
        uint32_t code = strtoul(p, &end, 0), id = 0, n = 0;
        if (*end == ':')
            id = strtoul(end + 1, &end, 0);
        if (*end == ':')
            n = strtoul(end + 1, &end, 0);
        while (*end != '\0' && *end != ',')
            end++;
        for (uint32_t local = 1; local <= n && total_ports < MAX_PORTS; local++) {
            Port *port = &ports[total_ports++];
            memset(port, 0, sizeof *port);
            port->module_name = code;
            port->module_id = id;
            port->local_port = (uint8_t)local;
        }
    }
}

static uint32_t open_port(uint8_t n, Port **port)
{
    if (!active)
        return ERR_INACTIVE;
    if (n >= total_ports)
        return ERR_PORT;
    *port = &ports[n];
    return (*port)->open ? 0 : ERR_NOT_OPEN;
}

uint32_t VxCAN_ActiveEngine(void)
{
    close_all();
    load_boards();
    active = 1;
    start_time = now_100ns();
    fprintf(stderr, "engine active, %d ports\n", total_ports);
    return 0;
}

uint32_t VxCAN_CloseEngine(void)
{
    close_all();
    active = 0;
    fprintf(stderr, "engine closed\n");
    return 0;
}

uint32_t VxCAN_ShowEngine(void)
{
    shown = 1;
    fprintf(stderr, "engine window shown\n");
    return 0;
}

uint32_t VxCAN_HideEngine(void)
{
    shown = 0;
    fprintf(stderr, "engine window hidden\n");
    return 0;
}

uint32_t VxCAN_ResetEngine(void)
{
    if (!active)
        return ERR_INACTIVE;
    close_all();
    fprintf(stderr, "engine reset, %d ports closed\n", total_ports);
    return 0;
}

uint32_t VxCAN_TotalCANPort(uint8_t *total, uint32_t *names, uint32_t *ids, uint8_t *locals)
{
    *total = 0;
    if (!active)
        return ERR_INACTIVE;
    for (int i = 0; i < total_ports; i++) {
        names[i] = ports[i].module_name;
        ids[i] = ports[i].module_id;
        locals[i] = ports[i].local_port;
    }
    *total = (uint8_t)total_ports;
    return 0;
}

uint32_t VxCAN_OpenCANEx(uint8_t n, uint8_t baud, uint32_t code, uint32_t mask)
{
    if (!active)
        return ERR_INACTIVE;
    if (n >= total_ports)
        return ERR_PORT;
    if (baud > 8)
        return ERR_BAUD;
    ports[n].open = 1;
    ports[n].baud = baud;
    ports[n].code = code;
    ports[n].mask = mask;
    ports[n].count = 0;
    return 0;
}

uint32_t VxCAN_OpenCAN(uint8_t n, uint8_t baud)
{
    return VxCAN_OpenCANEx(n, baud, 0, 0xFFFFFFFFu);
}

uint32_t VxCAN_CloseCAN(uint8_t n)
{
    Port *port;
    uint32_t err = open_port(n, &port);
    if (err == 0)
        port->open = 0;
    return err;
}

uint32_t VxCAN_Send(uint8_t n, uint32_t id, uint8_t mode, uint8_t rtr, uint8_t len, uint8_t *data)
{
    Port *from;
    uint32_t err = open_port(n, &from);
    if (err != 0)
        return err;
    if (mode > 1)
        return ERR_MODE;
    if (len > 8)
        return ERR_LEN;
    if (id > (mode == 0 ? 0x7FFu : 0x1FFFFFFFu))
        return ERR_ID;
    Frame frame = { id, mode, rtr != 0, len, { 0 }, now_100ns() - start_time };
    if (!frame.rtr)
        memcpy(frame.data, data, len);
    for (int i = 0; i < total_ports; i++) {
        Port *to = &ports[i];
        if (to == from || !to->open || to->baud != from->baud || ((id ^ to->code) & ~to->mask) != 0
            || to->count == QUEUE_SIZE)
            continue;
        to->queue[(to->head + to->count++) % QUEUE_SIZE] = frame;
    }
    return 0;
}

uint32_t VxCAN_Receive(uint8_t n, uint32_t *id, uint8_t *mode, uint8_t *rtr, uint8_t *len,
                       uint8_t *data, uint64_t *stamp)
{
    Port *port;
    uint32_t err = open_port(n, &port);
    if (err != 0)
        return err;
    if (port->count == 0)
        return ERR_EMPTY;
    Frame *frame = &port->queue[port->head];
    port->head = (port->head + 1) % QUEUE_SIZE;
    port->count--;
    *id = frame->id;
    *mode = frame->mode;
    *rtr = frame->rtr;
    *len = frame->len;
    memcpy(data, frame->data, 8);
    *stamp = frame->stamp;
    return 0;
}

uint32_t VxCAN_RxMsgCount(uint8_t n, uint16_t *count)
{
    Port *port;
    uint32_t err = open_port(n, &port);
    *count = err == 0 ? (uint16_t)port->count : 0;
    return err;
}

uint32_t VxCAN_ResetCAN(uint8_t n)
{
    Port *port;
    uint32_t err = open_port(n, &port);
    if (err == 0)
        port->count = 0;
    return err;
}

uint32_t VxCAN_CANStatus(uint8_t n)
{
    Port *port;
    return open_port(n, &port);
}

uint32_t VxCAN_ClearRxBuffer(uint8_t n)
{
    return VxCAN_ResetCAN(n);
}

uint32_t VxCAN_ClearTxBuffer(uint8_t n)
{
    Port *port;
    return open_port(n, &port);
}
