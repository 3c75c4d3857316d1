unsafe partial class Module {
    /// <summary>
    /// Returns i unchanged; nothing is copied from m.
    /// </summary>
    public static CRegexWrapInit* Assign(CRegexWrapInit* i, CRegexWrapInit* m) {
        return i;
    }
    /// <summary>
    /// Construction runs __crt_dll_initialize, and Destroy runs the matching __crt_dll_terminate.
    /// </summary>
    [System.Runtime.CompilerServices.SpecialName]
    public static CRegexWrapInit* Construct(CRegexWrapInit* i) {
        __crt_dll_initialize();
        return i;
    }
    public static void Destroy(CRegexWrapInit* i) {
        __crt_dll_terminate();
    }
}
