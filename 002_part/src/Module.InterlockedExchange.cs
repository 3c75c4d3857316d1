/*
 * Declares the native InterlockedExchange, which atomically stores p1 at p0 and returns the value
 * it replaced.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Security;

partial class Module {
    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern int InterlockedExchange(int* p0, int p1);
}
