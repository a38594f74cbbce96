/* Stand-in for the chat server that UIC talks to; the real one is not to be had.
 * Started as `uic-server PORT ACCOUNTS`, it listens on 127.0.0.1 only and serves many clients
 * at once. A frame is a message's text and one NUL byte. "4:user:pass" signs the connection on
 * as the account's UIC, when a line "user pass UIC" of ACCOUNTS matches, and is answered
 * "4:UIC"; "106:from:to:text" is handed unchanged to the connection signed on as "to"; anything
 * else is ignored. It prints each sign-on and each connection that goes. */
#include <arpa/inet.h>
#include <poll.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/socket.h>
#include <unistd.h>

#define MAXC 64

static struct client {
    int fd;
    char uic[32];
    char buf[65536];
    size_t len;
} c[MAXC];
static const char *accounts;

static void sendframe(int fd, const char *msg)
{
    send(fd, msg, strlen(msg) + 1, MSG_NOSIGNAL);
}

static void handle(struct client *from, const char *msg)
{
    char user[256], pass[256], u[256], p[256], uic[32], reply[40];
    FILE *f;
    int i;

    if (sscanf(msg, "4:%255[^:]:%255[^:]", user, pass) == 2 && (f = fopen(accounts, "r"))) {
        while (fscanf(f, "%255s %255s %31s", u, p, uic) == 3)
            if (!strcmp(u, user) && !strcmp(p, pass)) {
                strcpy(from->uic, uic);
                snprintf(reply, sizeof reply, "4:%s", uic);
                sendframe(from->fd, reply);
                printf("signed on %s as %s\n", user, uic);
                break;
            }
        fclose(f);
    } else if (sscanf(msg, "106:%*[^:]:%31[^:]", uic) == 1) {
        for (i = 0; i < MAXC; i++)
            if (c[i].fd >= 0 && !strcmp(c[i].uic, uic))
                sendframe(c[i].fd, msg);
    }
}

int main(int argc, char **argv)
{
    struct sockaddr_in addr = {0};
    struct pollfd p[MAXC + 1];
    int lfd, i, one = 1;
    ssize_t got;
    char *end;

    if (argc != 3) {
        fprintf(stderr, "usage: %s PORT ACCOUNTS\n", argv[0]);
        return 2;
    }
    accounts = argv[2];
    setvbuf(stdout, NULL, _IOLBF, 0);
    addr.sin_family = AF_INET;
    addr.sin_port = htons(atoi(argv[1]));
    addr.sin_addr.s_addr = htonl(INADDR_LOOPBACK);
    lfd = socket(AF_INET, SOCK_STREAM, 0);
    setsockopt(lfd, SOL_SOCKET, SO_REUSEADDR, &one, sizeof one);
    if (bind(lfd, (struct sockaddr *)&addr, sizeof addr) || listen(lfd, 16)) {
        perror("uic-server");
        return 1;
    }
    printf("listening on 127.0.0.1:%s\n", argv[1]);
    for (i = 0; i < MAXC; i++)
        c[i].fd = -1;
    for (;;) {
        p[MAXC] = (struct pollfd){lfd, POLLIN, 0};
        for (i = 0; i < MAXC; i++)
            p[i] = (struct pollfd){c[i].fd, POLLIN, 0};
        if (poll(p, MAXC + 1, -1) < 0)
            continue;
        if (p[MAXC].revents) {
            int fd = accept(lfd, NULL, NULL);
            for (i = 0; i < MAXC && c[i].fd >= 0; i++)
                ;
            if (i == MAXC)
                close(fd);
            else
                c[i] = (struct client){.fd = fd};
        }
        for (i = 0; i < MAXC; i++) {
            if (c[i].fd < 0 || !p[i].revents)
                continue;
            got = recv(c[i].fd, c[i].buf + c[i].len, sizeof c[i].buf - c[i].len, 0);
            if (got <= 0 || (c[i].len += got) == sizeof c[i].buf) {
                printf("gone %s\n", c[i].uic[0] ? c[i].uic : "(not signed on)");
                close(c[i].fd);
                c[i].fd = -1;
                continue;
            }
            while ((end = memchr(c[i].buf, 0, c[i].len))) {
                handle(&c[i], c[i].buf);
                c[i].len -= end - c[i].buf + 1;
                memmove(c[i].buf, end + 1, c[i].len);
            }
        }
    }
}
