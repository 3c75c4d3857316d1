/*
 * Wraps a Capture, one piece of text a group captured, in the shared one-handle layout and reports
 * where that text sits in the searched string. Construction, copying and assignment go through the
 * CMObject forms of Construct and Assign. Destroy frees the handle and zeroes the slot; the group
 * and match wrappers reuse it because their layout is the same.
 */
using System;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;

unsafe partial class Module {
    // ++++ CMCapture
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMCapture* Construct(CMCapture* i) {
        // With only i, Construct allocates a handle to null, so Assign can later retarget it
        // without allocating.
        Construct((CMObject*)i);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMCapture* Construct(CMCapture* i, CMCapture* o) {
        // Copying allocates a second handle to the same Capture, and each wrapper frees its own
        // handle.
        Construct((CMObject*)i, (CMObject*)o);
        return i;
    }
    public static unsafe CMCapture* Assign(CMCapture* i, CMCapture* o) {
        Assign((CMObject*)i, (CMObject*)o);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMCapture* Construct(CMCapture* i, System.Text.RegularExpressions.Capture o) {
        GCHandle h;
        h = GCHandle.Alloc(o);
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    public static System.Text.RegularExpressions.Capture Get(CMCapture* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.Capture)h.Target;
    }
    public static System.Text.RegularExpressions.Capture Target(CMCapture* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.Capture)h.Target;
    }
    public static unsafe CMCapture* Assign(CMCapture* i, System.Text.RegularExpressions.Capture o) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        h.Target = o;
        return i;
    }
    public static void Destroy(CMCapture* i) {
        GCHandle h;
        IntPtr p;
        p = new IntPtr(*(int*)i);
        h = (GCHandle)p;
        h.Free();
        *(int*)i = 0;
    }
    /// <summary>
    /// Index is the zero-based position of the capture in the input. For b+ matched against abbc,
    /// Index returns 1 and Length returns 2.
    /// </summary>
    public static unsafe int Index(CMCapture* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.Capture)h.Target).Index;
    }
    public static unsafe int Length(CMCapture* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.Capture)h.Target).Length;
    }
    // ~~~~ CMCapture
}
