/*
 * Wraps the GroupCollection of a match and hands out single groups by number or by name. fh writes
 * a newly allocated group handle into the caller's CMGroup through du, which stores it over
 * whatever that wrapper held, and then returns the same pointer; the caller frees it with dy. The
 * collection's own handle is separate and is freed by ed. Count and the flag readers return ints,
 * with the flags as 1 or 0.
 */
using System;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;

unsafe partial class Module {
    // ++++ CMGroupCollection
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMGroupCollection* dz(CMGroupCollection* i) {
        cc((CMObject*)i);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMGroupCollection* dz(CMGroupCollection* i, CMGroupCollection* o) {
        cc((CMObject*)i, (CMObject*)o);
        return i;
    }
    public static unsafe CMGroupCollection* ea(CMGroupCollection* i, CMGroupCollection* o) {
        cr((CMObject*)i, (CMObject*)o);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMGroupCollection* dz(CMGroupCollection* i, System.Text.RegularExpressions.GroupCollection o) {
        GCHandle h;
        h = GCHandle.Alloc((object)o);
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    public static System.Text.RegularExpressions.GroupCollection eb(CMGroupCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.GroupCollection)h.Target;
    }
    public static System.Text.RegularExpressions.GroupCollection ec(CMGroupCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.GroupCollection)h.Target;
    }
    public static unsafe CMGroupCollection* ea(CMGroupCollection* i, System.Text.RegularExpressions.GroupCollection o) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        h.Target = o;
        return i;
    }
    public static void ed(CMGroupCollection* i) {
        GCHandle h;
        IntPtr p;
        p = new IntPtr(*(int*)i);
        h = (GCHandle)p;
        h.Free();
        *(int*)i = 0;
    }
    /// <summary>
    /// Count includes group 0, the whole match, so a pattern with two capturing groups gives 3.
    /// </summary>
    public static unsafe int fe(CMGroupCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.GroupCollection)h.Target).Count;
    }
    public static unsafe int ff(CMGroupCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.GroupCollection)h.Target).IsReadOnly ? 1 : 0;
    }
    public static unsafe int fg(CMGroupCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.GroupCollection)h.Target).IsSynchronized ? 1 : 0;
    }
    /// <summary>
    /// An unknown number does not throw: the indexer returns a group whose Success is false, which
    /// fc then reports.
    /// </summary>
    public static unsafe CMGroup* fh(CMGroupCollection* m, CMGroup* n, int i) {
        IntPtr p;
        p = new IntPtr(*(int*)m);
        GCHandle h = (GCHandle)p;
        du(n, ((System.Text.RegularExpressions.GroupCollection)h.Target)[i]);
        return n;
    }
    /// <summary>
    /// name is read up to its null character. An unknown name also gives an unsuccessful group
    /// instead of an error, and numbered groups can be found by their digits, such as "1".
    /// </summary>
    public static unsafe CMGroup* fh(CMGroupCollection* i, CMGroup* m, char* name) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        du(m, ((System.Text.RegularExpressions.GroupCollection)h.Target)[new string(name)]);
        return m;
    }
    // ~~~~ CMGroupCollection
}
