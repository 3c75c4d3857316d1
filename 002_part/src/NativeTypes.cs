/*
 * The native types that Module's signatures name, as opaque value types sized for the 32-bit
 * layout whose offsets the code uses. Managed code only passes pointers to them: each CM wrapper
 * and gcroot is one 4-byte handle slot, a CString (ATL.CStringT) one 4-byte pointer, and a vector
 * keeps its first, last and end pointers at offsets 4, 8 and 12.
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
[StructLayout(LayoutKind.Sequential, Size = 4)] struct gcroot { }
[StructLayout(LayoutKind.Sequential, Size = 1)] struct CRegexWrapInit { }
[StructLayout(LayoutKind.Sequential, Size = 12)] struct exception { }
[StructLayout(LayoutKind.Sequential, Size = 16)] struct _s__ThrowInfo { }

namespace ATL {
    [StructLayout(LayoutKind.Sequential, Size = 4)] struct CStringT { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] struct CSimpleStringT { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] struct IAtlStringMgr { }
}

namespace std {
    [StructLayout(LayoutKind.Sequential, Size = 28)] struct basic_string { }
    [StructLayout(LayoutKind.Sequential, Size = 40)] struct logic_error { }
    [StructLayout(LayoutKind.Sequential, Size = 16)] struct vector<T> {
        [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct iterator { }
        [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct const_iterator { }
    }
    [StructLayout(LayoutKind.Sequential, Size = 1)] struct allocator<T> { }
    [StructLayout(LayoutKind.Sequential, Size = 1)] struct _Nonscalar_ptr_iterator_tag { }
    [StructLayout(LayoutKind.Sequential, Size = 1)] struct _Scalar_ptr_iterator_tag { }
}
