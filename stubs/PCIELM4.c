/* Stand-in for the PCIELM4 driver (PCIELM4.dll) and its PCIE-LM4 boards: not the real driver.
 * Mono loads it for PCIELM4.dll as libPCIELM4.so. The setting PCIELM4_CARD_IDS (default "1") lists
 * the card ID of each board in board order. On each board the 16 DO bits are wired to the 16 DI
 * bits and AI channel n to AO channel n mod 2. Error codes are those of PCIELM4_DLL.cs. */
#include <math.h>
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>

enum {
    NoErr = 0, DriverNoOpen = 3, ExceedBoardNumber = 5, InvalidChannelNumber = 14,
    InvalidValue = 15, CfgCodeIndexErr = 19, InvalidDataCount = 56
};
#define MODEL_PCIELM4 14032441u
#define MAX_BOARDS 32
#define AI_CHANNELS 8
#define AO_CHANNELS 2
#define MAX_AI_COUNT 1000
#define CODE_MAX 0x7FFFFF

typedef struct {
    uint32_t dwSize, dwModelNo;
    uint8_t CardID, wSingleEnded;
    uint16_t wReserved, wAIChannels, wAOChannels, wDIPorts, wDOPorts, wDIOPorts, wDIOPortWidth,
        wCounterChannels, wMemorySize;
    uint32_t dwReserved[6];
} CARD_INFO;

typedef struct {
    uint8_t card_id;
    uint32_t do_word;
    uint16_t ao_cfg[AO_CHANNELS];
    double ao_dc[AO_CHANNELS];
    float *wave[AO_CHANNELS]; /* running waveform in volts, NULL when stopped */
    double wave_start, wave_rate;
    uint32_t wave_count, wave_cycles;
    int autozero_on[AI_CHANNELS];
    int32_t autozero[AI_CHANNELS];
} BOARD;

static int opened;
static unsigned total;
static BOARD boards[MAX_BOARDS];

static const double ao_min[] = { 0, 0, -5, -10 }, ao_max[] = { 5, 10, 5, 10 };
static const double ai_full_scale[] = { 10, 5, 2.5, 1.25 };

static double now(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return t.tv_sec + t.tv_nsec / 1e9;
}

static uint16_t check(uint16_t board)
{
    if (!opened) return DriverNoOpen;
    return board < total ? NoErr : ExceedBoardNumber;
}

static uint16_t check_ao(uint16_t board, uint16_t ch)
{
    uint16_t err = check(board);
    return err ? err : ch < AO_CHANNELS ? NoErr : InvalidChannelNumber;
}

static void stop_wave(BOARD *b)
{
    for (int ch = 0; ch < AO_CHANNELS; ch++) {
        free(b->wave[ch]);
        b->wave[ch] = NULL;
    }
}

uint16_t PCIELM4_DriverInit(uint16_t *total_boards)
{
    const char *ids = getenv("PCIELM4_CARD_IDS");
    char *end;
    if (!ids) ids = "1";
    for (total = 0; total < MAX_BOARDS; total++) {
        unsigned long id = strtoul(ids, &end, 10);
        if (end == ids) break;
        stop_wave(&boards[total]);
        memset(&boards[total], 0, sizeof(BOARD));
        boards[total].card_id = id;
        ids = *end == ',' ? end + 1 : end;
    }
    opened = 1;
    *total_boards = total;
    return NoErr;
}

uint16_t PCIELM4_DriverClose(void)
{
    if (!opened) return DriverNoOpen;
    for (unsigned b = 0; b < total; b++) stop_wave(&boards[b]);
    opened = 0;
    return NoErr;
}

uint16_t PCIELM4_GetCardInfo(uint16_t board, void *dev_info, CARD_INFO *info, char *model_name)
{
    uint16_t err = check(board);
    if (err) return err;
    memset(info, 0, sizeof *info);
    info->dwSize = sizeof *info;
    info->dwModelNo = MODEL_PCIELM4;
    info->CardID = boards[board].card_id;
    info->wAIChannels = AI_CHANNELS;
    info->wAOChannels = AO_CHANNELS;
    info->wDIPorts = info->wDOPorts = 1;
    strcpy(model_name, "PCIE-LM4");
    return NoErr;
}

uint16_t PCIELM4_WriteDO(uint16_t board, uint32_t value)
{
    uint16_t err = check(board);
    if (!err) boards[board].do_word = value & 0xFFFF;
    return err;
}

uint16_t PCIELM4_ReadDI(uint16_t board, uint32_t *value)
{
    uint16_t err = check(board);
    if (!err) *value = boards[board].do_word;
    return err;
}

uint16_t PCIELM4_ConfigAO(uint16_t board, uint16_t ch, uint16_t mode, uint16_t cfg)
{
    uint16_t err = check_ao(board, ch);
    if (err) return err;
    if (cfg > 3) return CfgCodeIndexErr;
    boards[board].ao_cfg[ch] = cfg;
    return NoErr;
}

/* Volts of a 16-bit code over the channel's range, or NAN when the code is out of range. */
static double code_volts(BOARD *b, uint16_t ch, uint32_t code)
{
    uint16_t cfg = b->ao_cfg[ch];
    return code > 0xFFFF ? NAN : ao_min[cfg] + code / 65535.0 * (ao_max[cfg] - ao_min[cfg]);
}

static int in_range(BOARD *b, uint16_t ch, double v)
{
    return v >= ao_min[b->ao_cfg[ch]] && v <= ao_max[b->ao_cfg[ch]];
}

uint16_t PCIELM4_WriteAOVoltage(uint16_t board, uint16_t ch, float volts)
{
    uint16_t err = check_ao(board, ch);
    if (err) return err;
    if (!in_range(&boards[board], ch, volts)) return InvalidValue;
    boards[board].ao_dc[ch] = volts;
    return NoErr;
}

uint16_t PCIELM4_WriteAOVoltageH(uint16_t board, uint16_t ch, uint32_t code)
{
    uint16_t err = check_ao(board, ch);
    return err ? err : PCIELM4_WriteAOVoltage(board, ch, code_volts(&boards[board], ch, code));
}

/* Holds both channels' points, in volts or (codes != NULL) as 16-bit codes. */
static uint16_t start_wave(uint16_t board, float rate, uint32_t count, uint32_t cycles,
                           const float *volts[], const uint32_t *codes[])
{
    uint16_t err = check(board);
    if (err) return err;
    if (count == 0) return InvalidDataCount;
    if (!(rate > 0)) return InvalidValue;
    BOARD *b = &boards[board];
    float *wave[AO_CHANNELS];
    for (int ch = 0; ch < AO_CHANNELS; ch++) {
        wave[ch] = malloc(count * sizeof(float));
        for (uint32_t i = 0; i < count; i++) {
            wave[ch][i] = codes ? code_volts(b, ch, codes[ch][i]) : volts[ch][i];
            if (!in_range(b, ch, wave[ch][i])) err = InvalidValue;
        }
    }
    if (err) {
        free(wave[0]);
        free(wave[1]);
        return err;
    }
    stop_wave(b);
    memcpy(b->wave, wave, sizeof wave);
    b->wave_start = now();
    b->wave_rate = rate;
    b->wave_count = count;
    b->wave_cycles = cycles;
    return NoErr;
}

uint16_t PCIELM4_StartAOVoltageALL(uint16_t board, float rate, uint32_t count, uint32_t cycles,
                                   const float *ch0, const float *ch1)
{
    const float *volts[] = { ch0, ch1 };
    return start_wave(board, rate, count, cycles, volts, NULL);
}

uint16_t PCIELM4_StartAOVoltageALLH(uint16_t board, float rate, uint32_t count, uint32_t cycles,
                                    const uint32_t *ch0, const uint32_t *ch1)
{
    const uint32_t *codes[] = { ch0, ch1 };
    return start_wave(board, rate, count, cycles, NULL, codes);
}

uint16_t PCIELM4_StopAOALL(uint16_t board)
{
    uint16_t err = check(board);
    if (!err) stop_wave(&boards[board]);
    return err;
}

/* The AO channel's output at time t: the running waveform, else its DC level. After the given
 * cycles the waveform holds its last point. */
static double ao_output(BOARD *b, int ch, double t)
{
    if (!b->wave[ch]) return b->ao_dc[ch];
    uint64_t n = (uint64_t)((t - b->wave_start) * b->wave_rate);
    uint64_t end = (uint64_t)b->wave_count * b->wave_cycles;
    if (b->wave_cycles && n >= end) n = end - 1;
    return b->wave[ch][n % b->wave_count];
}

uint16_t PCIELM4_ConfigAIAutoZero(uint16_t board, uint16_t ch, uint16_t enable)
{
    uint16_t err = check(board);
    if (err) return err;
    if (ch >= AI_CHANNELS) return InvalidChannelNumber;
    boards[board].autozero_on[ch] = enable != 0;
    return NoErr;
}

uint16_t PCIELM4_SaveAIAutoZeroVal(uint16_t board, uint16_t ch, uint32_t rate, uint32_t code)
{
    uint16_t err = check(board);
    if (err) return err;
    if (ch >= AI_CHANNELS) return InvalidChannelNumber;
    boards[board].autozero[ch] = code > CODE_MAX ? (int32_t)code - 0x1000000 : (int32_t)code;
    return NoErr;
}

uint16_t PCIELM4_ConfigAI(uint16_t board, uint16_t fifo_kb, uint32_t buffer_kb, uint16_t card_type,
                          uint16_t settling, uint32_t mode)
{
    return check(board);
}

static int32_t saturate(double code)
{
    return code > CODE_MAX ? CODE_MAX : code < -CODE_MAX - 1 ? -CODE_MAX - 1 : (int32_t)lround(code);
}

/* Takes count samples of the channel at the rate as signed codes over the config code's range
 * (load-cell channels 0 to 3: code 0 is +/-227 mV), less the auto-zero value when enabled. */
static uint16_t poll(uint16_t board, uint16_t ch, uint16_t cfg, uint32_t rate, uint32_t count,
                     int32_t *codes, double *full_scale)
{
    uint16_t err = check(board);
    if (err) return err;
    if (ch >= AI_CHANNELS) return InvalidChannelNumber;
    if (cfg > 3) return CfgCodeIndexErr;
    if (count == 0 || count > MAX_AI_COUNT) return InvalidDataCount;
    if (rate == 0) return InvalidValue;
    BOARD *b = &boards[board];
    double start = now();
    *full_scale = ch < 4 && cfg == 0 ? 0.227 : ai_full_scale[cfg];
    for (uint32_t i = 0; i < count; i++) {
        codes[i] = saturate(ao_output(b, ch % 2, start + (double)i / rate) / *full_scale * CODE_MAX);
        if (b->autozero_on[ch]) codes[i] = saturate((double)codes[i] - b->autozero[ch]);
    }
    return NoErr;
}

uint16_t PCIELM4_PollingAI(uint16_t board, uint16_t ch, uint16_t cfg, uint32_t rate, uint32_t count,
                           double *volts)
{
    int32_t codes[MAX_AI_COUNT];
    double full_scale;
    uint16_t err = poll(board, ch, cfg, rate, count, codes, &full_scale);
    for (uint32_t i = 0; !err && i < count; i++) volts[i] = codes[i] * full_scale / CODE_MAX;
    return err;
}

uint16_t PCIELM4_PollingAIH(uint16_t board, uint16_t ch, uint16_t cfg, uint32_t rate, uint32_t count,
                            uint32_t *values)
{
    int32_t codes[MAX_AI_COUNT];
    double full_scale;
    uint16_t err = poll(board, ch, cfg, rate, count, codes, &full_scale);
    for (uint32_t i = 0; !err && i < count; i++) values[i] = (uint32_t)codes[i] & 0xFFFFFF;
    return err;
}
