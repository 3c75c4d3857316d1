/*
 * Gives native code a Regex held behind a single GCHandle integer and runs matching, splitting and
 * group listing on it. Constructors wrap an existing Regex, build one from a null-terminated wide
 * string through NewRegex, or copy another wrapper's handle; Destroy frees the handle. Each
 * operation rebuilds the handle from the stored integer, casts the target to Regex, and turns
 * char* input into a string with new string, which reads up to the first null character. Split and
 * group results go through Assign into the vector the caller supplies, and that same vector
 * pointer is returned.
 */
using System;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;

unsafe partial class Module {
    // ++++ CMRegex
    [System.Runtime.CompilerServices.SpecialName]
    public static CMRegex* Construct(CMRegex* i) {
        Construct((CMObject*)i);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static CMRegex* Construct(CMRegex* i, CMRegex* o) {
        Construct((CMObject*)i, (CMObject*)o);
        return i;
    }
    public static CMRegex* Assign(CMRegex* i, CMRegex* o) {
        Assign((CMObject*)i, (CMObject*)o);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static CMRegex* Construct(CMRegex* i, Regex o) {
        GCHandle h;
        h = GCHandle.Alloc(o);
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    public static Regex Get(CMRegex* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (Regex)h.Target;
    }
    public static Regex Target(CMRegex* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (Regex)h.Target;
    }
    public static CMRegex* Assign(CMRegex* i, Regex o) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        h.Target = o;
        return i;
    }
    public static void Destroy(CMRegex* i) {
        GCHandle h;
        IntPtr p;
        p = new IntPtr(*(int*)i);
        h = (GCHandle)p;
        h.Free();
        *(int*)i = 0;
    }
    /// <summary>
    /// The Regex comes from NewRegex(s) and gets its own new handle, which Destroy must free once.
    /// </summary>
    [System.Runtime.CompilerServices.SpecialName]
    public static CMRegex* Construct(CMRegex* i, char* s) {
        GCHandle h;
        h = GCHandle.Alloc(NewRegex(s));
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static CMRegex * Construct(CMRegex* i, char* s, int opt) {
        GCHandle h;
        h = GCHandle.Alloc(NewRegex(s, opt));
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    /// <summary>
    /// The bool crosses to native code as a single byte (U1), not as a 4-byte value.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    public static bool IsMatch(CMRegex* i, char* input) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((Regex)h.Target).IsMatch(new string(input));
    }
    [return: MarshalAs(UnmanagedType.U1)]
    public static bool IsMatch(CMRegex* i, char* input, int beg) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((Regex)h.Target).IsMatch(new string(input), beg);
    }
    /// <summary>
    /// Static form with no wrapper: the pattern text is handed to Regex.IsMatch on every call.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    public static bool IsMatch(char* input, char* pattern) {
        return Regex.IsMatch(new string(input), new string(pattern));
    }
    public static std.vector<ATL.CStringT>* Split(CMRegex* i, std.vector<ATL.CStringT>* m, char* input) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        Assign(m, ((Regex)h.Target).Split(new string(input)));
		return m;
    }
    /// <summary>
    /// n caps the number of pieces, and the last piece keeps the unsplit rest. Splitting "a,b,c" on
    /// "," with n = 2 gives "a" and "b,c", and n = 1 returns the whole input.
    /// </summary>
    public static std.vector<ATL.CStringT>* Split(CMRegex* i, std.vector<ATL.CStringT>* m, char* input, int n) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        Assign(m, ((Regex)h.Target).Split(new string(input), n));
		return m;
    }
    public static std.vector<ATL.CStringT>* Split(std.vector<ATL.CStringT>* i, char* input, char* pattern) {
		Assign(i, Regex.Split(new string(input), new string(pattern)));
        return i;
    }
    /// <summary>
    /// opt is cast straight to RegexOptions, so callers pass that enum's flag values, combined with
    /// bitwise OR.
    /// </summary>
    public static std.vector<ATL.CStringT>* Split(std.vector<ATL.CStringT>* i, char* input, char* pattern, int opt) {
		Assign(i, Regex.Split(new string(input), new string(pattern), (RegexOptions)opt));
        return i;
    }
    public static std.vector<ATL.CStringT>* GetGroupNames(CMRegex* i, std.vector<ATL.CStringT>* m) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
		Assign(m, ((Regex)h.Target).GetGroupNames());
        return m;
    }
    /// <summary>
    /// The numbers always include 0, the whole match, ahead of any capturing groups.
    /// </summary>
    public static std.vector<int>* GetGroupNumbers(CMRegex* i, std.vector<int>* m) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
		Assign(m, ((Regex)h.Target).GetGroupNumbers());
        return m;
    }
    public static Regex NewRegex(char* s) {
        return new Regex(new string(s));
    }
    public static Regex NewRegex(char* s, int opt) {
        return new Regex(new string(s), (RegexOptions)opt);
    }
    // ~~~~ CMRegex
}
