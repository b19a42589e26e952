/* Stand-in: not part of DMap. Starts Mono from a non-PIE executable (gcc -no-pie) so that
   libgdiplus's heap lies low in the address space and the device-context handles Mono's
   Graphics.GetHdc returns fit in 32 bits: DMap and MapObjects2 pass an hDC as an int
   (OLE_HANDLE), as on Windows. With address-space randomization the kernel may start that heap
   just below Mono's code (about 1 GB up), where it cannot grow, and malloc then maps memory high
   up; so the launcher turns randomization off for its process and starts itself again once (under
   its own name), and the heap begins right after it with room to grow. Where that is refused it
   runs on as it is. One malloc arena keeps memory allocated on other threads in that heap too,
   and a fixed mmap threshold keeps large buffers (bitmaps) out of it, so it stays far below 2 GB.
   Run as `launcher Program.exe args...`, like `mono`. */
#include <limits.h>
#include <malloc.h>
#include <sys/personality.h>
#include <unistd.h>
int mono_main(int, char **);
int main(int argc, char **argv)
{
	char self[PATH_MAX];
	ssize_t length;
	int persona = personality(0xffffffff);
	if (persona != -1 && !(persona & ADDR_NO_RANDOMIZE)
	    && personality(persona | ADDR_NO_RANDOMIZE) != -1
	    && (length = readlink("/proc/self/exe", self, sizeof self - 1)) > 0) {
		self[length] = 0;
		execv(self, argv);
	}
	mallopt(M_ARENA_MAX, 1);
	mallopt(M_MMAP_THRESHOLD, 128 * 1024);
	return mono_main(argc, argv);
}
