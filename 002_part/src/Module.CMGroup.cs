/*
 * Wraps a Group, one capturing group's result within a match, in the shared one-handle layout.
 * CMMatch reuses its Construct to store a Match in the same slot. Destroy frees through the capture
 * wrapper's Destroy because the layouts are identical.
 */
using System;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;

unsafe partial class Module {
    // ++++ CMGroup
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMGroup* Construct(CMGroup* i) {
        Construct((CMObject*)i);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMGroup* Construct(CMGroup* i, CMGroup* o) {
        Construct((CMObject*)i, (CMObject*)o);
        return i;
    }
    public static unsafe CMGroup* Assign(CMGroup* i, CMGroup* o) {
        Assign((CMObject*)i, (CMObject*)o);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMGroup* Construct(CMGroup* i, System.Text.RegularExpressions.Group o) {
        // Each call allocates a new handle, so a wrapper filled this way needs exactly one Destroy.
        GCHandle h;
        h = GCHandle.Alloc(o);
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    public static System.Text.RegularExpressions.Group Get(CMGroup* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.Group)h.Target;
    }
    public static System.Text.RegularExpressions.Group Target(CMGroup* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.Group)h.Target;
    }
    public static unsafe CMGroup* Assign(CMGroup* i, System.Text.RegularExpressions.Group o) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        h.Target = o;
        return i;
    }
    public static void Destroy(CMGroup* i) {
        Destroy((CMCapture*)i);
    }
    /// <summary>
    /// Success is false when the group took no part in the match, as with group 1 of a|(b) matched
    /// against a. The value crosses as a single byte.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    public static unsafe bool Success(CMGroup* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.Group)h.Target).Success;
    }
    // ~~~~ CMGroup
}
