/* Stand-in for ole32's CoCreateInstance (there is no COM on Linux): it hands out the objects of
   the class factory that managed code registers with RegisterClassFactory (ComRegistry.cs). */
#include <stdint.h>

typedef int32_t (*class_factory)(const void *clsid, const void *iid, void **object);

static class_factory factory;

void RegisterClassFactory(class_factory create)
{
    factory = create;
}

int32_t CoCreateInstance(const void *clsid, void *outer, uint32_t context, const void *iid, void **object)
{
    if (factory == 0) {
        *object = 0;
        return (int32_t)0x80040154; /* REGDB_E_CLASSNOTREG */
    }
    return factory(clsid, iid, object);
}
