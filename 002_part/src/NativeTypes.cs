/*
 * The native types that Module's signatures name, as opaque value types sized for the 32-bit
 * layout whose offsets the code uses. Managed code only passes pointers to them: each CM wrapper
 * and h is one 4-byte handle slot, a CString (ATL.g) one 4-byte pointer, and a vector (std.k,
 * std.l) keeps its first, last and end pointers at offsets 4, 8 and 12.
 */
using System.Runtime.InteropServices;

[StructLayout(LayoutKind.Sequential, Size = 4)] struct CMObject { }
[StructLayout(LayoutKind.Sequential, Size = 4)] struct CMException { }
[StructLayout(LayoutKind.Sequential, Size = 4)] struct CMArgumentException { }
[StructLayout(LayoutKind.Sequential, Size = 4)] struct CMRegex { }
[StructLayout(LayoutKind.Sequential, Size = 4)] struct CMCapture { }
[StructLayout(LayoutKind.Sequential, Size = 4)] struct CMCaptureCollection { }
[StructLayout(LayoutKind.Sequential, Size = 4)] struct CMGroup { }
[StructLayout(LayoutKind.Sequential, Size = 4)] struct CMGroupCollection { }
[StructLayout(LayoutKind.Sequential, Size = 4)] struct CMMatch { }
[StructLayout(LayoutKind.Sequential, Size = 4)] struct CMMatchCollection { }
[StructLayout(LayoutKind.Sequential, Size = 4)] struct h { }
[StructLayout(LayoutKind.Sequential, Size = 1)] struct CRegexWrapInit { }
[StructLayout(LayoutKind.Sequential, Size = 12)] struct exception { }
[StructLayout(LayoutKind.Sequential, Size = 16)] struct _s__ThrowInfo { }

namespace ATL {
    [StructLayout(LayoutKind.Sequential, Size = 4)] struct g { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] struct j { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] struct IAtlStringMgr { }
}

namespace std {
    [StructLayout(LayoutKind.Sequential, Size = 28)] struct f { }
    [StructLayout(LayoutKind.Sequential, Size = 40)] struct logic_error { }
    [StructLayout(LayoutKind.Sequential, Size = 16)] struct k {
        [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct iterator { }
        [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct const_iterator { }
    }
    [StructLayout(LayoutKind.Sequential, Size = 16)] struct l {
        [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct iterator { }
        [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct const_iterator { }
    }
    [StructLayout(LayoutKind.Sequential, Size = 1)] struct p { }
    [StructLayout(LayoutKind.Sequential, Size = 1)] struct q { }
    [StructLayout(LayoutKind.Sequential, Size = 1)] struct _Nonscalar_ptr_iterator_tag { }
    [StructLayout(LayoutKind.Sequential, Size = 1)] struct _Scalar_ptr_iterator_tag { }
}
