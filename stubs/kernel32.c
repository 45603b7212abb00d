/*
 * Stand-in for the three kernel32.dll entries frmNicePayments declares (LoadLibraryA,
 * GetProcAddress, FreeLibrary), over dlopen and dlsym. The path may use backslashes, as the code
 * builds it; a handle is a small number, since the code keeps handles in Int32.
 */
#include <dlfcn.h>
#include <stdlib.h>
#include <string.h>

#define MAX_MODULES 64
static void *modules[MAX_MODULES];

int LoadLibraryA(const char *path)
{
    char *unix_path = strdup(path);
    for (char *p = unix_path; *p; p++)
        if (*p == '\\')
            *p = '/';
    void *module = dlopen(unix_path, RTLD_NOW);
    free(unix_path);
    if (!module)
        return 0;
    for (int i = 0; i < MAX_MODULES; i++)
        if (!modules[i] || modules[i] == module) {
            modules[i] = module;
            return i + 1;
        }
    dlclose(module);
    return 0;
}

void *GetProcAddress(int module, const char *name)
{
    if (module < 1 || module > MAX_MODULES || !modules[module - 1])
        return NULL;
    return dlsym(modules[module - 1], name);
}

int FreeLibrary(int module)
{
    if (module < 1 || module > MAX_MODULES || !modules[module - 1])
        return 0;
    dlclose(modules[module - 1]);
    modules[module - 1] = NULL;
    return 1;
}
