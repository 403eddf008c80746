/* Stand-in for the one ole32 entry point that Mono calls here, CoCreateInstance. These machines
   have no COM: the managed stand-in for the COM server (../SQLDMOServer) hands its factory to
   SetFactory, and CoCreateInstance passes every request on to it. */

typedef int (*factory_fn)(const void *clsid, const void *iid, void **ppv);

static factory_fn factory;

void SetFactory(factory_fn f)
{
    factory = f;
}

int CoCreateInstance(const void *clsid, void *outer, unsigned ctx, const void *iid, void **ppv)
{
    (void) outer;
    (void) ctx;
    if (!factory) {
        *ppv = 0;
        return (int) 0x80040154; /* REGDB_E_CLASSNOTREG: no server has registered */
    }
    return factory(clsid, iid, ppv);
}
