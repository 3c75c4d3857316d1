unsafe partial class Module {
    /// <summary>
    /// Passes the std.basic_string member found 12 bytes into the logic_error to c_str and returns
    /// the sbyte pointer that c_str gives back.
    /// </summary>
    public static unsafe sbyte* what(std.logic_error* i) {
        return c_str((std.basic_string*)((byte*)i + 12));
    }

    // ++++ std::vector helpers
    public static unsafe void _Tidy(std.vector<ATL.CStringT>* i) {
        // Offsets 4 and 8 hold the first and last element pointers, and offset 12 is only zeroed
        // here. When first is set, _Destroy_range runs Destroy over every 4-byte element in
        // [first, last) before the block is deleted. All three words are then zeroed, so a second
        // call finds first == 0 and does nothing.
        int first = *(int*)((byte*)i + 4);
        if (first != 0) {
            int last = *(int*)((byte*)i + 8);
            _Destroy_range((ATL.CStringT*)first, (ATL.CStringT*)last, (std.allocator<ATL.CStringT>*)i, default(std._Nonscalar_ptr_iterator_tag));
            delete((void*)first);
        }
        *(int*)((byte*)i + 4) = 0;
        *(int*)((byte*)i + 8) = 0;
        *(int*)((byte*)i + 12) = 0;
    }
    public static unsafe void _Tidy(std.vector<int>* i) {
        // Same reset as the CString vector's _Tidy, but the elements are plain ints, so the block
        // is deleted with no per-element pass.
        int first = *(int*)((byte*)i + 4);
        if (first != 0) {
            delete((void*)first);
        }
        *(int*)((byte*)i + 4) = 0;
        *(int*)((byte*)i + 8) = 0;
        *(int*)((byte*)i + 12) = 0;
    }
    public static unsafe void Destroy(std.vector<ATL.CStringT>* i) {
        // Performs the same element pass, delete and zeroing as _Tidy.
        int first = *(int*)((byte*)i + 4);
        if (first != 0) {
            int last = *(int*)((byte*)i + 8);
            _Destroy_range((ATL.CStringT*)first, (ATL.CStringT*)last, (std.allocator<ATL.CStringT>*)i, default(std._Nonscalar_ptr_iterator_tag));
            delete((void*)first);
        }
        *(int*)((byte*)i + 4) = 0;
        *(int*)((byte*)i + 8) = 0;
        *(int*)((byte*)i + 12) = 0;
    }
    public static unsafe void Destroy(std.vector<int>* i) {
        // Performs the same delete and zeroing as _Tidy.
        int first = *(int*)((byte*)i + 4);
        if (first != 0) {
            delete((void*)first);
        }
        *(int*)((byte*)i + 4) = 0;
        *(int*)((byte*)i + 8) = 0;
        *(int*)((byte*)i + 12) = 0;
    }
    public static unsafe void _Destroy(std.vector<ATL.CStringT>* i, ATL.CStringT* _First, ATL.CStringT* _Last) {
        // Runs Destroy over [_First, _Last) without freeing any storage; i only fills the third
        // argument of _Destroy_range, which never reads it.
        _Destroy_range(_First, _Last, (std.allocator<ATL.CStringT>*)i, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe uint size(std.vector<ATL.CStringT>* i) {
        // Count is the byte distance from first to last shifted right by 2, for 4-byte elements:
        // first 0x1000 and last 0x100C give 12 >> 2 = 3. A null first means there is no storage,
        // and the count is 0.
        int first = *(int*)((byte*)i + 4);
        int n;
        if (first == 0) {
            n = 0;
        } else {
            n = *(int*)((byte*)i + 8) - first >> 2;
        }
        return (uint)n;
    }
    public static unsafe ATL.CStringT* _Ufill(std.vector<ATL.CStringT>* i, ATL.CStringT* _Ptr, uint _Count, ATL.CStringT* _Val) {
        // After _Uninit_fill_n handles the _Count slots at _Ptr, the method returns the slot just
        // past; for example, _Ptr 0x2000 and _Count 3 give 0x200C.
        _Uninit_fill_n(_Ptr, _Count, _Val, (std.allocator<ATL.CStringT>*)i, default(std._Nonscalar_ptr_iterator_tag));
        return (ATL.CStringT*)((byte*)_Ptr + _Count * 4u);
    }
    public static unsafe uint size(std.vector<int>* i) {
        // Uses the same count rule as the CString vector's size.
        int first = *(int*)((byte*)i + 4);
        int n;
        if (first == 0) {
            n = 0;
        } else {
            n = *(int*)((byte*)i + 8) - first >> 2;
        }
        return (uint)n;
    }
    public static unsafe int* _Ufill(std.vector<int>* i, int* _Ptr, uint _Count, int* _Val) {
        // _Uninit_fill_n writes *_Val into the _Count ints, and the result is the first slot after.
        _Uninit_fill_n(_Ptr, _Count, _Val, (std.allocator<int>*)i, default(std._Scalar_ptr_iterator_tag));
        return (int*)((byte*)_Ptr + _Count * 4u);
    }
    public static unsafe void _Destroy_range(ATL.CStringT* _First, ATL.CStringT* _Last, std.allocator<ATL.CStringT>* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        // The loop stops only when _First equals _Last, so _Last must lie a whole number of 4-byte
        // steps after _First. An empty range calls Destroy zero times.
        while (_First != _Last) {
            Destroy(_First);
            _First = (ATL.CStringT*)((byte*)_First + 4);
        }
    }
    public static unsafe ATL.CStringT* _Ucopy(std.vector<ATL.CStringT>* i, std.vector<ATL.CStringT>.const_iterator _First, std.vector<ATL.CStringT>.const_iterator _Last, ATL.CStringT* _Ptr) {
        // The four _Ucopy forms only forward the range and destination to _Uninitialized_copy,
        // adding the vector pointer as the last argument.
        return _Uninitialized_copy(_First, _Last, _Ptr, (std.allocator<ATL.CStringT>*)i);
    }
    public static unsafe ATL.CStringT* _Ucopy(std.vector<ATL.CStringT>* i, std.vector<ATL.CStringT>.iterator _First, std.vector<ATL.CStringT>.iterator _Last, ATL.CStringT* _Ptr) {
        return _Uninitialized_copy(_First, _Last, _Ptr, (std.allocator<ATL.CStringT>*)i);
    }
    public static unsafe int* _Ucopy(std.vector<int>* i, std.vector<int>.const_iterator _First, std.vector<int>.const_iterator _Last, int* _Ptr) {
        return _Uninitialized_copy(_First, _Last, _Ptr, (std.allocator<int>*)i);
    }
    public static unsafe int* _Ucopy(std.vector<int>* i, std.vector<int>.iterator _First, std.vector<int>.iterator _Last, int* _Ptr) {
        return _Uninitialized_copy(_First, _Last, _Ptr, (std.allocator<int>*)i);
    }
    public static unsafe ATL.CStringT* _Umove(std.vector<ATL.CStringT>* i, ATL.CStringT* _First, ATL.CStringT* _Last, ATL.CStringT* _Ptr) {
        // Uses the non-scalar tag with _Uninit_move, while the int _Umove uses the scalar tag, so
        // int vectors get a plain byte copy.
        return _Uninit_move(_First, _Last, _Ptr, (std.allocator<ATL.CStringT>*)i, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe int* _Umove(std.vector<int>* i, int* _First, int* _Last, int* _Ptr) {
        return _Uninit_move(_First, _Last, _Ptr, (std.allocator<int>*)i, default(std._Scalar_ptr_iterator_tag));
    }
    public static unsafe ATL.CStringT* _Uninitialized_copy(std.vector<ATL.CStringT>.const_iterator _First, std.vector<ATL.CStringT>.const_iterator _Last, ATL.CStringT* _Dest, std.allocator<ATL.CStringT>* _Al) {
        // The four _Uninitialized_copy forms forward to _Uninit_copy, and all four pass the
        // non-scalar tag, including the two int forms.
        return _Uninit_copy(_First, _Last, _Dest, _Al, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe ATL.CStringT* _Uninitialized_copy(std.vector<ATL.CStringT>.iterator _First, std.vector<ATL.CStringT>.iterator _Last, ATL.CStringT* _Dest, std.allocator<ATL.CStringT>* _Al) {
        return _Uninit_copy(_First, _Last, _Dest, _Al, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe int* _Uninitialized_copy(std.vector<int>.const_iterator _First, std.vector<int>.const_iterator _Last, int* _Dest, std.allocator<int>* _Al) {
        return _Uninit_copy(_First, _Last, _Dest, _Al, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe int* _Uninitialized_copy(std.vector<int>.iterator _First, std.vector<int>.iterator _Last, int* _Dest, std.allocator<int>* _Al) {
        return _Uninit_copy(_First, _Last, _Dest, _Al, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe void _Uninit_fill_n(int* _First, uint _Count, int* _Val, std.allocator<int>* _Al, std._Scalar_ptr_iterator_tag tag) {
        // _Val is read again for every slot, and a _Count of 0 writes nothing.
        int* p = _First;
        for (uint n = _Count; n > 0u; --n) {
            *p = *_Val;
            ++p;
        }
    }
    public static unsafe ATL.CStringT* _Copy_backward_opt(ATL.CStringT* _First, ATL.CStringT* _Last, ATL.CStringT* _Dest, std._Nonscalar_ptr_iterator_tag tag) {
        // Walks both ranges from the end. Each step moves _Last and _Dest down 4 bytes and calls
        // Assign(_Dest, _Last). The return is the lowest destination slot reached: three elements
        // ending at 0x300C return 0x3000.
        while (_Last != _First) {
            _Last = (ATL.CStringT*)((byte*)_Last - 4);
            _Dest = (ATL.CStringT*)((byte*)_Dest - 4);
            Assign(_Dest, _Last);
        }
        return _Dest;
    }
    public static unsafe int* _Copy_backward_opt(int* _First, int* _Last, int* _Dest, std._Scalar_ptr_iterator_tag tag) {
        // n is the range size in bytes, rounded down to whole ints, so 12 bytes give n = 12. The
        // block is placed to end exactly at _Dest, and memmove's return, the new start, is passed
        // back.
        uint n = (uint)(((byte*)_Last - (byte*)_First >> 2) * 4);
        return (int*)memmove((byte*)_Dest - n, _First, n);
    }
    public static unsafe int* _Uninit_move(int* _First, int* _Last, int* _Dest, std.allocator<int>* _Al, std._Scalar_ptr_iterator_tag tag) {
        // Forward counterpart of the int _Copy_backward_opt: it copies n bytes to _Dest and returns
        // the slot just past the copy, so 12 bytes copied to 0x400 return 0x40C.
        uint n = (uint)(((byte*)_Last - (byte*)_First >> 2) * 4);
        return (int*)((byte*)memmove(_Dest, _First, n) + n);
    }
    public static unsafe void Assign(std.vector<ATL.CStringT>* i, string[] a) {
        // Empties the vector as _Tidy does, then gives it new storage holding one CString per
        // string: each slot is constructed on the default string manager and assigned the
        // string's characters, as CString's own constructor from text does.
        _Tidy(i);
        int first = (int)@new((uint)(a.Length * 4));
        ATL.CStringT* slot = (ATL.CStringT*)first;
        foreach (string s in a) {
            Construct((ATL.CSimpleStringT*)slot, AfxGetStringManager());
            fixed (char* c = s) {
                Assign(slot, c);
            }
            slot = (ATL.CStringT*)((byte*)slot + 4);
        }
        *(int*)((byte*)i + 4) = first;
        *(int*)((byte*)i + 8) = (int)slot;
        *(int*)((byte*)i + 12) = (int)slot;
    }
    public static unsafe void Assign(std.vector<int>* i, int[] a) {
        // Empties the vector as _Tidy does, then copies the ints into new storage of the same size.
        _Tidy(i);
        int first = (int)@new((uint)(a.Length * 4));
        int* last;
        fixed (int* s = a) {
            last = _Uninit_move(s, s + a.Length, (int*)first, (std.allocator<int>*)i, default(std._Scalar_ptr_iterator_tag));
        }
        *(int*)((byte*)i + 4) = first;
        *(int*)((byte*)i + 8) = (int)last;
        *(int*)((byte*)i + 12) = (int)last;
    }
    public static unsafe void _Uninit_fill_n(ATL.CStringT* _Ptr, uint _Count, ATL.CStringT* _Val, std.allocator<ATL.CStringT>* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        // Copy-constructs *_Val into each of the _Count slots through Construct; a _Count of 0
        // constructs nothing.
        for (uint n = _Count; n > 0u; --n) {
            Construct(_Ptr, _Val);
            _Ptr = (ATL.CStringT*)((byte*)_Ptr + 4);
        }
    }
    public static unsafe ATL.CStringT* _Uninit_copy(std.vector<ATL.CStringT>.const_iterator _First, std.vector<ATL.CStringT>.const_iterator _Last, ATL.CStringT* _Dest, std.allocator<ATL.CStringT>* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        // An iterator holds only its element pointer, so the range is copied as _Uninit_move copies
        // a pointer range.
        return _Uninit_move((ATL.CStringT*)*(int*)&_First, (ATL.CStringT*)*(int*)&_Last, _Dest, _Al, tag);
    }
    public static unsafe ATL.CStringT* _Uninit_copy(std.vector<ATL.CStringT>.iterator _First, std.vector<ATL.CStringT>.iterator _Last, ATL.CStringT* _Dest, std.allocator<ATL.CStringT>* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        return _Uninit_copy(*(std.vector<ATL.CStringT>.const_iterator*)&_First, *(std.vector<ATL.CStringT>.const_iterator*)&_Last, _Dest, _Al, tag);
    }
    public static unsafe int* _Uninit_copy(std.vector<int>.const_iterator _First, std.vector<int>.const_iterator _Last, int* _Dest, std.allocator<int>* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        // The non-scalar tag copies element by element; the result is the slot after the last
        // copy.
        for (int p = *(int*)&_First; p != *(int*)&_Last; p += 4) {
            *_Dest = *(int*)p;
            ++_Dest;
        }
        return _Dest;
    }
    public static unsafe int* _Uninit_copy(std.vector<int>.iterator _First, std.vector<int>.iterator _Last, int* _Dest, std.allocator<int>* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        return _Uninit_copy(*(std.vector<int>.const_iterator*)&_First, *(std.vector<int>.const_iterator*)&_Last, _Dest, _Al, tag);
    }
    public static unsafe ATL.CStringT* _Uninit_move(ATL.CStringT* _First, ATL.CStringT* _Last, ATL.CStringT* _Dest, std.allocator<ATL.CStringT>* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        // Copy-constructs each CString of [_First, _Last) through Construct into the slots from
        // _Dest on, and returns the slot after the last copy.
        while (_First != _Last) {
            Construct(_Dest, _First);
            _First = (ATL.CStringT*)((byte*)_First + 4);
            _Dest = (ATL.CStringT*)((byte*)_Dest + 4);
        }
        return _Dest;
    }
    // ~~~~ std::vector helpers
}
