/*
 * Wraps a Capture, one piece of text a group captured, in the shared one-handle layout and reports
 * where that text sits in the searched string. Construction, copying and assignment go through the
 * CMObject helpers cc and cr. dn frees the handle and zeroes the slot; the group and match
 * wrappers reuse it because their layout is the same.
 */
using System;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;

unsafe partial class Module {
    // ++++ CMCapture
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMCapture* dj(CMCapture* i) {
        // With only i, cc allocates a handle to null, so dk can later retarget it without
        // allocating.
        cc((CMObject*)i);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMCapture* dj(CMCapture* i, CMCapture* o) {
        // Copying allocates a second handle to the same Capture, and each wrapper frees its own
        // handle.
        cc((CMObject*)i, (CMObject*)o);
        return i;
    }
    public static unsafe CMCapture* dk(CMCapture* i, CMCapture* o) {
        cr((CMObject*)i, (CMObject*)o);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMCapture* dj(CMCapture* i, System.Text.RegularExpressions.Capture o) {
        GCHandle h;
        h = GCHandle.Alloc(o);
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    public static System.Text.RegularExpressions.Capture dl(CMCapture* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.Capture)h.Target;
    }
    public static System.Text.RegularExpressions.Capture dm(CMCapture* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.Capture)h.Target;
    }
    public static unsafe CMCapture* dk(CMCapture* i, System.Text.RegularExpressions.Capture o) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        h.Target = o;
        return i;
    }
    public static void dn(CMCapture* i) {
        GCHandle h;
        IntPtr p;
        p = new IntPtr(*(int*)i);
        h = (GCHandle)p;
        h.Free();
        *(int*)i = 0;
    }
    /// <summary>
    /// Index is the zero-based position of the capture in the input. For b+ matched against abbc,
    /// ev returns 1 and ew returns 2.
    /// </summary>
    public static unsafe int ev(CMCapture* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.Capture)h.Target).Index;
    }
    public static unsafe int ew(CMCapture* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.Capture)h.Target).Length;
    }
    // ~~~~ CMCapture
}
