/*
 * Wraps a Match, the result of one regex search, in the shared one-handle layout. Because Match
 * derives from Group, construction from a Match reuses the group constructor du. ei frees through
 * dn in the same way the group wrapper does, and eg and eh cast the stored target back to Match.
 */
using System;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;

unsafe partial class Module {
    // ++++ CMMatch
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMMatch* ee(CMMatch* i) {
        cc((CMObject*)i);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMMatch* ee(CMMatch* i, CMMatch* o) {
        cc((CMObject*)i, (CMObject*)o);
        return i;
    }
    public static unsafe CMMatch* ef(CMMatch* i, CMMatch* o) {
        cr((CMObject*)i, (CMObject*)o);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMMatch* ee(CMMatch* i, System.Text.RegularExpressions.Match o) {
        // Passing the Match as a Group is only an upcast; the stored target stays the Match, so eg
        // can cast it back.
        du((CMGroup*)i, o);
        return i;
    }
    public static System.Text.RegularExpressions.Match eg(CMMatch* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.Match)h.Target;
    }
    public static System.Text.RegularExpressions.Match eh(CMMatch* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.Match)h.Target;
    }
    public static unsafe CMMatch* ef(CMMatch* i, System.Text.RegularExpressions.Match o) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        h.Target = o;
        return i;
    }
    public static void ei(CMMatch* i) {
        dn((CMCapture*)i);
    }
    // ~~~~ CMMatch
}
