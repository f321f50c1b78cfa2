/* Stand-in for the UniDAQ driver (UniDAQ.dll) and its PISO-DA4/8/16U cards: not the real driver.
 * Mono loads it for UniDAQ.dll as libUniDAQ.so. The setting UNIDAQ_CARD_IDS (default "2,1") lists
 * the card ID of each board in board order. Each board has one DO and one DI port, port 0, with
 * its TTL DO wired to its DI. Every function returns 0, or a non-zero error code. */
#include <stdint.h>
#include <stdlib.h>

#define MODEL_PISO_DA4U 0x800500u
#define MAX_BOARDS 32
#define PORTS 1

enum { NO_ERR, ERR_DRIVER_NO_OPEN, ERR_EXCEED_BOARD, ERR_INVALID_PORT, ERR_FIND_CARD_ID };

static int opened;
static unsigned total;
static unsigned long card_id[MAX_BOARDS];
static uint32_t wired[MAX_BOARDS][PORTS];

static uint16_t check(uint16_t board, uint16_t port)
{
    if (!opened) return ERR_DRIVER_NO_OPEN;
    if (board >= total) return ERR_EXCEED_BOARD;
    if (port >= PORTS) return ERR_INVALID_PORT;
    return NO_ERR;
}

uint16_t Ixud_DriverInit(uint16_t *total_boards)
{
    const char *ids = getenv("UNIDAQ_CARD_IDS");
    char *end;
    if (!ids) ids = "2,1";
    for (total = 0; total < MAX_BOARDS; total++) {
        card_id[total] = strtoul(ids, &end, 10);
        if (end == ids) break;
        for (int p = 0; p < PORTS; p++) wired[total][p] = 0;
        ids = *end == ',' ? end + 1 : end;
    }
    opened = 1;
    *total_boards = total;
    return NO_ERR;
}

uint16_t Ixud_DriverClose(void)
{
    if (!opened) return ERR_DRIVER_NO_OPEN;
    opened = 0;
    return NO_ERR;
}

uint16_t Ixud_GetBoardNoByCardID(uint16_t *board, uint32_t model, uint16_t id)
{
    if (!opened) return ERR_DRIVER_NO_OPEN;
    for (unsigned b = 0; b < total; b++)
        if (model == MODEL_PISO_DA4U && card_id[b] == id) {
            *board = b;
            return NO_ERR;
        }
    return ERR_FIND_CARD_ID;
}

uint16_t Ixud_WriteDO(uint16_t board, uint16_t port, uint32_t value)
{
    uint16_t err = check(board, port);
    if (!err) wired[board][port] = value;
    return err;
}

uint16_t Ixud_ReadDI(uint16_t board, uint16_t port, uint32_t *value)
{
    uint16_t err = check(board, port);
    if (!err) *value = wired[board][port];
    return err;
}
