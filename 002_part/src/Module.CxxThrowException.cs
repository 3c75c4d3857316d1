/*
 * Declares the native _CxxThrowException, which raises the C++ exception object p0 described by
 * the throw information p1.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Security;

partial class Module {
    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern void _CxxThrowException(void *p0, _s__ThrowInfo *p1);
}
