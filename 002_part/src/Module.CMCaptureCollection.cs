/*
 * Wraps a CaptureCollection, the captures recorded for one group, in the shared one-handle layout
 * and reports its count and flags. The collection is cast to object before GCHandle.Alloc, and
 * readers cast it back explicitly, which yields null when the handle targets null. Lifetime
 * follows the other wrappers: construct or copy to own a handle, assign with dq to retarget it,
 * and call dt exactly once to free it and zero the slot.
 */
using System;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;

unsafe partial class Module {
    // ++++ CMCaptureCollection
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMCaptureCollection* dp(CMCaptureCollection* i) {
        cc((CMObject*)i);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMCaptureCollection* dp(CMCaptureCollection* i, CMCaptureCollection* o) {
        cc((CMObject*)i, (CMObject*)o);
        return i;
    }
    public static unsafe CMCaptureCollection* dq(CMCaptureCollection* i, CMCaptureCollection* o) {
        cr((CMObject*)i, (CMObject*)o);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMCaptureCollection* dp(CMCaptureCollection* i, System.Text.RegularExpressions.CaptureCollection o) {
        GCHandle h;
        h = GCHandle.Alloc((object)o);
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    public static System.Text.RegularExpressions.CaptureCollection dr(CMCaptureCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.CaptureCollection)h.Target;
    }
    public static System.Text.RegularExpressions.CaptureCollection ds(CMCaptureCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.CaptureCollection)h.Target;
    }
    public static unsafe CMCaptureCollection* dq(CMCaptureCollection* i, System.Text.RegularExpressions.CaptureCollection o) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        h.Target = o;
        return i;
    }
    public static void dt(CMCaptureCollection* i) {
        GCHandle h;
        IntPtr p;
        p = new IntPtr(*(int*)i);
        h = (GCHandle)p;
        h.Free();
        *(int*)i = 0;
    }
    /// <summary>
    /// Count is the number of captures the group recorded, so a quantified group such as (a)+
    /// matched against aaa gives 3.
    /// </summary>
    public static unsafe int ey(CMCaptureCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.CaptureCollection)h.Target).Count;
    }
    /// <summary>
    /// These flags come back as int 1 or 0, unlike fc and fu, which marshal a one-byte bool.
    /// </summary>
    public static unsafe int ez(CMCaptureCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.CaptureCollection)h.Target).IsReadOnly ? 1 : 0;
    }
    public static unsafe int fa(CMCaptureCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.CaptureCollection)h.Target).IsSynchronized ? 1 : 0;
    }
    // ~~~~ CMCaptureCollection
}
