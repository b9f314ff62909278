/* Stand-in for the shell's "open a document with its program" under Mono (loaded into mono by
 * start.sh and test.sh through LD_PRELOAD). Mono 6.8's Process.Start of a document or an address
 * (UseShellExecute) tries to run it as a program: a document fails with "Access denied", an
 * address (looked for as a file in the current folder and the folders of PATH) with "Cannot find
 * the specified file"; its xdg-open fallback finds xdg-open but then returns that error unrun.
 * Here a file that is no program, or an address, passes Mono's execute check, and running it runs
 * xdg-open with its path or address instead. Other processes are left alone. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

static int in_mono(void) {
  char exe[256]; ssize_t n = readlink("/proc/self/exe", exe, sizeof exe - 1);
  if (n < 0) return 0;
  exe[n] = 0;
  return strstr(exe, "/mono") != NULL;
}

/* a document: a plain file with no execute bit */
static int document(const char *p) {
  struct stat st;
  return stat(p, &st) == 0 && S_ISREG(st.st_mode) && !(st.st_mode & 0111);
}

/* an address (scheme://...) after the folder Mono put before it, or NULL */
static const char *address(const char *p) {
  const char *a = strstr(p, "://");
  while (a && a > p && a[-1] != '/') a--;
  return a && a > p ? a : NULL;
}

int access(const char *p, int mode) {
  static int (*real)(const char *, int);
  if (!real) real = (int (*)(const char *, int))dlsym(RTLD_NEXT, "access");
  if (mode == X_OK && in_mono() && (address(p) || document(p))) return 0;
  return real(p, mode);
}

/* an address is a plain program file to Mono's execute check */
int stat(const char *p, struct stat *st) {
  static int (*real)(const char *, struct stat *);
  if (!real) real = (int (*)(const char *, struct stat *))dlsym(RTLD_NEXT, "stat");
  if (address(p) && in_mono()) { memset(st, 0, sizeof *st); st->st_mode = S_IFREG | 0755; return 0; }
  return real(p, st);
}

int execve(const char *p, char *const argv[], char *const envp[]) {
  static int (*real)(const char *, char *const[], char *const[]);
  if (!real) real = (int (*)(const char *, char *const[], char *const[]))dlsym(RTLD_NEXT, "execve");
  if (in_mono() && (address(p) || document(p))) {
    char *const open[] = {"xdg-open", (char *)(address(p) ? address(p) : p), NULL};
    return execvpe("xdg-open", open, envp);
  }
  return real(p, argv, envp);
}
