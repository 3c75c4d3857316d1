/*
 * Wraps the GroupCollection of a match and hands out single groups by number or by name. Item
 * writes a newly allocated group handle into the caller's CMGroup through Construct, which stores
 * it over whatever that wrapper held, and then returns the same pointer; the caller frees it with
 * Destroy. The collection's own handle is separate and is freed by its own Destroy. Count and the
 * flag readers return ints, with the flags as 1 or 0.
 */
using System;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;

unsafe partial class Module {
    // ++++ CMGroupCollection
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMGroupCollection* Construct(CMGroupCollection* i) {
        Construct((CMObject*)i);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMGroupCollection* Construct(CMGroupCollection* i, CMGroupCollection* o) {
        Construct((CMObject*)i, (CMObject*)o);
        return i;
    }
    public static unsafe CMGroupCollection* Assign(CMGroupCollection* i, CMGroupCollection* o) {
        Assign((CMObject*)i, (CMObject*)o);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMGroupCollection* Construct(CMGroupCollection* i, System.Text.RegularExpressions.GroupCollection o) {
        GCHandle h;
        h = GCHandle.Alloc(o);
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    public static System.Text.RegularExpressions.GroupCollection Get(CMGroupCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.GroupCollection)h.Target;
    }
    public static System.Text.RegularExpressions.GroupCollection Target(CMGroupCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.GroupCollection)h.Target;
    }
    public static unsafe CMGroupCollection* Assign(CMGroupCollection* i, System.Text.RegularExpressions.GroupCollection o) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        h.Target = o;
        return i;
    }
    public static void Destroy(CMGroupCollection* i) {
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
    public static unsafe int Count(CMGroupCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.GroupCollection)h.Target).Count;
    }
    public static unsafe int IsReadOnly(CMGroupCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.GroupCollection)h.Target).IsReadOnly ? 1 : 0;
    }
    public static unsafe int IsSynchronized(CMGroupCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.GroupCollection)h.Target).IsSynchronized ? 1 : 0;
    }
    /// <summary>
    /// An unknown number does not throw: the indexer returns a group whose Success is false, which
    /// Success then reports.
    /// </summary>
    public static unsafe CMGroup* Item(CMGroupCollection* m, CMGroup* n, int i) {
        IntPtr p;
        p = new IntPtr(*(int*)m);
        GCHandle h = (GCHandle)p;
        Construct(n, ((System.Text.RegularExpressions.GroupCollection)h.Target)[i]);
        return n;
    }
    /// <summary>
    /// name is read up to its null character. An unknown name also gives an unsuccessful group
    /// instead of an error, and numbered groups can be found by their digits, such as "1".
    /// </summary>
    public static unsafe CMGroup* Item(CMGroupCollection* i, CMGroup* m, char* name) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        Construct(m, ((System.Text.RegularExpressions.GroupCollection)h.Target)[new string(name)]);
        return m;
    }
    // ~~~~ CMGroupCollection
}
