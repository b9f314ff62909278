/* Stand-in for the shell's "open a document with its program" under Mono (loaded into mono by
 * start.sh and test.sh through LD_PRELOAD). Mono 6.8's Process.Start of a document
 * (UseShellExecute) tries to run the file itself and fails with "Access denied" without ever
 * reaching its xdg-open fallback. Here a file that is no program passes Mono's execute check,
 * and running it runs xdg-open with its path instead. Other processes are left alone. */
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

int access(const char *p, int mode) {
  static int (*real)(const char *, int);
  if (!real) real = (int (*)(const char *, int))dlsym(RTLD_NEXT, "access");
  if (mode == X_OK && in_mono() && document(p)) return 0;
  return real(p, mode);
}

int execve(const char *p, char *const argv[], char *const envp[]) {
  static int (*real)(const char *, char *const[], char *const[]);
  if (!real) real = (int (*)(const char *, char *const[], char *const[]))dlsym(RTLD_NEXT, "execve");
  if (in_mono() && document(p)) {
    char *const open[] = {"xdg-open", (char *)p, NULL};
    return execvpe("xdg-open", open, envp);
  }
  return real(p, argv, envp);
}
