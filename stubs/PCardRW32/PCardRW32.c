/*
 * Stand-in for the serial card reader/writer driver DLL PCardRW32.dll and for the card unit on the
 * other end of each of its ports COM1-COM4, simulated in the same process (ports wired like a
 * loopback plug). Built into libPCardRW32.so, to which the programs' dllmap sends PCardRW32.dll.
 * PCardRW32.ini in the working directory is read when the library loads.
 *
 * Exports, as the callers declare them (Mono x64: Short = int16_t, Integer = int32_t, Boolean =
 * 4-byte BOOL; a ByRef IntPtr string out is char ** and gets an ANSI byte BSTR that the caller
 * frees with Marshal.FreeBSTR or SysFreeString; strings in are ANSI; byte data in is a pointer):
 *   int     crwGetPortNames(char **bpPortNames, int16_t *piNumOfPort);
 *   int     crwGetComDevInfo(int16_t iPortNo, char **bpDriveDesc, char **bpProviderName,
 *               char **bpDriveDate, char **bpDriverVersion);
 *   int16_t crwOpenPort(int16_t iPortNo, int32_t lBaudRate, const char *lpDataBit, const char *lpParity);
 *   int16_t crwClosePort(int16_t iPortNo);
 *   int16_t crwSendCommandRR(int16_t iPortNo, int16_t iRecMode, int32_t lTimeOut, int32_t lBusyTimeOut,
 *               int16_t iDSRCheck, const char *lpCommandCode, const char *lpCommandParameter,
 *               int16_t iParameterLength, char **bpCOMSTS, char **bpERRSEN, char **bpResDATA);
 *   int16_t crwSendCommand(int16_t iPortNo, int32_t lTimeOut, int16_t iDSRCheck, const char *lpCommandCode,
 *               const char *lpCommandParameter, int16_t iParameterLength);
 *   int16_t crwReceiveResponse(int16_t iPortNo, int16_t iRecMode, int32_t lTimeOut, int16_t iDSRCheck,
 *               char **bpCOMSTS, char **bpERRSEN, char **bpResDATA);
 *   int16_t crwSendDataWR(int16_t iPortNo, int32_t lTimeOut, int16_t iDSRCheck, const unsigned char *lpData,
 *               int16_t iDataLength);
 *   int16_t crwSendDataQR(int16_t iPortNo, int32_t lTimeOut, int16_t iDSRCheck, const unsigned char *lpData,
 *               int16_t iDataLength);
 *   int16_t crwReceiveData(int16_t iPortNo, int16_t iDSRCheck, char **bpResDATA, int16_t *piDataLength);
 *   int16_t crwSendDataRR(int16_t iPortNo, int16_t iRetryCount, int32_t lTimeOut, int16_t iDSRCheck,
 *               const unsigned char *lpData, int16_t iDataLength, char **bpResDATA, int16_t *piDataLength);
 *   int16_t crwSendDataBCC(int16_t iPortNo, int16_t iACKCheck, int16_t iRetryCount, int32_t lTimeOut,
 *               int16_t iDSRCheck, const unsigned char *lpData, int16_t iDataLength);
 *   int16_t crwReceiveDataBCC(int16_t iPortNo, int16_t iACKResponse, int32_t lTimeOut, int16_t iDSRCheck,
 *               char **bpResDATA, int16_t *piDataLength);
 *   int16_t crwReceiveDataBCCHF(int16_t iPortNo, int16_t iACKJudge, int32_t lTimeOut, int16_t iDSRCheck,
 *               char **bpResReserveF, char **bpResRespF, char **bpResStatF, char **bpResReserveS,
 *               char **bpResRespS, char **bpResStatS, char **bpResDATA, int16_t *piDataLength);
 *   int16_t crwComRXBufferClear(int16_t iPortNo);
 *   int16_t crwSendBinaryCommandRR(int16_t iPortNo, int32_t lTimeOut, int16_t iRetryCount, int16_t iDSRCheck,
 *               int16_t iCTSCheck, const unsigned char *lpSendData, int16_t iSendDataLength, int32_t pTimeOut,
 *               unsigned char *lpReceiveData, int16_t iReceiveDataLength, int16_t *piDataLengthReceived);
 *   int16_t crwSendBinaryData(int16_t iPortNo, int32_t lTimeOut, int16_t iRetryCount, int16_t iDSRCheck,
 *               int16_t iCTSCheck, const unsigned char *lpData, int16_t iDataLength);
 *   int16_t crwReceiveBinaryReport(int16_t iPortNo, int32_t lTimeOut, int16_t iRetryCount, int16_t iDSRCheck,
 *               int16_t iCTSCheck, unsigned char *lpData, int16_t iDataLength, int16_t *piDataLength);
 *   int16_t crwSendBinaryDataQR(int16_t iPortNo, int32_t lTimeOut, int16_t iDSRCheck, int16_t iCTSCheck,
 *               const unsigned char *lpData, int16_t iDataLength);
 *   int16_t crwReceiveBinaryData(int16_t iPortNo, int32_t lTimeOut, int16_t iDSRCheck, unsigned char *lpData,
 *               int16_t iDataLength, int16_t *piDataLength);
 *   int16_t crwSetResponseEventProc(int16_t iPortNo, int16_t iRecMode, int32_t lTimeOut,
 *               TextProc pResponseEventProc, int32_t pParam, int32_t lEvent);
 *   int16_t crwSetReceiveDataBCCEventProc(int16_t iPortNo, int16_t iACKResponse, int32_t lTimeOut,
 *               TextProc pReceiveDataBCCEventProc, int32_t pParam, int32_t lEvent);
 *   int16_t crwSetReceiveBinaryEventProc(int16_t iPortNo, int32_t lTimeOut, BinProc pReceiveBinaryEventProc,
 *               int32_t pParam, int32_t lEvent);
 *   int16_t crwSetCommEventProc(int16_t iPortNo, CommProc pCommEventProc, int32_t pParam, int32_t lEvent);
 *   int16_t crwComDSRCTSsw(int16_t iPortNo, int16_t iDSRCheck, int16_t iCTSCheck);
 *   int16_t crwSetHandshake(int16_t iPortNo, int16_t iHandshake);
 *   int16_t crwGetHandshakeStatus(int16_t iPortNo, int16_t *piAutoHandshake);
 *   int16_t crwGetLineStatus(int16_t iPortNo, int16_t *piCTSLine, int16_t *piDSRLine, int16_t *piRLSDLine);
 *   int16_t crwSetLineControl(int16_t iPortNo, int16_t iDTRLine, int16_t iRTSLine, int16_t iBreakLine);
 *   int16_t crwPIDataSend(int16_t iPortNo, int16_t iRetryCount, int16_t iDSRCheck, int16_t iCTSCheck,
 *               int16_t iWidth, int16_t iHeith, int16_t iStartX, int16_t iStartY, uint32_t ulTimeOut,
 *               uint32_t ulComBufSize, const char *szPathFileName, char **bpCOMSTS, char **bpERRSEN);
 *   int16_t crwIBBinarySend(int16_t iPortNo, int16_t iRetryCount, int16_t iDSRCheck, int16_t iCTSCheck,
 *               int16_t iWidth, int16_t iHeith, int16_t iStartY, uint32_t ulTimeOut,
 *               uint32_t ulComBufSize, const char *szPathFileName, char **bpCOMSTS, char **bpERRSEN);
 * Event procedures, called from a driver thread:
 *   typedef int (*TextProc)(int16_t iPortNo, int32_t lEvent, const uint16_t *bstrData (UTF-16 BSTR),
 *               int16_t iDataLength, int32_t pParam);
 *   typedef int (*BinProc)(int16_t iPortNo, int32_t lEvent, const unsigned char *lpData,
 *               int16_t iDataLength, int32_t pParam);
 *   typedef int (*CommProc)(int16_t iPortNo, int32_t lBufferLength, int32_t lEvent, int32_t pParam);
 */
#include <pthread.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <time.h>

typedef int (*TextProc)(int16_t, int32_t, const uint16_t *, int16_t, int32_t);
typedef int (*BinProc)(int16_t, int32_t, const unsigned char *, int16_t, int32_t);
typedef int (*CommProc)(int16_t, int32_t, int32_t, int32_t);

#define STX 0x02
#define ETX 0x03
#define ACK 0x06
#define NAK 0x15
#define STOP (-1)		/* a wait ended by ClosePort or by cancelling an event procedure */
#define NPORT 4
#define ANSWER_MS 5		/* the unit's answer is in the receive buffer this long after a write */
#define QUIET_MS 50

/* what the driver tells the unit a write is */
enum { RAW, FRAME, CTRL };
/* what an asynchronous wait receives */
enum { W_RESPONSE, W_BCC, W_BINARY };

/* an answer of the unit on its way to the receive buffer */
typedef struct Answer { long long due; int n; struct Answer *next; unsigned char d[]; } Answer;

typedef struct Buf { unsigned char *d; int n; } Buf;

typedef struct {
	int open, gen, busy, stop, waiting;
	int dtr, rts, brk, dsrsw, ctssw, handshake;
	Buf rx;				/* receive buffer */
	Answer *head, *tail;		/* unit answers not yet arrived */
	Buf last;			/* the unit's last frame, sent again on NAK */
	int naks;
	CommProc cproc; int cmask, cparam, ev;
	Buf logw, logr;			/* bytes written and read by the running call */
	pthread_cond_t cv;
} Port;

static Port ports[NPORT];
static pthread_mutex_t mx = PTHREAD_MUTEX_INITIALIZER;
static int logging, delay_ms, wtimeout_ms = 5000;
static char logname[512] = "PCardRW32_%03d.log";
static const char *codes[] = { "PA", "RS", "VS", "CI", "CO", "CL", "ST", "MS", "MR", "CT", "BZ", "LD",
	"HC", "PR", "EP", "PC", "IF", "RM" };

static long long now_ms(void)
{
	struct timespec t;
	clock_gettime(CLOCK_MONOTONIC, &t);
	return t.tv_sec * 1000LL + t.tv_nsec / 1000000;
}

static void buf_add(Buf *b, const void *d, int n)
{
	if (n <= 0)
		return;
	b->d = realloc(b->d, b->n + n);
	memcpy(b->d + b->n, d, n);
	b->n += n;
}

/* ANSI byte BSTR: byte count in the 4 bytes before the text, two zero bytes after */
static char *bstr(const void *d, int n)
{
	char *b = malloc(4 + n + 2);
	*(uint32_t *)b = n;
	memcpy(b + 4, d, n);
	b[4 + n] = b[5 + n] = 0;
	return b + 4;
}

static char *hexstr(const unsigned char *d, int n)
{
	char *s = malloc(2 * n + 1);
	for (int i = 0; i < n; i++)
		sprintf(s + 2 * i, "%02X", d[i]);
	s[2 * n] = 0;
	return s;
}

static void set_hex(char **pp, const unsigned char *d, int n)
{
	char *s = hexstr(d, n);
	*pp = bstr(s, 2 * n);
	free(s);
}

/* --- INI and log --- */

static int ini_get(const char *text, const char *sec, const char *key, char *out, int size)
{
	const char *l = text;
	int in = 0;
	while (*l) {
		const char *e = strchr(l, '\n'), *eq;
		int len = e ? e - l : (int)strlen(l);
		while (len && (l[len - 1] == '\r' || l[len - 1] == ' '))
			len--;
		if (*l == '[')
			in = len == (int)strlen(sec) + 2 && !strncasecmp(l + 1, sec, strlen(sec));
		else if (in && (eq = memchr(l, '=', len)) && eq - l == (int)strlen(key) && !strncasecmp(l, key, eq - l)) {
			int n = len - (eq + 1 - l);
			if (n >= size)
				n = size - 1;
			memcpy(out, eq + 1, n);
			out[n] = 0;
			return 1;
		}
		if (!e)
			break;
		l = e + 1;
	}
	return 0;
}

__attribute__((constructor)) static void load(void)
{
	FILE *f = fopen("PCardRW32.ini", "rb");
	char text[8192], v[512];
	size_t n = f ? fread(text, 1, sizeof text - 1, f) : 0;
	pthread_condattr_t ca;

	if (f)
		fclose(f);
	text[n] = 0;
	logging = ini_get(text, "Log", "Logging", v, sizeof v) && atoi(v) == 0;
	if (ini_get(text, "Log", "LogFileName", v, sizeof v))
		strcpy(logname, v);
	for (char *c = logname; *c; c++)
		if (*c == '\\')
			*c = '/';
	if (ini_get(text, "Delay", "Delay", v, sizeof v))
		delay_ms = atoi(v);
	if (ini_get(text, "TimeOut", "WriteFileTimeOut", v, sizeof v))
		wtimeout_ms = atoi(v);
	pthread_condattr_init(&ca);
	pthread_condattr_setclock(&ca, CLOCK_MONOTONIC);
	for (int i = 0; i < NPORT; i++)
		pthread_cond_init(&ports[i].cv, &ca);
}

/* appends "function port return write=.. read=.." to the port's log file */
static void log_line(int port, const char *fn, int ret, Buf *w, Buf *r)
{
	char name[600], *p = strstr(logname, "%03d"), *hw, *hr;
	FILE *f;

	if (!logging)
		return;
	if (p)
		snprintf(name, sizeof name, "%.*s%03d%s", (int)(p - logname), logname, port, p + 4);
	else
		snprintf(name, sizeof name, "%s", logname);
	if (!(f = fopen(name, "a")))
		return;
	hw = hexstr(w ? w->d : NULL, w ? w->n : 0);
	hr = hexstr(r ? r->d : NULL, r ? r->n : 0);
	fprintf(f, "%s COM%d ret=%d write=%s read=%s\n", fn, port, ret, hw, hr);
	fclose(f);
	free(hw);
	free(hr);
}

/* --- the port: entering and leaving a call, waiting, receive buffer --- */

static Port *port_of(int port)
{
	return port >= 1 && port <= NPORT ? &ports[port - 1] : NULL;
}

/* 101 for no such port or not open, 140 when a call or asynchronous wait is running on it */
static int enter(int port, Port **pp, const char *fn)
{
	Port *p = *pp = port_of(port);
	int r = 0;

	if (!p)
		return 101;
	pthread_mutex_lock(&mx);
	if (!p->open)
		r = 101;
	else if (p->busy)
		r = 140;
	else {
		p->busy = 1;
		p->stop = 0;
		p->logw.n = p->logr.n = 0;
	}
	pthread_mutex_unlock(&mx);
	if (r)
		log_line(port, fn, r, NULL, NULL);
	return r;
}

static int leave(Port *p, int r, const char *fn)
{
	if (r == STOP)
		r = 101;
	log_line(p - ports + 1, fn, r, &p->logw, &p->logr);
	pthread_mutex_lock(&mx);
	p->busy = 0;
	pthread_mutex_unlock(&mx);
	return r;
}

/* a comm event, for the port's event thread to report when the procedure asked for it */
static void post(Port *p, int ev)
{
	if (p->cproc && (p->cmask & ev)) {
		p->ev |= ev & p->cmask;
		pthread_cond_broadcast(&p->cv);
	}
}

/* moves the unit's answers that are due into the receive buffer (RXCHAR) */
static void settle(Port *p)
{
	long long t = now_ms();
	while (p->head && p->head->due <= t) {
		Answer *a = p->head;
		buf_add(&p->rx, a->d, a->n);
		if (!(p->head = a->next))
			p->tail = NULL;
		free(a);
		post(p, 0x1);
	}
}

/* waits (mutex held) for a change, the next answer or the time `until` (-1: no limit) */
static void pwait(Port *p, long long until)
{
	if (p->head && (until < 0 || p->head->due < until))
		until = p->head->due;
	if (until < 0)
		pthread_cond_wait(&p->cv, &mx);
	else {
		struct timespec ts = { until / 1000, until % 1000 * 1000000 };
		pthread_cond_timedwait(&p->cv, &mx, &ts);
	}
	settle(p);
}

/* takes n bytes from the front of the receive buffer (mutex held) */
static void take(Port *p, int n, unsigned char *dst)
{
	if (dst)
		memcpy(dst, p->rx.d, n);
	buf_add(&p->logr, p->rx.d, n);
	memmove(p->rx.d, p->rx.d + n, p->rx.n - n);
	p->rx.n -= n;
}

static void clear_port(Port *p)
{
	while (p->head) {
		Answer *a = p->head;
		p->head = a->next;
		free(a);
	}
	p->tail = NULL;
	p->rx.n = p->last.n = 0;
}

typedef struct { CommProc proc; int port, n, ev, param; } CommCall;

static void *comm_call(void *arg)
{
	CommCall *c = arg;
	for (int b = 1; b; b <<= 1)
		if (c->ev & b)
			c->proc(c->port, c->n, b, c->param);
	return NULL;
}

/* reports comm events, never with the mutex held; each report runs on a thread that ends after it,
 * because the runtime waits at exit for a thread that has called into it and still lives */
static void *event_thread(void *arg)
{
	Port *p = arg;
	pthread_t t;

	pthread_mutex_lock(&mx);
	for (int g = p->gen; p->gen == g; ) {
		settle(p);
		if (p->ev && p->cproc) {
			CommCall c = { p->cproc, p - ports + 1, p->rx.n, p->ev, p->cparam };
			p->ev = 0;
			pthread_mutex_unlock(&mx);
			pthread_create(&t, NULL, comm_call, &c);
			pthread_join(t, NULL);
			pthread_mutex_lock(&mx);
		} else
			pwait(p, -1);
	}
	pthread_mutex_unlock(&mx);
	return NULL;
}

/* --- the card unit --- */

static void unit_queue(Port *p, const unsigned char *d, int n)
{
	Answer *a = malloc(sizeof *a + n);
	a->due = now_ms() + ANSWER_MS;
	a->n = n;
	a->next = NULL;
	memcpy(a->d, d, n);
	if (p->tail)
		p->tail->next = a;
	else
		p->head = a;
	p->tail = a;
}

static unsigned char bcc(const unsigned char *d, int n)
{
	unsigned char x = 0;
	while (n--)
		x ^= *d++;
	return x;
}

/* STX payload ETX BCC */
static Buf frame(const unsigned char *d, int n)
{
	Buf f = { malloc(n + 3), n + 3 };
	f.d[0] = STX;
	memcpy(f.d + 1, d, n);
	f.d[n + 1] = ETX;
	f.d[n + 2] = bcc(f.d + 1, n + 1);
	return f;
}

/* what the unit does with a write (mutex held) */
static void unit_write(Port *p, int kind, const unsigned char *d, int n)
{
	if (kind == RAW)
		unit_queue(p, d, n);
	else if (kind == CTRL) {
		if (d[0] == NAK && p->last.n && p->naks < 3) {
			p->naks++;
			unit_queue(p, p->last.d, p->last.n);
		} else if (d[0] == ACK)
			p->last.n = 0;
	} else if (n < 3 || d[0] != STX || d[n - 2] != ETX || d[n - 1] != bcc(d + 1, n - 2)) {
		unsigned char c = NAK;
		unit_queue(p, &c, 1);
	} else {
		const unsigned char *pl = d + 1;
		int pn = n - 3, cmd = 0;
		Buf ans = { NULL, 0 };
		unsigned char c = ACK;
		for (int i = 0; pn >= 2 && i < (int)(sizeof codes / sizeof *codes); i++)
			cmd |= !memcmp(pl, codes[i], 2);
		if (cmd) {	/* COMSTS(2) ERRSEN(10) data: the parameter after the code */
			buf_add(&ans, "000000000000", 12);
			buf_add(&ans, pl + 2, pn - 2);
		} else
			buf_add(&ans, pl, pn);
		free(p->last.d);
		p->last = frame(ans.d, ans.n);
		p->naks = 0;
		free(ans.d);
		unit_queue(p, &c, 1);
		unit_queue(p, p->last.d, p->last.n);
	}
}

/* --- the driver's work --- */

/* waits the INI Delay, then the write goes out (TXEMPTY) to the unit */
static void put(Port *p, int kind, const unsigned char *d, int n)
{
	if (delay_ms > 0) {
		struct timespec ts = { delay_ms / 1000, delay_ms % 1000 * 1000000L };
		nanosleep(&ts, NULL);
	}
	pthread_mutex_lock(&mx);
	buf_add(&p->logw, d, n);
	unit_write(p, kind, d, n);
	post(p, 0x4);
	pthread_cond_broadcast(&p->cv);
	pthread_mutex_unlock(&mx);
}

static void send_ctrl(Port *p, unsigned char c)
{
	put(p, CTRL, &c, 1);
}

static void send_frame(Port *p, const unsigned char *d, int n)
{
	Buf f = frame(d, n);
	put(p, FRAME, f.d, f.n);
	free(f.d);
}

/* the checks before a write: length (100), DSR (112), CTS within WriteFileTimeOut (111) */
static int check(Port *p, int len, int dsr, int cts)
{
	int r = 0;
	long long dl = now_ms() + wtimeout_ms;

	if (len < 0)
		return 100;
	pthread_mutex_lock(&mx);
	if (dsr && p->dsrsw && !p->dtr)
		r = 112;
	else if (cts && p->ctssw) {
		while (!p->rts && !r) {
			if (now_ms() >= dl)
				r = 111;
			else
				pwait(p, dl);
		}
	}
	pthread_mutex_unlock(&mx);
	return r;
}

/* the first ACK or NAK in the receive buffer, with the bytes before it; 0 when an STX comes first
 * and stx_ends is set; 110 on timeout */
static int wait_ctrl(Port *p, int timeout, int stx_ends, Buf *before, int *line)
{
	long long dl = now_ms() + timeout;
	int g, i, r = 0;

	pthread_mutex_lock(&mx);
	for (g = p->gen; ; pwait(p, dl)) {
		settle(p);
		for (i = 0; i < p->rx.n && p->rx.d[i] != ACK && p->rx.d[i] != NAK && !(stx_ends && p->rx.d[i] == STX); i++)
			;
		if (i < p->rx.n) {
			r = p->rx.d[i] == STX ? 0 : p->rx.d[i];
			if (r) {
				if (before)
					buf_add(before, p->rx.d, i);
				take(p, i + 1, NULL);
			}
			break;
		}
		if (p->gen != g || p->stop) {
			r = STOP;
			break;
		}
		if (now_ms() >= dl) {
			r = stx_ends ? 0 : 110;
			break;
		}
	}
	if (line)
		*line = (p->rts ? 1 : 0) | (p->dtr ? 6 : 0);
	pthread_mutex_unlock(&mx);
	return r;
}

/* sends a frame and waits for ACK (0), sending again on NAK up to retry times (then 1), 110 */
static int send_acked(Port *p, const unsigned char *d, int n, int retry, int timeout)
{
	int r = 1;
	for (int i = 0; i <= retry && r == 1; i++) {
		send_frame(p, d, n);
		r = wait_ctrl(p, timeout, 0, NULL, NULL);
		r = r == ACK ? 0 : r == NAK ? 1 : r;
	}
	return r;
}

/* skips bytes before STX, waits for a whole frame, checks its BCC (120) and answers it when ack.
 * The frame ends at the ETX that its BCC follows (data may hold ETX); at the timeout a frame ending
 * at the first ETX is taken as one with a wrong BCC. */
static int recv_frame(Port *p, int timeout, int ack, Buf *out)
{
	long long dl = now_ms() + timeout;
	int g, e, r = 0;
	unsigned char *f = NULL, x;

	pthread_mutex_lock(&mx);
	for (g = p->gen; ; pwait(p, dl)) {
		settle(p);
		for (e = 0; e < p->rx.n && p->rx.d[e] != STX; e++)
			;
		take(p, e, NULL);
		for (x = 0, e = 1; e + 1 < p->rx.n; e++)
			if ((x ^= p->rx.d[e]) == p->rx.d[e + 1] && p->rx.d[e] == ETX)
				break;
		if (p->gen != g || p->stop) {
			r = STOP;
			break;
		}
		if (e + 1 >= p->rx.n && now_ms() >= dl)
			for (e = 1; e + 1 < p->rx.n && p->rx.d[e] != ETX; e++)
				;
		if (e + 1 < p->rx.n) {
			f = malloc(e + 2);
			take(p, e + 2, f);
			break;
		}
		if (now_ms() >= dl) {
			r = 110;
			break;
		}
	}
	pthread_mutex_unlock(&mx);
	if (f) {
		r = f[e + 1] == bcc(f + 1, e) ? 0 : 120;
		if (!r)
			buf_add(out, f + 1, e - 1);
		if (ack)
			send_ctrl(p, r ? NAK : ACK);
	}
	free(f);
	return r;
}

/* waits up to timeout for answer bytes, takes them until `quiet` ms pass without more, at most max */
static int gather(Port *p, int timeout, int quiet, int max, Buf *out)
{
	long long dl = now_ms() + timeout;
	int g, n, r = 0;

	pthread_mutex_lock(&mx);
	for (g = p->gen; !p->rx.n && !r; ) {
		if (p->gen != g || p->stop)
			r = STOP;
		else if (now_ms() >= dl)
			r = 110;
		else
			pwait(p, dl);
	}
	while (!r) {
		n = p->rx.n;
		for (dl = now_ms() + quiet; p->rx.n == n && now_ms() < dl && p->gen == g && !p->stop; )
			pwait(p, dl);
		if (p->rx.n == n)
			break;
	}
	if (!r) {
		n = p->rx.n < max ? p->rx.n : max;
		out->d = realloc(out->d, n + 1);
		out->n = n;
		take(p, n, out->d);
	}
	pthread_mutex_unlock(&mx);
	return r;
}

static void split_response(Buf *b, char **comsts, char **errsen, char **data)
{
	int n1 = b->n < 2 ? b->n : 2, n2 = b->n - n1 < 10 ? b->n - n1 : 10;
	*comsts = bstr(b->d, n1);
	*errsen = bstr(b->d + n1, n2);
	if (data)
		*data = bstr(b->d + n1 + n2, b->n - n1 - n2);
}

static int command(Port *p, int timeout, int dsr, const char *code, const char *param, int plen)
{
	Buf c = { NULL, 0 };
	int r = plen < 0 || !code || plen > (int)(param ? strlen(param) : 0) ? 100 : check(p, 0, dsr, 0);

	if (!r) {
		buf_add(&c, code, strlen(code));
		buf_add(&c, param, plen);
		r = send_acked(p, c.d, c.n, 0, timeout);
	}
	free(c.d);
	return r;
}

static int response(Port *p, int timeout, int dsr, char **comsts, char **errsen, char **data)
{
	Buf b = { NULL, 0 };
	int r = check(p, 0, dsr, 0);

	if (!r)
		r = recv_frame(p, timeout, 1, &b);
	if (!r)
		split_response(&b, comsts, errsen, data);
	free(b.d);
	return r;
}

/* file in blocks of bufsize, each a print frame waited for with ACK; COMSTS and ERRSEN of the last */
static int file_send(Port *p, int retry, int dsr, int cts, int sizes_ok, int timeout, int bufsize,
	const char *path, char **comsts, char **errsen)
{
	char name[1024];
	Buf file = { NULL, 0 }, blk = { NULL, 0 }, ans = { NULL, 0 };
	unsigned char d[4096];
	size_t n;
	int r = 0, off = 0;
	FILE *f;

	if (!sizes_ok || bufsize <= 0 || !path)
		return 100;
	snprintf(name, sizeof name, "%s", path);
	for (char *c = name; *c; c++)
		if (*c == '\\')
			*c = '/';
	if (!(f = fopen(name, "rb")))
		return 100;
	while ((n = fread(d, 1, sizeof d, f)) > 0)
		buf_add(&file, d, n);
	fclose(f);
	if (!(r = check(p, 0, dsr, cts)))
		do {
			int k = file.n - off < bufsize ? file.n - off : bufsize;
			blk.n = 0;
			buf_add(&blk, "PR", 2);
			buf_add(&blk, file.d + off, k);
			off += k;
			r = send_acked(p, blk.d, blk.n, retry, timeout);
			ans.n = 0;
			if (!r)
				r = recv_frame(p, timeout, 1, &ans);
		} while (!r && off < file.n);
	if (!r)
		split_response(&ans, comsts, errsen, NULL);
	free(file.d);
	free(blk.d);
	free(ans.d);
	return r;
}

/* --- exports --- */

int crwGetPortNames(char **bpPortNames, int16_t *piNumOfPort)
{
	*bpPortNames = bstr("COM1,COM2,COM3,COM4", 19);
	*piNumOfPort = NPORT;
	return 1;
}

int crwGetComDevInfo(int16_t iPortNo, char **bpDriveDesc, char **bpProviderName, char **bpDriveDate,
	char **bpDriverVersion)
{
	char s[64];

	if (!port_of(iPortNo))
		return 0;
	snprintf(s, sizeof s, "Communications Port (COM%d) stand-in", iPortNo);
	*bpDriveDesc = bstr(s, strlen(s));
	*bpProviderName = bstr("stand-in", 8);
	*bpDriveDate = bstr("1-1-2024", 8);
	*bpDriverVersion = bstr("2.0.0.0", 7);
	return 1;
}

int16_t crwOpenPort(int16_t iPortNo, int32_t lBaudRate, const char *lpDataBit, const char *lpParity)
{
	Port *p = port_of(iPortNo);
	int r = 0;
	pthread_t t;

	if (!p)
		r = 101;
	else if (lBaudRate <= 0 || !lpDataBit || !*lpDataBit || !strchr("78", *lpDataBit) || !lpParity
		|| !*lpParity || !strchr("NEO", *lpParity))
		r = 100;
	else {
		pthread_mutex_lock(&mx);
		if (p->busy)
			r = 140;
		else {
			clear_port(p);
			p->dtr = p->rts = p->dsrsw = p->ctssw = 1;
			p->brk = p->handshake = 0;
			if (!p->open) {
				p->open = 1;
				p->gen++;
				pthread_create(&t, NULL, event_thread, p);
				pthread_detach(t);
			}
		}
		pthread_mutex_unlock(&mx);
	}
	if (p)
		log_line(iPortNo, __func__, r, NULL, NULL);
	return r;
}

int16_t crwClosePort(int16_t iPortNo)
{
	Port *p = port_of(iPortNo);
	int r = 0;

	if (!p)
		return 101;
	pthread_mutex_lock(&mx);
	if (!p->open)
		r = 101;
	else {
		p->open = 0;
		p->gen++;
		p->stop = 1;
		p->cproc = NULL;
		clear_port(p);
		pthread_cond_broadcast(&p->cv);
	}
	pthread_mutex_unlock(&mx);
	log_line(iPortNo, __func__, r, NULL, NULL);
	return r;
}

int16_t crwSendCommandRR(int16_t iPortNo, int16_t iRecMode, int32_t lTimeOut, int32_t lBusyTimeOut,
	int16_t iDSRCheck, const char *lpCommandCode, const char *lpCommandParameter, int16_t iParameterLength,
	char **bpCOMSTS, char **bpERRSEN, char **bpResDATA)
{
	Port *p;
	int r = enter(iPortNo, &p, __func__);

	if (r)
		return r;
	r = command(p, lTimeOut, iDSRCheck, lpCommandCode, lpCommandParameter, iParameterLength);
	if (!r)
		r = response(p, lTimeOut, iDSRCheck, bpCOMSTS, bpERRSEN, bpResDATA);
	return leave(p, r, __func__);
}

int16_t crwSendCommand(int16_t iPortNo, int32_t lTimeOut, int16_t iDSRCheck, const char *lpCommandCode,
	const char *lpCommandParameter, int16_t iParameterLength)
{
	Port *p;
	int r = enter(iPortNo, &p, __func__);

	if (r)
		return r;
	r = command(p, lTimeOut, iDSRCheck, lpCommandCode, lpCommandParameter, iParameterLength);
	return leave(p, r, __func__);
}

int16_t crwReceiveResponse(int16_t iPortNo, int16_t iRecMode, int32_t lTimeOut, int16_t iDSRCheck,
	char **bpCOMSTS, char **bpERRSEN, char **bpResDATA)
{
	Port *p;
	int r = enter(iPortNo, &p, __func__);

	if (r)
		return r;
	r = response(p, lTimeOut, iDSRCheck, bpCOMSTS, bpERRSEN, bpResDATA);
	return leave(p, r, __func__);
}

static int send_raw(int port, int dsr, int cts, int retry, const unsigned char *d, int n, const char *fn)
{
	Port *p;
	int r = enter(port, &p, fn);

	if (r)
		return r;
	while ((r = check(p, n, dsr, cts)) == 111 && retry-- > 0)
		;
	if (!r)
		put(p, RAW, d, n);
	return leave(p, r, fn);
}

int16_t crwSendDataWR(int16_t iPortNo, int32_t lTimeOut, int16_t iDSRCheck, const unsigned char *lpData,
	int16_t iDataLength)
{
	return send_raw(iPortNo, iDSRCheck, 0, 0, lpData, iDataLength, __func__);
}

int16_t crwSendDataQR(int16_t iPortNo, int32_t lTimeOut, int16_t iDSRCheck, const unsigned char *lpData,
	int16_t iDataLength)
{
	return send_raw(iPortNo, iDSRCheck, 0, 0, lpData, iDataLength, __func__);
}

int16_t crwReceiveData(int16_t iPortNo, int16_t iDSRCheck, char **bpResDATA, int16_t *piDataLength)
{
	Port *p;
	int r = enter(iPortNo, &p, __func__);

	if (r)
		return r;
	if (!(r = check(p, 0, iDSRCheck, 0))) {
		pthread_mutex_lock(&mx);
		settle(p);
		*piDataLength = p->rx.n < 32767 ? p->rx.n : 32767;
		*bpResDATA = bstr(p->rx.d, *piDataLength);
		take(p, *piDataLength, NULL);
		pthread_mutex_unlock(&mx);
	}
	return leave(p, r, __func__);
}

int16_t crwSendDataRR(int16_t iPortNo, int16_t iRetryCount, int32_t lTimeOut, int16_t iDSRCheck,
	const unsigned char *lpData, int16_t iDataLength, char **bpResDATA, int16_t *piDataLength)
{
	Port *p;
	Buf b = { NULL, 0 };
	int r = enter(iPortNo, &p, __func__);

	if (r)
		return r;
	if (!(r = check(p, iDataLength, iDSRCheck, 0)))
		for (int i = 0; i <= iRetryCount; i++) {
			put(p, RAW, lpData, iDataLength);
			if ((r = gather(p, lTimeOut, QUIET_MS, 32767, &b)) != 110)
				break;
		}
	if (!r) {
		*bpResDATA = bstr(b.d, b.n);
		*piDataLength = b.n;
	}
	free(b.d);
	return leave(p, r, __func__);
}

int16_t crwSendDataBCC(int16_t iPortNo, int16_t iACKCheck, int16_t iRetryCount, int32_t lTimeOut,
	int16_t iDSRCheck, const unsigned char *lpData, int16_t iDataLength)
{
	Port *p;
	int r = enter(iPortNo, &p, __func__);

	if (r)
		return r;
	if ((r = check(p, iDataLength, iDSRCheck, 0)) == 0) {
		if (iACKCheck)
			r = send_acked(p, lpData, iDataLength, iRetryCount, lTimeOut);
		else
			send_frame(p, lpData, iDataLength);
	}
	return leave(p, r, __func__);
}

int16_t crwReceiveDataBCC(int16_t iPortNo, int16_t iACKResponse, int32_t lTimeOut, int16_t iDSRCheck,
	char **bpResDATA, int16_t *piDataLength)
{
	Port *p;
	Buf b = { NULL, 0 };
	int r = enter(iPortNo, &p, __func__);

	if (r)
		return r;
	if (!(r = check(p, 0, iDSRCheck, 0)))
		r = recv_frame(p, lTimeOut, iACKResponse, &b);
	if (!r) {
		*bpResDATA = bstr(b.d, b.n);
		*piDataLength = b.n;
	}
	free(b.d);
	return leave(p, r, __func__);
}

int16_t crwReceiveDataBCCHF(int16_t iPortNo, int16_t iACKJudge, int32_t lTimeOut, int16_t iDSRCheck,
	char **bpResReserveF, char **bpResRespF, char **bpResStatF, char **bpResReserveS, char **bpResRespS,
	char **bpResStatS, char **bpResDATA, int16_t *piDataLength)
{
	Port *p;
	Buf rf = { NULL, 0 }, rs = { NULL, 0 }, b = { NULL, 0 };
	int c1, c2 = 0, l1 = 0, l2 = 0, r = enter(iPortNo, &p, __func__);
	unsigned char u;

	if (r)
		return r;
	if (!(r = check(p, 0, iDSRCheck, 0))) {
		c1 = wait_ctrl(p, lTimeOut, 0, &rf, &l1);
		if (iACKJudge && c1 != 110 && c1 != STOP)
			c2 = wait_ctrl(p, lTimeOut, 1, &rs, &l2);
		if (c1 == 110 || c1 == STOP || c2 == STOP)
			r = c2 == STOP ? c2 : c1;
		else if (c1 == NAK && c2 != ACK)	/* no frame follows a NAK */
			r = 1;
		else
			r = recv_frame(p, lTimeOut, 0, &b);
		if (r != 110 && r != STOP) {
			set_hex(bpResReserveF, rf.d, rf.n);
			u = c1;
			set_hex(bpResRespF, &u, 1);
			u = l1;
			set_hex(bpResStatF, &u, 1);
			set_hex(bpResReserveS, rs.d, c2 ? rs.n : 0);
			u = c2;
			set_hex(bpResRespS, &u, c2 ? 1 : 0);
			u = l2;
			set_hex(bpResStatS, &u, c2 ? 1 : 0);
			*bpResDATA = bstr(b.d, b.n);
			*piDataLength = b.n;
		}
	}
	free(rf.d);
	free(rs.d);
	free(b.d);
	return leave(p, r, __func__);
}

int16_t crwComRXBufferClear(int16_t iPortNo)
{
	Port *p;
	int r = enter(iPortNo, &p, __func__);

	if (r)
		return r;
	pthread_mutex_lock(&mx);
	settle(p);
	p->rx.n = 0;
	pthread_mutex_unlock(&mx);
	return leave(p, r, __func__);
}

int16_t crwSendBinaryCommandRR(int16_t iPortNo, int32_t lTimeOut, int16_t iRetryCount, int16_t iDSRCheck,
	int16_t iCTSCheck, const unsigned char *lpSendData, int16_t iSendDataLength, int32_t pTimeOut,
	unsigned char *lpReceiveData, int16_t iReceiveDataLength, int16_t *piDataLengthReceived)
{
	Port *p;
	Buf b = { NULL, 0 };
	int r = enter(iPortNo, &p, __func__);

	if (r)
		return r;
	if (!(r = iReceiveDataLength < 0 ? 100 : check(p, iSendDataLength, iDSRCheck, iCTSCheck)))
		for (int i = 0; i <= iRetryCount; i++) {
			put(p, RAW, lpSendData, iSendDataLength);
			if ((r = gather(p, lTimeOut, pTimeOut, iReceiveDataLength, &b)) != 110)
				break;
		}
	if (!r) {
		memcpy(lpReceiveData, b.d, b.n);
		*piDataLengthReceived = b.n;
	}
	free(b.d);
	return leave(p, r, __func__);
}

int16_t crwSendBinaryData(int16_t iPortNo, int32_t lTimeOut, int16_t iRetryCount, int16_t iDSRCheck,
	int16_t iCTSCheck, const unsigned char *lpData, int16_t iDataLength)
{
	return send_raw(iPortNo, iDSRCheck, iCTSCheck, iRetryCount, lpData, iDataLength, __func__);
}

int16_t crwSendBinaryDataQR(int16_t iPortNo, int32_t lTimeOut, int16_t iDSRCheck, int16_t iCTSCheck,
	const unsigned char *lpData, int16_t iDataLength)
{
	return send_raw(iPortNo, iDSRCheck, iCTSCheck, 0, lpData, iDataLength, __func__);
}

static int recv_binary(int port, int timeout, int retry, int dsr, int cts, unsigned char *d, int size,
	int16_t *len, const char *fn)
{
	Port *p;
	Buf b = { NULL, 0 };
	int r = enter(port, &p, fn);

	if (r)
		return r;
	if (!(r = check(p, size, dsr, cts)))
		for (int i = 0; i <= retry; i++)
			if ((r = gather(p, timeout, QUIET_MS, size, &b)) != 110)
				break;
	if (!r) {
		memcpy(d, b.d, b.n);
		*len = b.n;
	}
	free(b.d);
	return leave(p, r, fn);
}

int16_t crwReceiveBinaryReport(int16_t iPortNo, int32_t lTimeOut, int16_t iRetryCount, int16_t iDSRCheck,
	int16_t iCTSCheck, unsigned char *lpData, int16_t iDataLength, int16_t *piDataLength)
{
	return recv_binary(iPortNo, lTimeOut, iRetryCount, iDSRCheck, iCTSCheck, lpData, iDataLength,
		piDataLength, __func__);
}

int16_t crwReceiveBinaryData(int16_t iPortNo, int32_t lTimeOut, int16_t iDSRCheck, unsigned char *lpData,
	int16_t iDataLength, int16_t *piDataLength)
{
	return recv_binary(iPortNo, lTimeOut, 0, iDSRCheck, 0, lpData, iDataLength, piDataLength, __func__);
}

/* --- event procedures --- */

typedef struct {
	Port *p;
	int what, ack, timeout, param, mask;
	void *proc;
	const char *fn;
} Wait;

static void *wait_thread(void *arg)
{
	Wait *w = arg;
	Port *p = w->p;
	Buf b = { NULL, 0 };
	int port = p - ports + 1, r, ev;
	uint16_t *t;

	if (w->what == W_BINARY)
		r = gather(p, w->timeout, QUIET_MS, 32767, &b);
	else
		r = recv_frame(p, w->timeout, w->what == W_RESPONSE ? 1 : w->ack, &b);
	ev = r == 0 ? 0x1 : r == 110 ? 0x100 : r == 111 ? 0x200 : r == 112 ? 0x400 : r == 120 ? 0x800 : 0x8;
	pthread_mutex_lock(&mx);
	p->waiting = 0;
	pthread_mutex_unlock(&mx);
	leave(p, r == STOP ? 0 : r, w->fn);
	if (w->mask & ev) {
		if (w->what == W_BINARY)
			((BinProc)w->proc)(port, ev, b.d, b.n, w->param);
		else {	/* the text as a UTF-16 BSTR */
			char *s = malloc(4 + 2 * b.n + 2);
			*(uint32_t *)s = 2 * b.n;
			t = (uint16_t *)(s + 4);
			for (int i = 0; i < b.n; i++)
				t[i] = b.d[i];
			t[b.n] = 0;
			((TextProc)w->proc)(port, ev, t, b.n, w->param);
			free(s);
		}
	}
	free(b.d);
	free(w);
	return NULL;
}

/* a procedure starts one asynchronous wait on the port; NULL cancels a running one */
static int set_wait(int port, int what, int ack, int timeout, void *proc, int param, int mask, const char *fn)
{
	Port *p = port_of(port);
	Wait *w;
	pthread_t t;
	int r;

	if (!proc) {
		r = 101;
		if (p) {
			pthread_mutex_lock(&mx);
			if (p->open) {
				r = 0;
				if (p->waiting) {
					p->stop = 1;
					pthread_cond_broadcast(&p->cv);
				}
			}
			pthread_mutex_unlock(&mx);
			log_line(port, fn, r, NULL, NULL);
		}
		return r;
	}
	if ((r = enter(port, &p, fn)))
		return r;
	w = malloc(sizeof *w);
	*w = (Wait){ p, what, ack, timeout, param, mask, proc, fn };
	pthread_mutex_lock(&mx);
	p->waiting = 1;
	pthread_mutex_unlock(&mx);
	pthread_create(&t, NULL, wait_thread, w);
	pthread_detach(t);
	return 0;
}

int16_t crwSetResponseEventProc(int16_t iPortNo, int16_t iRecMode, int32_t lTimeOut, TextProc pResponseEventProc,
	int32_t pParam, int32_t lEvent)
{
	return set_wait(iPortNo, W_RESPONSE, 1, lTimeOut, pResponseEventProc, pParam, lEvent, __func__);
}

int16_t crwSetReceiveDataBCCEventProc(int16_t iPortNo, int16_t iACKResponse, int32_t lTimeOut,
	TextProc pReceiveDataBCCEventProc, int32_t pParam, int32_t lEvent)
{
	return set_wait(iPortNo, W_BCC, iACKResponse, lTimeOut, pReceiveDataBCCEventProc, pParam, lEvent, __func__);
}

int16_t crwSetReceiveBinaryEventProc(int16_t iPortNo, int32_t lTimeOut, BinProc pReceiveBinaryEventProc,
	int32_t pParam, int32_t lEvent)
{
	return set_wait(iPortNo, W_BINARY, 0, lTimeOut, pReceiveBinaryEventProc, pParam, lEvent, __func__);
}

/* comm events, reported by the port's event thread */
int16_t crwSetCommEventProc(int16_t iPortNo, CommProc pCommEventProc, int32_t pParam, int32_t lEvent)
{
	Port *p = port_of(iPortNo);
	int r = 101;

	if (!p)
		return r;
	pthread_mutex_lock(&mx);
	if (p->open) {
		r = 0;
		p->cproc = pCommEventProc;
		p->cparam = pParam;
		p->cmask = lEvent;
		p->ev = 0;
		settle(p);
		if (p->rx.n)
			post(p, 0x1);
	}
	pthread_mutex_unlock(&mx);
	log_line(iPortNo, __func__, r, NULL, NULL);
	return r;
}

/* --- switches and lines --- */

int16_t crwComDSRCTSsw(int16_t iPortNo, int16_t iDSRCheck, int16_t iCTSCheck)
{
	Port *p;
	int r = enter(iPortNo, &p, __func__);

	if (r)
		return r;
	p->dsrsw = iDSRCheck;
	p->ctssw = iCTSCheck;
	return leave(p, r, __func__);
}

int16_t crwSetHandshake(int16_t iPortNo, int16_t iHandshake)
{
	Port *p;
	int r = enter(iPortNo, &p, __func__);

	if (r)
		return r;
	p->handshake = iHandshake;
	return leave(p, r, __func__);
}

int16_t crwGetHandshakeStatus(int16_t iPortNo, int16_t *piAutoHandshake)
{
	Port *p;
	int r = enter(iPortNo, &p, __func__);

	if (r)
		return r;
	*piAutoHandshake = p->handshake;
	return leave(p, r, __func__);
}

/* loopback plug: the unit's CTS follows RTS, its DSR and RLSD follow DTR */
int16_t crwGetLineStatus(int16_t iPortNo, int16_t *piCTSLine, int16_t *piDSRLine, int16_t *piRLSDLine)
{
	Port *p;
	int r = enter(iPortNo, &p, __func__);

	if (r)
		return r;
	pthread_mutex_lock(&mx);
	*piCTSLine = p->rts;
	*piDSRLine = *piRLSDLine = p->dtr;
	pthread_mutex_unlock(&mx);
	return leave(p, r, __func__);
}

int16_t crwSetLineControl(int16_t iPortNo, int16_t iDTRLine, int16_t iRTSLine, int16_t iBreakLine)
{
	Port *p;
	int r = enter(iPortNo, &p, __func__);

	if (r)
		return r;
	pthread_mutex_lock(&mx);
	if (p->dtr != !!iDTRLine)
		post(p, 0x2000 | 0x4000);
	if (p->rts != !!iRTSLine)
		post(p, 0x1000);
	if (!p->brk && iBreakLine)
		post(p, 0x8000);
	p->dtr = !!iDTRLine;
	p->rts = !!iRTSLine;
	p->brk = !!iBreakLine;
	pthread_cond_broadcast(&p->cv);
	pthread_mutex_unlock(&mx);
	return leave(p, r, __func__);
}

/* --- file sending --- */

int16_t crwPIDataSend(int16_t iPortNo, int16_t iRetryCount, int16_t iDSRCheck, int16_t iCTSCheck, int16_t iWidth,
	int16_t iHeith, int16_t iStartX, int16_t iStartY, uint32_t ulTimeOut, uint32_t ulComBufSize,
	const char *szPathFileName, char **bpCOMSTS, char **bpERRSEN)
{
	Port *p;
	int r = enter(iPortNo, &p, __func__);

	if (r)
		return r;
	r = file_send(p, iRetryCount, iDSRCheck, iCTSCheck, iWidth >= 0 && iHeith >= 0 && iStartX >= 0 && iStartY >= 0,
		ulTimeOut, ulComBufSize, szPathFileName, bpCOMSTS, bpERRSEN);
	return leave(p, r, __func__);
}

int16_t crwIBBinarySend(int16_t iPortNo, int16_t iRetryCount, int16_t iDSRCheck, int16_t iCTSCheck, int16_t iWidth,
	int16_t iHeith, int16_t iStartY, uint32_t ulTimeOut, uint32_t ulComBufSize, const char *szPathFileName,
	char **bpCOMSTS, char **bpERRSEN)
{
	Port *p;
	int r = enter(iPortNo, &p, __func__);

	if (r)
		return r;
	r = file_send(p, iRetryCount, iDSRCheck, iCTSCheck, iWidth >= 0 && iHeith >= 0 && iStartY >= 0,
		ulTimeOut, ulComBufSize, szPathFileName, bpCOMSTS, bpERRSEN);
	return leave(p, r, __func__);
}
