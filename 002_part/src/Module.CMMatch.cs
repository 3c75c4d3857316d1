/*
 * Wraps a Match, the result of one regex search, in the shared one-handle layout. Because Match
 * derives from Group, construction from a Match reuses the group's Construct. Destroy frees through
 * the capture's Destroy in the same way the group wrapper does, and Get and Target cast the stored
 * target back to Match.
 */
using System;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;

unsafe partial class Module {
    // ++++ CMMatch
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMMatch* Construct(CMMatch* i) {
        Construct((CMObject*)i);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMMatch* Construct(CMMatch* i, CMMatch* o) {
        Construct((CMObject*)i, (CMObject*)o);
        return i;
    }
    public static unsafe CMMatch* Assign(CMMatch* i, CMMatch* o) {
        Assign((CMObject*)i, (CMObject*)o);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMMatch* Construct(CMMatch* i, System.Text.RegularExpressions.Match o) {
        // Passing the Match as a Group is only an upcast; the stored target stays the Match, so Get
        // can cast it back.
        Construct((CMGroup*)i, o);
        return i;
    }
    public static System.Text.RegularExpressions.Match Get(CMMatch* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.Match)h.Target;
    }
    public static System.Text.RegularExpressions.Match Target(CMMatch* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.Match)h.Target;
    }
    public static unsafe CMMatch* Assign(CMMatch* i, System.Text.RegularExpressions.Match o) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        h.Target = o;
        return i;
    }
    public static void Destroy(CMMatch* i) {
        Destroy((CMCapture*)i);
    }
    // ~~~~ CMMatch
}
