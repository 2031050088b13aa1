/*
 * Stand-in for the sound card behind Windows' winmm.dll waveOut functions that 033's ClsSonido
 * calls, built as libwinmm.so so that Mono finds it for `Lib "winmm.dll"`. Nothing is heard:
 * waveOutOpen accepts a PCM format (and only answers for WAVE_FORMAT_QUERY), waveOutWrite takes a
 * prepared buffer and, once the time it would take to play (loops included) has passed, reports
 * it done (MM_WOM_DONE) through the callback function given to waveOutOpen, from another thread
 * as Windows does. waveOutPause and waveOutReset stop the clock (the program never restarts a
 * paused buffer),
 * waveOutPrepareHeader / waveOutUnprepareHeader mark the header, and waveOutClose ends any
 * playing buffer and reports MM_WOM_CLOSE. Headers are read in the 32-bit layout the callers
 * declare (eight 32-bit fields).
 */
#include <errno.h>
#include <pthread.h>
#include <stdint.h>
#include <stdlib.h>
#include <time.h>

#define MMSYSERR_ALLOCATED 4
#define MMSYSERR_INVALHANDLE 5
#define WAVERR_BADFORMAT 32
#define WAVERR_UNPREPARED 34
#define WAVE_FORMAT_QUERY 1
#define CALLBACK_TYPEMASK 0x70000
#define CALLBACK_FUNCTION 0x30000
#define MM_WOM_OPEN 955
#define MM_WOM_CLOSE 956
#define MM_WOM_DONE 957
#define WHDR_PREPARED 2
#define WHDR_BEGINLOOP 4
#define WHDR_ENDLOOP 8
#define DEVICES 8

typedef int (*wave_proc)(int hwo, int msg, int instance, int param1, int param2);
typedef struct { short tag, channels; int rate, bytes_per_sec; short align, bits, size; } WAVEFORMAT;
typedef struct { int data, length, recorded, user, flags, loops, next, reserved; } WAVEHDR;

static struct device {
    int open, instance, bytes_per_sec;
    wave_proc proc;
    unsigned playing; /* number of the buffer being played, 0 when none */
} devices[DEVICES];
static unsigned buffers;
static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;
static pthread_cond_t changed = PTHREAD_COND_INITIALIZER;

static struct device *device(int hwo)
{
    return hwo >= 1 && hwo <= DEVICES && devices[hwo - 1].open ? &devices[hwo - 1] : NULL;
}

int waveOutOpen(int *hwo, int id, const WAVEFORMAT *f, wave_proc proc, int instance, unsigned flags)
{
    int i;
    (void)id;
    if (!f || f->tag != 1 || f->channels < 1 || f->channels > 2 || (f->bits != 8 && f->bits != 16)
        || f->rate <= 0 || f->align != f->channels * f->bits / 8 || f->bytes_per_sec != f->rate * f->align)
        return WAVERR_BADFORMAT;
    if (flags & WAVE_FORMAT_QUERY) return 0;
    pthread_mutex_lock(&lock);
    for (i = 0; i < DEVICES && devices[i].open; i++) {}
    if (i == DEVICES) {
        pthread_mutex_unlock(&lock);
        return MMSYSERR_ALLOCATED;
    }
    devices[i].open = 1;
    devices[i].instance = instance;
    devices[i].bytes_per_sec = f->bytes_per_sec;
    devices[i].proc = (flags & CALLBACK_TYPEMASK) == CALLBACK_FUNCTION ? proc : NULL;
    devices[i].playing = 0;
    pthread_mutex_unlock(&lock);
    if (hwo) *hwo = i + 1;
    if (devices[i].proc) devices[i].proc(i + 1, MM_WOM_OPEN, instance, 0, 0);
    return 0;
}

int waveOutPrepareHeader(int hwo, WAVEHDR *h, unsigned size)
{
    (void)size;
    if (!device(hwo)) return MMSYSERR_INVALHANDLE;
    h->flags |= WHDR_PREPARED;
    return 0;
}

int waveOutUnprepareHeader(int hwo, WAVEHDR *h, unsigned size)
{
    (void)size;
    if (!device(hwo)) return MMSYSERR_INVALHANDLE;
    h->flags &= ~WHDR_PREPARED;
    return 0;
}

struct play { int hwo, header; unsigned buffer; long long ms; };

static void *playing(void *arg)
{
    struct play p = *(struct play *)arg;
    struct device *d = &devices[p.hwo - 1];
    struct timespec end;
    wave_proc proc = NULL;
    int instance = 0;

    free(arg);
    clock_gettime(CLOCK_REALTIME, &end);
    end.tv_sec += p.ms / 1000;
    end.tv_nsec += (p.ms % 1000) * 1000000;
    if (end.tv_nsec >= 1000000000) { end.tv_sec++; end.tv_nsec -= 1000000000; }
    pthread_mutex_lock(&lock);
    while (d->playing == p.buffer && pthread_cond_timedwait(&changed, &lock, &end) != ETIMEDOUT) {}
    if (d->playing == p.buffer) { /* played to the end */
        d->playing = 0;
        proc = d->proc;
        instance = d->instance;
    }
    pthread_mutex_unlock(&lock);
    if (proc) proc(p.hwo, MM_WOM_DONE, instance, p.header, 0);
    return NULL;
}

int waveOutWrite(int hwo, WAVEHDR *h, unsigned size)
{
    struct device *d = device(hwo);
    struct play *p;
    pthread_t thread;
    long long loops;
    (void)size;
    if (!d) return MMSYSERR_INVALHANDLE;
    if (!(h->flags & WHDR_PREPARED)) return WAVERR_UNPREPARED;
    loops = (h->flags & WHDR_BEGINLOOP) && (h->flags & WHDR_ENDLOOP) && h->loops > 0 ? h->loops : 1;
    p = malloc(sizeof *p);
    p->hwo = hwo;
    p->header = (int)(intptr_t)h;
    p->ms = (long long)h->length * loops * 1000 / d->bytes_per_sec;
    pthread_mutex_lock(&lock);
    p->buffer = d->playing = ++buffers;
    pthread_mutex_unlock(&lock);
    if (pthread_create(&thread, NULL, playing, p) != 0) {
        free(p);
        return MMSYSERR_ALLOCATED;
    }
    pthread_detach(thread);
    return 0;
}

int waveOutPause(int hwo)
{
    struct device *d = device(hwo);
    if (!d) return MMSYSERR_INVALHANDLE;
    pthread_mutex_lock(&lock);
    d->playing = 0;
    pthread_cond_broadcast(&changed);
    pthread_mutex_unlock(&lock);
    return 0;
}

int waveOutReset(int hwo)
{
    return waveOutPause(hwo);
}

int waveOutClose(int hwo)
{
    struct device *d = device(hwo);
    wave_proc proc;
    if (!d) return MMSYSERR_INVALHANDLE;
    pthread_mutex_lock(&lock);
    d->playing = 0;
    d->open = 0;
    proc = d->proc;
    pthread_cond_broadcast(&changed);
    pthread_mutex_unlock(&lock);
    if (proc) proc(hwo, MM_WOM_CLOSE, d->instance, 0, 0);
    return 0;
}
