/* Stand-in for WSC.dll, the native socket-client library that Main.vb and msg_wnd.vb call by
 * Declare; the real one is not to be had. Built as libWSC.so, which Mono loads for
 * Lib "WSC.dll". It talks to the chat server over TCP: each message is one frame, its text and
 * one NUL byte. Only the members the program calls are here. */
#include <netdb.h>
#include <poll.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/socket.h>
#include <unistd.h>

typedef struct {
    int sock;    /* -1 when not connected */
    int closed;  /* the server closed, or ShutdownClient ran */
    char *buf;   /* bytes received and not yet handed out */
    size_t len;
} wsc;

#define OBJ(p) ((wsc *)(intptr_t)(p))

int64_t CreateWSC(int64_t *objptr, int port, const char *serverName)
{
    wsc *w = calloc(1, sizeof *w);
    struct addrinfo hints = {0}, *res, *ai;
    char service[16];

    w->sock = -1;
    hints.ai_socktype = SOCK_STREAM;
    snprintf(service, sizeof service, "%d", port);
    if (serverName && port > 0 && getaddrinfo(serverName, service, &hints, &res) == 0) {
        for (ai = res; ai && w->sock < 0; ai = ai->ai_next) {
            w->sock = socket(ai->ai_family, ai->ai_socktype, ai->ai_protocol);
            if (w->sock >= 0 && connect(w->sock, ai->ai_addr, ai->ai_addrlen) != 0) {
                close(w->sock);
                w->sock = -1;
            }
        }
        freeaddrinfo(res);
    }
    *objptr = (int64_t)(intptr_t)w;
    return *objptr;
}

int GetSocket(int64_t objptr)
{
    return OBJ(objptr)->sock;
}

void SetSocket(int64_t *objptr, int temp)
{
    OBJ(*objptr)->sock = temp;
}

int SendMSG(int64_t *objptr, const char *sMsg)
{
    return send(OBJ(*objptr)->sock, sMsg, strlen(sMsg) + 1, MSG_NOSIGNAL);
}

/* The next whole frame as a malloc'd string, which the caller frees; NULL when none came within
 * delay milliseconds. With no socket, or once it is closed, it only waits. */
char *RecieveMsg(int64_t *objptr, int delay)
{
    wsc *w = OBJ(*objptr);
    char chunk[4096], *end, *msg;
    size_t n;
    ssize_t got;

    if (!w->len || !memchr(w->buf, 0, w->len)) {
        struct pollfd p = {w->closed ? -1 : w->sock, POLLIN, 0};
        if (poll(&p, 1, delay) <= 0)
            return NULL;
        got = recv(w->sock, chunk, sizeof chunk, 0);
        if (got <= 0) {
            w->closed = 1;
            return NULL;
        }
        w->buf = realloc(w->buf, w->len + got);
        memcpy(w->buf + w->len, chunk, got);
        w->len += got;
    }
    end = memchr(w->buf, 0, w->len);
    if (!end)
        return NULL;
    n = end - w->buf + 1;
    msg = malloc(n);
    memcpy(msg, w->buf, n);
    memmove(w->buf, w->buf + n, w->len - n);
    w->len -= n;
    return msg;
}

void ShutdownClient(int64_t objptr, int clientSocket)
{
    OBJ(objptr)->closed = 1;
    shutdown(clientSocket, SHUT_RDWR);
    close(clientSocket);
}
