/* Stand-in for Windows' user32: a low-level mouse hook fed by the X display's button presses (XInput2). */
#include <X11/extensions/XInput2.h>
#include <pthread.h>
typedef int (*Proc)(int, long, void *);
static Proc proc;
struct hook { int msg; short data[16]; };

static void *call(void *arg) {
  struct hook *h = arg;
  if (proc) proc(0, h->msg, h->data);
  return 0;
}

static void *run(void *arg) {
  Display *d = XOpenDisplay(0);
  unsigned char m[XIMaskLen(XI_LASTEVENT)] = {0};
  XIEventMask em = {XIAllMasterDevices, sizeof m, m};
  XISetMask(m, XI_RawButtonPress);
  XISelectEvents(d, DefaultRootWindow(d), &em, 1);
  static const int msg[] = {0, 0x201, 0x207, 0x204, 0, 0, 0, 0, 0x20B, 0x20B};
  for (XEvent e;;) {
    XNextEvent(d, &e);
    if (!XGetEventData(d, &e.xcookie)) continue;
    int b = ((XIRawEvent *)e.xcookie.data)->detail;
    XFreeEventData(d, &e.xcookie);
    struct hook h = {b < 10 ? msg[b] : 0, {[5] = b - 7}};
    pthread_t t;
    if (h.msg && !pthread_create(&t, 0, call, &h)) pthread_join(t, 0);
  }
}

void *SetWindowsHookExA(int id, Proc p, void *module, int thread) {
  static pthread_t t;
  if (!t) pthread_create(&t, 0, run, 0);
  proc = p;
  return (void *)1;
}

int CallNextHookEx(void *hook, int code, long w, void *l) { return 0; }

int UnhookWindowsHookEx(void *hook) { proc = 0; return 1; }
