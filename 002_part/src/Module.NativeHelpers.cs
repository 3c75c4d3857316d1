/*
 * Declares native helper routines whose bodies live in unmanaged code, among them allocation,
 * deletion and memmove, which the wrapper and vector helpers call directly. Each is called with
 * its exact native signature (PreserveSig) and without the unmanaged-code security stack walk.
 * Several share a name and differ only in their pointer parameter types, so the argument types a
 * caller passes decide which native routine runs.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Security;

partial class Module {
    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern ATL.CStringT* Assign(ATL.CStringT* p0, char* p1);

    /// <summary>
    /// SpecialName marks this entry, like the others that carry it, as a special member, so tools
    /// do not treat it as an ordinary method.
    /// </summary>
    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SpecialName]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern ATL.CSimpleStringT* Construct(ATL.CSimpleStringT* p0, ATL.IAtlStringMgr* p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SpecialName]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern std.basic_string* Construct(std.basic_string* p0, std.basic_string* p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SpecialName]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern exception* Construct(exception* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern void Destroy(ATL.CStringT* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SpecialName]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern exception* Construct(exception *p0, exception *p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern void Destroy(exception *p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern void Destroy(std.basic_string* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern sbyte* c_str(std.basic_string* p0);

    /// <summary>
    /// delete frees a block given its start address; the vectors' _Tidy calls it only when a
    /// vector's first-element word is nonzero.
    /// </summary>
    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern void delete(void *p0);

    public static unsafe void delete(void* p0, void* p1) {
    }

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern void *@new(uint p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern void ii(void *p0);

    /// <summary>
    /// memmove copies p2 bytes from p1 to p0 correctly even when the two ranges overlap, and
    /// returns p0; the int forms of _Copy_backward_opt and _Uninit_move work out their results from
    /// that return value.
    /// </summary>
    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern void *memmove(void *p0, void *p1, uint p2);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern ATL.CStringT* Assign(ATL.CStringT* p0, ATL.CStringT* p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SpecialName]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern ATL.CStringT* Construct(ATL.CStringT* p0, ATL.CStringT* p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SpecialName]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern std.basic_string* Construct(std.basic_string* p0, sbyte* p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    public static unsafe extern char* GetString(ATL.CSimpleStringT* p0);
}
