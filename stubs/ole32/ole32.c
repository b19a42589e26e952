/* Stand-in for Windows' ole32.dll, which Linux lacks: Mono creates a ComImport class
   (New DataConnection, New MapLayer...) through ole32's CoCreateInstance. This libole32.so
   hands the class id to the function the MapObjects2 stand-in registers with
   RegisterClassFactory; that function returns the IUnknown of the managed stand-in object. */
typedef int (*create_fn)(const void *clsid, void **unknown);
static create_fn create;
void RegisterClassFactory(create_fn fn) { create = fn; }
int CoCreateInstance(const void *clsid, void *outer, unsigned context, const void *iid, void **unknown)
{ return create ? create(clsid, unknown) : 0x80040154; /* class not registered */ }
