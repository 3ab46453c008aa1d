/* Stand-in for the Windows shell's URL handling, loaded with LD_PRELOAD on the mono command only.
 * Debian's Mono 6.8 runs Process.Start("http://...") as a program looked up over PATH and never
 * falls back to a browser. For a path that holds "://", this answers access and stat as for the
 * browser stand-in named by $STUB_BROWSER, and execve runs that stand-in with the URL as its
 * argument. Every other call passes through. Build: gcc -shared -fPIC -o urlopen.so urlopen.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

/* The URL inside a path such as "/usr/bin/http://host/page", or NULL where the path holds none. */
static const char *url_in(const char *path)
{
    const char *sep = path ? strstr(path, "://") : NULL;
    if (!sep)
        return NULL;
    while (sep > path && sep[-1] != '/')
        sep--;
    return sep;
}

static const char *browser(void)
{
    const char *b = getenv("STUB_BROWSER");
    return b ? b : "/bin/false";
}

int access(const char *path, int mode)
{
    static int (*real)(const char *, int);
    if (!real)
        real = dlsym(RTLD_NEXT, "access");
    return real(url_in(path) ? browser() : path, mode);
}

int stat(const char *path, struct stat *buf)
{
    static int (*real)(const char *, struct stat *);
    if (!real)
        real = dlsym(RTLD_NEXT, "stat");
    return real(url_in(path) ? browser() : path, buf);
}

int execve(const char *path, char *const argv[], char *const envp[])
{
    static int (*real)(const char *, char *const[], char *const[]);
    const char *url = url_in(path);
    if (!real)
        real = dlsym(RTLD_NEXT, "execve");
    if (url) {
        char *args[] = { (char *)browser(), (char *)url, NULL };
        return real(args[0], args, envp);
    }
    return real(path, argv, envp);
}
