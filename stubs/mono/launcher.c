/* Stand-in: not part of DMap. Starts Mono from a non-PIE executable (gcc -no-pie) so that
   libgdiplus's heap lies low in the address space and the device-context handles Mono's
   Graphics.GetHdc returns fit in 32 bits: DMap and MapObjects2 pass an hDC as an int
   (OLE_HANDLE), as on Windows. One malloc arena keeps memory allocated on other threads in that
   heap too, and a fixed mmap threshold keeps large buffers (bitmaps) out of it, so it stays far
   below 2 GB. Run as `launcher Program.exe args...`, like `mono`. */
#include <malloc.h>
int mono_main(int, char **);
int main(int argc, char **argv)
{
	mallopt(M_ARENA_MAX, 1);
	mallopt(M_MMAP_THRESHOLD, 128 * 1024);
	return mono_main(argc, argv);
}
