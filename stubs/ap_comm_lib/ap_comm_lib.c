/*
 * ap_comm_lib.c - a small working replacement of the instrument link library
 * `ap_comm_lib` (ap_comm_lib.dll) that the program loads through DllImport in
 * src/APCom.vb (class allCom).  It does TCP only: there is no VISA, USB or GPIB
 * on this machine, so USB/GPIB addresses fail to open and the VISA calls are
 * no-ops.  Only the functions allCom actually calls are here.
 *
 * Build (Linux):
 *   gcc -shared -fPIC -O2 -o libap_comm_lib.so ap_comm_lib.c -lpthread
 * and put libap_comm_lib.so beside the program's exe.
 *
 * Device search (ap_comm_find) probes the `host:port` targets listed in the
 * environment variable AP_COMM_FIND_TARGETS (separated by ',' or ';'), read
 * at every call; default "127.0.0.1:18".
 */
#define _GNU_SOURCE
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <errno.h>
#include <time.h>
#include <fcntl.h>
#include <poll.h>
#include <unistd.h>
#include <pthread.h>
#include <ifaddrs.h>
#include <netdb.h>
#include <arpa/inet.h>
#include <netinet/in.h>
#include <netinet/tcp.h>
#include <sys/socket.h>
#include <sys/stat.h>

#define VI_SUCCESS            0
#define VI_SUCCESS_MAX_CNT    ((int32_t)0x3FFF0006)
#define VI_ERROR_SYSTEM_ERROR ((int32_t)0xBFFF0000u)
#define VI_ERROR_INV_OBJECT   ((int32_t)0xBFFF000Eu)
#define VI_ERROR_RSRC_NFOUND  ((int32_t)0xBFFF0011u)
#define VI_ERROR_TMO          ((int32_t)0xBFFF0015u)
#define VI_ERROR_IO           ((int32_t)0xBFFF003Eu)
#define VI_ERROR_FILE_ACCESS  ((int32_t)0xBFFF00A1u)
#define VI_ERROR_FILE_IO      ((int32_t)0xBFFF00A2u)
#define VI_ERROR_CONN_LOST    ((int32_t)0xBFFF00A6u)

#define MAX_LINKS 64
#define RBUF_SIZE 65536

typedef struct {
    int32_t id;
    int fd;
    volatile int tmo_ms;        /* set from any thread, read at every wait */
    int refs, closed;           /* guarded by g_mu */
    pthread_mutex_t io;         /* one I/O call on the link at a time */
    size_t rpos, rlen;          /* received, not yet consumed bytes */
    unsigned char rbuf[RBUF_SIZE];
} link_t;

static pthread_mutex_t g_mu = PTHREAD_MUTEX_INITIALIZER;
static link_t *g_links[MAX_LINKS];
static int32_t g_next_id = 1;
static volatile int g_pref_iface = -1;

/* ---- helpers ------------------------------------------------------------ */

/* Copy a caller string that has no NUL and no length: stop at NUL, at a
 * control byte or at the bound. */
static void scan_str(const uint8_t *p, size_t bound, char *out)
{
    size_t n = 0;
    if (p)
        while (n < bound && p[n] >= 0x20) { out[n] = (char)p[n]; n++; }
    out[n] = 0;
}

/* A file path as the program gives it, Windows style: a backslash is a separator. */
static void scan_path(const uint8_t *p, char *out)
{
    scan_str(p, 4096, out);
    for (; *out; out++) if (*out == '\\') *out = '/';
}

static long long now_ms(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return (long long)ts.tv_sec * 1000 + ts.tv_nsec / 1000000;
}

/* 1 ready, 0 timeout (tmo_ms <= 0: wait forever) */
static int wait_fd(int fd, short ev, int tmo_ms)
{
    struct pollfd p = { fd, ev, 0 };
    int r;
    do r = poll(&p, 1, tmo_ms > 0 ? tmo_ms : -1); while (r < 0 && errno == EINTR);
    return r != 0;
}

static int32_t tcp_connect(const char *host, const char *port, int tmo_ms, int *out_fd)
{
    struct addrinfo hints, *res, *ai;
    int32_t st = VI_ERROR_RSRC_NFOUND;
    long long end = now_ms() + tmo_ms;
    memset(&hints, 0, sizeof hints);
    hints.ai_family = AF_UNSPEC;
    hints.ai_socktype = SOCK_STREAM;
    hints.ai_flags = AI_NUMERICSERV;
    if (getaddrinfo(host, port, &hints, &res) != 0) return VI_ERROR_RSRC_NFOUND;
    for (ai = res; ai; ai = ai->ai_next) {
        int fd = socket(ai->ai_family, ai->ai_socktype | SOCK_NONBLOCK | SOCK_CLOEXEC, ai->ai_protocol);
        int err = 0, one = 1;
        socklen_t len = sizeof err;
        long long left = end - now_ms();
        if (fd < 0) continue;
        if (connect(fd, ai->ai_addr, ai->ai_addrlen) < 0) {
            if (errno != EINPROGRESS) err = errno;
            else if (tmo_ms > 0 && left <= 0) err = ETIMEDOUT;
            else if (!wait_fd(fd, POLLOUT, tmo_ms > 0 ? (int)left : 0)) err = ETIMEDOUT;
            else getsockopt(fd, SOL_SOCKET, SO_ERROR, &err, &len);
        }
        if (!err) {
            setsockopt(fd, IPPROTO_TCP, TCP_NODELAY, &one, sizeof one);
            *out_fd = fd;
            freeaddrinfo(res);
            return VI_SUCCESS;
        }
        close(fd);
        st = err == ETIMEDOUT ? VI_ERROR_TMO : VI_ERROR_RSRC_NFOUND;
    }
    freeaddrinfo(res);
    return st;
}

/* "host:port" split at the last ':'; "[v6]:port" accepted; no ':' -> port 18 */
static void split_addr(char *a, char **host, char **port)
{
    char *c = strrchr(a, ':');
    *host = a;
    *port = "18";
    if (c) { *c = 0; *port = c + 1; }
    if (**host == '[') {
        char *e = strchr(*host, ']');
        if (e) *e = 0;
        (*host)++;
    }
}

static link_t *get_link(int32_t id)
{
    link_t *l = NULL;
    pthread_mutex_lock(&g_mu);
    for (int i = 0; i < MAX_LINKS; i++)
        if (g_links[i] && g_links[i]->id == id && id > 0) { l = g_links[i]; l->refs++; break; }
    pthread_mutex_unlock(&g_mu);
    if (l) pthread_mutex_lock(&l->io);
    return l;
}

static void put_link(link_t *l)
{
    int last;
    pthread_mutex_unlock(&l->io);
    pthread_mutex_lock(&g_mu);
    last = --l->refs == 0 && l->closed;
    pthread_mutex_unlock(&g_mu);
    if (last) { close(l->fd); pthread_mutex_destroy(&l->io); free(l); }
}

/* receive more bytes into the link buffer; VI_SUCCESS or an error status */
static int32_t fill(link_t *l)
{
    ssize_t n;
    if (l->rpos == l->rlen) l->rpos = l->rlen = 0;
    else if (l->rlen == RBUF_SIZE) {
        memmove(l->rbuf, l->rbuf + l->rpos, l->rlen - l->rpos);
        l->rlen -= l->rpos; l->rpos = 0;
    }
    for (;;) {
        if (!wait_fd(l->fd, POLLIN, l->tmo_ms)) return VI_ERROR_TMO;
        n = recv(l->fd, l->rbuf + l->rlen, RBUF_SIZE - l->rlen, 0);
        if (n > 0) { l->rlen += (size_t)n; return VI_SUCCESS; }
        if (n < 0 && (errno == EINTR || errno == EAGAIN || errno == EWOULDBLOCK)) continue;
        return VI_ERROR_CONN_LOST;
    }
}

/* next byte (0..255) or an error status (negative) */
static int32_t get_byte(link_t *l)
{
    if (l->rpos == l->rlen) { int32_t st = fill(l); if (st) return st; }
    return l->rbuf[l->rpos++];
}

static int32_t send_all(link_t *l, const void *p, size_t n, size_t *sent, int more)
{
    const char *b = p;
    size_t done = 0;
    int32_t st = VI_SUCCESS;
    while (done < n) {
        ssize_t r = send(l->fd, b + done, n - done, MSG_NOSIGNAL | (more ? MSG_MORE : 0));
        if (r > 0) { done += (size_t)r; continue; }
        if (r < 0 && errno == EINTR) continue;
        if (r < 0 && (errno == EAGAIN || errno == EWOULDBLOCK)) {
            if (!wait_fd(l->fd, POLLOUT, l->tmo_ms)) { st = VI_ERROR_TMO; break; }
            continue;
        }
        st = VI_ERROR_CONN_LOST;
        break;
    }
    if (sent) *sent = done;
    return st;
}

/* ---- exported functions --------------------------------------------------- */

int32_t ap_comm_getVersion(void) { return (1 << 16) | (0 << 8) | 0; }

void ap_comm_formatVersionString(int32_t version, void *buffer)
{
    /* Mono passes the caller's Char() array in only, so nothing written here would reach it */
    (void)version; (void)buffer;
}

int32_t ap_comm_loadVisa(void) { return 0; }
int32_t ap_comm_freeVisa(void) { return 0; }

int32_t ap_comm_open(const uint8_t *address, int32_t tmo_ms, int32_t *retLinkID)
{
    char a[257], *host, *port;
    int fd = -1, slot = -1;
    int32_t st;
    link_t *l;

    scan_str(address, 256, a);
    if (strstr(a, "USB"))  { if (retLinkID) *retLinkID = -3; return VI_ERROR_RSRC_NFOUND; }
    if (strstr(a, "GPIB")) { if (retLinkID) *retLinkID = -4; return VI_ERROR_RSRC_NFOUND; }
    if (retLinkID) *retLinkID = -1;
    split_addr(a, &host, &port);
    if (!*host || !*port) return VI_ERROR_RSRC_NFOUND;
    st = tcp_connect(host, port, tmo_ms, &fd);
    if (st) return st;

    l = calloc(1, sizeof *l);
    if (!l) { close(fd); return VI_ERROR_SYSTEM_ERROR; }
    l->fd = fd;
    l->tmo_ms = tmo_ms;
    pthread_mutex_init(&l->io, NULL);

    pthread_mutex_lock(&g_mu);
    for (int i = 0; i < MAX_LINKS && slot < 0; i++) if (!g_links[i]) slot = i;
    if (slot >= 0) {
        for (int busy = 1; busy; ) {          /* never hand out an id that is open */
            l->id = g_next_id;
            g_next_id = g_next_id == INT32_MAX ? 1 : g_next_id + 1;
            busy = 0;
            for (int i = 0; i < MAX_LINKS; i++) if (g_links[i] && g_links[i]->id == l->id) busy = 1;
        }
        g_links[slot] = l;
    }
    pthread_mutex_unlock(&g_mu);
    if (slot < 0) { close(fd); pthread_mutex_destroy(&l->io); free(l); return VI_ERROR_SYSTEM_ERROR; }
    if (retLinkID) *retLinkID = l->id;
    return VI_SUCCESS;
}

int32_t ap_comm_close(uint64_t link_id)
{
    link_t *l = NULL;
    int last = 0;
    pthread_mutex_lock(&g_mu);
    for (int i = 0; i < MAX_LINKS; i++)
        if (g_links[i] && link_id > 0 && (uint64_t)g_links[i]->id == link_id) {
            l = g_links[i]; g_links[i] = NULL;
            l->closed = 1;
            shutdown(l->fd, SHUT_RDWR);     /* wakes a read in progress */
            last = l->refs == 0;
            break;
        }
    pthread_mutex_unlock(&g_mu);
    if (!l) return VI_ERROR_INV_OBJECT;
    if (last) { close(l->fd); pthread_mutex_destroy(&l->io); free(l); }
    return VI_SUCCESS;
}

int32_t ap_comm_read(int32_t link, uint8_t *buf, int32_t count, int32_t *retCount)
{
    int32_t n = 0, st = VI_SUCCESS, c = 0;
    link_t *l = get_link(link);
    if (!l) st = VI_ERROR_INV_OBJECT;
    else if (!buf || count <= 0) st = VI_ERROR_IO;
    else {
        while (n < count && c != '\n') {
            c = get_byte(l);
            if (c < 0) { st = c; n = 0; break; }
            buf[n++] = (uint8_t)c;
        }
        if (st == VI_SUCCESS && c != '\n') {   /* buffer full: drop the rest of the line */
            st = VI_SUCCESS_MAX_CNT;
            while ((c = get_byte(l)) >= 0 && c != '\n') {}
        }
    }
    if (l) put_link(l);
    if (buf && count > n) memset(buf + n, ' ', (size_t)(count - n));
    if (retCount) *retCount = n;
    return st;
}

int32_t ap_comm_write(int32_t link, const uint8_t *buf, int32_t count, int32_t *retCount)
{
    size_t sent = 0;
    int32_t st = VI_SUCCESS;
    link_t *l = get_link(link);
    if (!l) st = VI_ERROR_INV_OBJECT;
    else if (buf && count > 0) {
        int lf = buf[count - 1] != '\n';
        st = send_all(l, buf, (size_t)count, &sent, lf);
        if (!st && lf) st = send_all(l, "\n", 1, NULL, 0);
    }
    if (l) put_link(l);
    if (retCount) *retCount = (int32_t)sent;
    return st;
}

int32_t ap_comm_setTmoMs(int32_t link, int32_t tmo_ms)
{
    int32_t st = VI_ERROR_INV_OBJECT;
    pthread_mutex_lock(&g_mu);       /* not the I/O lock: a read may be waiting */
    for (int i = 0; i < MAX_LINKS; i++)
        if (g_links[i] && g_links[i]->id == link) { g_links[i]->tmo_ms = tmo_ms; st = VI_SUCCESS; }
    pthread_mutex_unlock(&g_mu);
    return st;
}

int32_t ap_comm_clear(int32_t link)
{
    char tmp[4096];
    link_t *l = get_link(link);
    if (!l) return VI_ERROR_INV_OBJECT;
    l->rpos = l->rlen = 0;
    while (recv(l->fd, tmp, sizeof tmp, MSG_DONTWAIT) > 0) {}
    put_link(l);
    return VI_SUCCESS;
}

int32_t ap_comm_set_preferred_lan_iface(int32_t index)
{
    g_pref_iface = index;   /* kept only: every target is reached through the routing table */
    return 0;
}

int32_t ap_comm_get_lan_interface_list(uint8_t *list)
{
    struct ifaddrs *ifa, *i;
    size_t n = 0;
    int count = 0;
    char e[160], ip[INET_ADDRSTRLEN];
    if (!list) return 0;
    if (getifaddrs(&ifa) == 0) {
        for (i = ifa; i; i = i->ifa_next) {
            if (!i->ifa_addr || i->ifa_addr->sa_family != AF_INET) continue;
            inet_ntop(AF_INET, &((struct sockaddr_in *)i->ifa_addr)->sin_addr, ip, sizeof ip);
            snprintf(e, sizeof e, "%.64s (%s)\\", i->ifa_name, ip);
            if (strchr(e, '\\') != e + strlen(e) - 1 || n + strlen(e) > 1024) continue;
            memcpy(list + n, e, strlen(e)); n += strlen(e); count++;
        }
        freeifaddrs(ifa);
    }
    if (!count) { memcpy(list, "default\\", 8); n = 8; count = 1; }
    list[n] = 0;
    return count;
}

/* send `*IDN?` to one target and append `<model>:<serial>:<ip>:<port>:;` */
static size_t probe(const char *target, int tmo_ms, char *out, size_t cap)
{
    char a[257], *host, *port, line[1024], ip[INET_ADDRSTRLEN], ent[1200];
    char *f[4] = { 0 };
    struct sockaddr_in sa;
    socklen_t sl = sizeof sa;
    size_t n = 0, len;
    int fd, nf = 0;
    long long end = now_ms() + tmo_ms;

    snprintf(a, sizeof a, "%s", target);
    split_addr(a, &host, &port);
    if (tcp_connect(host, port, tmo_ms, &fd)) return 0;
    if (getpeername(fd, (struct sockaddr *)&sa, &sl) < 0 || sa.sin_family != AF_INET
        || send(fd, "*IDN?\n", 6, MSG_NOSIGNAL) != 6) { close(fd); return 0; }
    inet_ntop(AF_INET, &sa.sin_addr, ip, sizeof ip);
    while (n < sizeof line - 1 && !memchr(line, '\n', n)) {
        long long left = end - now_ms();
        ssize_t r;
        if (left <= 0 || !wait_fd(fd, POLLIN, (int)left)) break;
        r = recv(fd, line + n, sizeof line - 1 - n, 0);
        if (r == 0 || (r < 0 && errno != EINTR && errno != EAGAIN)) break;
        if (r > 0) n += (size_t)r;
    }
    close(fd);
    line[n] = 0;
    if (!memchr(line, '\n', n)) return 0;
    for (char *p = line; *p; p++)            /* no field or entry separators in fields */
        if (*p == ':' || *p == ';' || (unsigned char)*p < 0x20) *p = *p == '\n' || *p == '\r' ? 0 : '_';
    for (char *p = line, *s; nf < 4 && p; nf++) {
        s = strchr(p, ',');
        if (s) *s = 0;
        while (*p == ' ') p++;
        for (char *t = p + strlen(p); t > p && t[-1] == ' '; ) *--t = 0;
        f[nf] = p;
        p = s ? s + 1 : NULL;
    }
    if (nf < 3) return 0;
    len = (size_t)snprintf(ent, sizeof ent, "%s:%s:%s:%s:;", f[1], f[2], ip, port);
    if (len >= sizeof ent || len > cap) return 0;
    memcpy(out, ent, len);
    return len;
}

int32_t ap_comm_find(uint8_t *devices, int32_t tmo_ms, int32_t count, int32_t *retCount, int32_t iface_flags)
{
    const char *env = getenv("AP_COMM_FIND_TARGETS");
    char targets[4096], *save = NULL, *t, *list[64];
    int nt = 0;
    size_t n = 0;
    long long end = now_ms() + (tmo_ms > 0 ? tmo_ms : 1000);

    (void)iface_flags;   /* 0x200 (GPIB via VISA): no such bus here, nothing extra */
    if (retCount) *retCount = 0;
    if (!devices || count <= 0) return 0;
    snprintf(targets, sizeof targets, "%s", env && *env ? env : "127.0.0.1:18");
    for (t = strtok_r(targets, ",;", &save); t && nt < 64; t = strtok_r(NULL, ",;", &save)) {
        while (*t == ' ' || *t == '\t') t++;
        for (char *e = t + strlen(t); e > t && (e[-1] == ' ' || e[-1] == '\t'); ) *--e = 0;
        if (*t) list[nt++] = t;
    }
    for (int i = 0; i < nt; i++) {     /* each target gets a fair share of the time left */
        long long left = (end - now_ms()) / (nt - i);
        if (left <= 0) break;
        n += probe(list[i], (int)left, (char *)devices + n, (size_t)count - n);
    }
    if (n < (size_t)count) devices[n] = 0;
    if (retCount) *retCount = (int32_t)n;
    return 0;
}

int32_t ap_comm_writeBlockFile_apHeader(int32_t link, const uint8_t *path)
{
    char p[4097], num[16], hdr[24], chunk[65536];
    struct stat sb;
    size_t r;
    int32_t st;
    FILE *f;
    link_t *l;

    scan_path(path, p);
    f = fopen(p, "rb");
    if (!f) return VI_ERROR_FILE_ACCESS;
    if (fstat(fileno(f), &sb) < 0 || sb.st_size >= 1000000000) { fclose(f); return VI_ERROR_FILE_IO; }
    l = get_link(link);
    if (!l) { fclose(f); return VI_ERROR_INV_OBJECT; }
    snprintf(num, sizeof num, "%lld", (long long)sb.st_size);
    snprintf(hdr, sizeof hdr, "#%d%s", (int)strlen(num), num);
    st = send_all(l, hdr, strlen(hdr), NULL, 1);
    while (!st && (r = fread(chunk, 1, sizeof chunk, f)) > 0)
        st = send_all(l, chunk, r, NULL, 1);
    if (!st && ferror(f)) st = VI_ERROR_FILE_IO;
    if (!st) st = send_all(l, "\n", 1, NULL, 0);
    put_link(l);
    fclose(f);
    return st;
}

int32_t ap_comm_readBlockFile(int32_t link, const uint8_t *cmd, const uint8_t *path)
{
    char p[4097], c4[4098];
    int32_t st = VI_SUCCESS, c;
    FILE *f;
    link_t *l;

    scan_path(path, p);
    f = fopen(p, "wb");                      /* created before waiting for data */
    if (!f) return VI_ERROR_FILE_ACCESS;
    l = get_link(link);
    if (!l) { fclose(f); return VI_ERROR_INV_OBJECT; }
    scan_str(cmd, 4096, c4);
    if (*c4) { strcat(c4, "\n"); st = send_all(l, c4, strlen(c4), NULL, 0); }
    do c = st ? st : get_byte(l); while (c == '\r' || c == '\n' || c == ' ');
    if (c < 0) st = c;
    else if (c == '#') {
        int d = get_byte(l);
        long long len = 0;
        if (d < 0) st = d;
        else if (d >= '1' && d <= '9') {
            for (d -= '0'; d > 0 && !st; d--) {
                c = get_byte(l);
                if (c < 0) st = c;
                else if (c < '0' || c > '9') st = VI_ERROR_IO;
                else len = len * 10 + (c - '0');
            }
            while (!st && len > 0) {
                size_t k;
                if (l->rpos == l->rlen && (st = fill(l)) != VI_SUCCESS) break;
                k = l->rlen - l->rpos;
                if ((long long)k > len) k = (size_t)len;
                if (fwrite(l->rbuf + l->rpos, 1, k, f) != k) st = VI_ERROR_FILE_IO;
                l->rpos += k; len -= (long long)k;
            }
            if (!st) {                          /* trailing (CR) LF, if it comes */
                c = get_byte(l);
                if (c == '\r') c = get_byte(l);
                if (c >= 0 && c != '\n') l->rpos--;
            }
        } else if (d == '0') {                  /* indefinite block: up to LF */
            while ((c = get_byte(l)) >= 0 && c != '\n')
                if (fputc(c, f) == EOF) st = VI_ERROR_FILE_IO;
            if (c < 0) st = c;
        } else st = VI_ERROR_IO;
    } else {                                    /* a plain line: keep it as is */
        int cr = 0;
        for (; c >= 0 && c != '\n'; c = get_byte(l)) {
            if (cr && fputc('\r', f) == EOF) st = VI_ERROR_FILE_IO;
            cr = c == '\r';
            if (!cr && fputc(c, f) == EOF) st = VI_ERROR_FILE_IO;
        }
        if (c < 0) st = c;
    }
    put_link(l);
    if (fclose(f) != 0 && !st) st = VI_ERROR_FILE_IO;
    return st;
}
