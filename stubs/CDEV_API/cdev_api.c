/*
 * Stand-in for CDEV_API.dll, the driver of the ARINC 429 board, which can't be had here.
 * It is not the maker's driver: it holds only the nine calls that this project makes, written
 * from their callers (api.vb and ceix30_example.cs), and no board. Each board it holds wraps
 * transmit channel n to receive channel n internally; time tags are microseconds since load.
 * Boards 0 to N-1 are held, N from the environment variable CDEV_API_BOARDS (1 where unset).
 */
#include <stdint.h>
#include <stdlib.h>
#include <time.h>

#define ARS_NODATA 0
#define ARS_NORMAL 1
#define ARS_GOTDATA 4
#define ARS_INVBOARD 1005
#define ARS_BRDNOTLOAD 1008
#define ARS_INVARG 1019
#define ARU_RECV_MODE 5
#define ARU_BUFFERED 0
#define AR_TIMETAG_INT_USEC_64BIT 1

#define CHANNELS 16
#define QUEUE_SIZE 1024

typedef struct { int64_t timeTagFormat, timeTag, referenceTimeTag; } AR_TIMETAG_TYPE;
typedef struct { int32_t data; int64_t tag; } word_t;
typedef struct { word_t word; int fresh; } latest_t;
typedef struct { int channel; int64_t rate, start, next; int32_t data; int active; } msg_t;

typedef struct {
    int64_t loaded_at;
    int running;
    int mode[CHANNELS];
    word_t queue[CHANNELS][QUEUE_SIZE];
    int head[CHANNELS], count[CHANNELS];
    latest_t latest[CHANNELS][256];
    msg_t *msgs;
    int nmsgs;
} board_t;

static board_t *boards[32768];

static int64_t now_us(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return (int64_t)ts.tv_sec * 1000000 + ts.tv_nsec / 1000;
}

/* Sets *b to the loaded board and returns ARS_NORMAL, or returns the status that refuses the call. */
static short find(short board, short channel, board_t **b)
{
    *b = board >= 0 ? boards[board] : NULL;
    if (!*b)
        return ARS_BRDNOTLOAD;
    return channel >= 0 && channel < CHANNELS ? ARS_NORMAL : ARS_INVARG;
}

/* A word arrives on receive channel `channel` with time tag `tag`. */
static void receive(board_t *b, int channel, int32_t data, int64_t tag)
{
    word_t w = { data, tag };
    latest_t *l = &b->latest[channel][data & 0xFF];
    l->word = w;
    l->fresh = 1;
    if (b->mode[channel] != ARU_BUFFERED)
        return;
    b->queue[channel][(b->head[channel] + b->count[channel]) % QUEUE_SIZE] = w;
    if (b->count[channel] == QUEUE_SIZE)
        b->head[channel] = (b->head[channel] + 1) % QUEUE_SIZE;
    else
        b->count[channel]++;
}

/* Makes the scheduled sends due by now, in time order, and returns now on the board's clock. */
static int64_t catch_up(board_t *b)
{
    int64_t now = now_us() - b->loaded_at;
    while (b->running) {
        msg_t *first = NULL;
        for (int i = 0; i < b->nmsgs; i++)
            if (b->msgs[i].active && b->msgs[i].next <= now && (!first || b->msgs[i].next < first->next))
                first = &b->msgs[i];
        if (!first)
            break;
        receive(b, first->channel, first->data, first->next);
        if (first->rate == 0)
            first->active = 0;
        else
            first->next += first->rate;
    }
    return now;
}

short ar_close(short board);

short ar_loadslv(short board, int base_seg, int base_port, short ram_size)
{
    const char *n = getenv("CDEV_API_BOARDS");
    if (board < 0 || board >= (n ? atoi(n) : 1))
        return ARS_INVBOARD;
    ar_close(board);
    boards[board] = calloc(1, sizeof(board_t));
    boards[board]->loaded_at = now_us();
    return ARS_NORMAL;
}

short ar_define_msg(short board, short channel, short rate, short start, int data)
{
    board_t *b;
    short status = find(board, channel, &b);
    if (status != ARS_NORMAL)
        return status;
    if (rate < 0 || start < 0)
        return ARS_INVARG;
    b->msgs = realloc(b->msgs, (b->nmsgs + 1) * sizeof(msg_t));
    msg_t m = { channel, rate * 1000LL, start * 1000LL, 0, data, 0 }; /* sent from the next ar_go on */
    b->msgs[b->nmsgs++] = m;
    return ARS_NORMAL;
}

short ar_set_device_config(short board, short channel, short item, short value)
{
    board_t *b;
    short status = find(board, channel, &b);
    if (status != ARS_NORMAL)
        return status;
    if (item != ARU_RECV_MODE)
        return ARS_INVARG;
    catch_up(b);
    b->mode[channel] = value;
    return ARS_NORMAL;
}

short ar_go(short board)
{
    board_t *b;
    short status = find(board, 0, &b);
    if (status != ARS_NORMAL)
        return status;
    int64_t go = catch_up(b);
    b->running = 1;
    for (int i = 0; i < b->nmsgs; i++) {
        b->msgs[i].next = go + b->msgs[i].start;
        b->msgs[i].active = 1;
    }
    return ARS_NORMAL;
}

short ar_putword(short board, short channel, int xmit_data)
{
    board_t *b;
    short status = find(board, channel, &b);
    if (status != ARS_NORMAL)
        return status;
    receive(b, channel, xmit_data, catch_up(b));
    return ARS_NORMAL;
}

short ar_getnext_xt(short board, short channel, int *data, AR_TIMETAG_TYPE *timetag)
{
    board_t *b;
    short status = find(board, channel, &b);
    if (status != ARS_NORMAL)
        return status;
    catch_up(b);
    if (b->count[channel] == 0)
        return ARS_NODATA;
    word_t w = b->queue[channel][b->head[channel]];
    b->head[channel] = (b->head[channel] + 1) % QUEUE_SIZE;
    b->count[channel]--;
    *data = w.data;
    timetag->timeTagFormat = AR_TIMETAG_INT_USEC_64BIT;
    timetag->timeTag = w.tag;
    timetag->referenceTimeTag = 0;
    return ARS_GOTDATA;
}

int ar_get_latest_t(short board, short channel, short label, int *data, int64_t *timetag)
{
    board_t *b;
    short status = find(board, channel, &b);
    if (status != ARS_NORMAL)
        return status;
    catch_up(b);
    if (label < 0 || label > 0xFF || !b->latest[channel][label].fresh)
        return ARS_NODATA;
    b->latest[channel][label].fresh = 0;
    *data = b->latest[channel][label].word.data;
    *timetag = b->latest[channel][label].word.tag;
    return ARS_GOTDATA;
}

short ar_stop(short board)
{
    board_t *b;
    short status = find(board, 0, &b);
    if (status != ARS_NORMAL)
        return status;
    catch_up(b);
    b->running = 0;
    return ARS_NORMAL;
}

short ar_close(short board)
{
    board_t *b;
    short status = find(board, 0, &b);
    if (status != ARS_NORMAL)
        return status;
    free(b->msgs);
    free(b);
    boards[board] = NULL;
    return ARS_NORMAL;
}
