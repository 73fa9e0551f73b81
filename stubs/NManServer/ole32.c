/*
 * Stand-in for Windows' ole32.dll, which Mono calls to create a COM object: CoCreateInstance only.
 * There is no COM here, so it loads NManServer.dll, lying beside this library, into the running
 * Mono and asks NManServer.Factory.Create for an object of the class whose Guid is the CLSID.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <libgen.h>
#include <stdio.h>
#include <string.h>
#include <mono/jit/jit.h>
#include <mono/metadata/assembly.h>

#define E_FAIL ((int)0x80004005)
#define REGDB_E_CLASSNOTREG ((int)0x80040154)

typedef struct IUnknownVtbl {
	int (*QueryInterface)(void *self, const void *riid, void **ppv);
	unsigned int (*AddRef)(void *self);
	unsigned int (*Release)(void *self);
} IUnknownVtbl;

int CoCreateInstance(const void *rclsid, void *pUnkOuter, unsigned int dwClsContext, const void *riid, void **ppv)
{
	Dl_info self;
	char path[4096];
	MonoAssembly *assembly;
	MonoClass *factory;
	MonoObject *result, *exc = NULL;
	void *args[1] = { &rclsid };
	void *unk;
	int hr;

	*ppv = NULL;
	if (!dladdr((void *)CoCreateInstance, &self))
		return E_FAIL;
	snprintf(path, sizeof path, "%s/NManServer.dll", dirname(strdupa(self.dli_fname)));
	assembly = mono_domain_assembly_open(mono_domain_get(), path);
	if (!assembly)
		return REGDB_E_CLASSNOTREG;
	factory = mono_class_from_name(mono_assembly_get_image(assembly), "NManServer", "Factory");
	result = mono_runtime_invoke(mono_class_get_method_from_name(factory, "Create", 1), NULL, args, &exc);
	if (exc)
		return E_FAIL;
	unk = *(void **)mono_object_unbox(result);
	if (!unk)
		return REGDB_E_CLASSNOTREG;
	hr = (*(IUnknownVtbl **)unk)->QueryInterface(unk, riid, ppv);
	(*(IUnknownVtbl **)unk)->Release(unk);
	return hr;
}
