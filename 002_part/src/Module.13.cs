unsafe partial class Module {
    /// <summary>
    /// Passes the std.basic_string member found 12 bytes into the logic_error to ih and returns the sbyte
    /// pointer that ih gives back.
    /// </summary>
    public static unsafe sbyte* de(std.logic_error* i) {
        return ih((std.basic_string*)((byte*)i + 12));
    }

    // ++++ std::vector helpers
    public static unsafe void gg(std.vector<ATL.CStringT>* i) {
        // Offsets 4 and 8 hold the first and last element pointers, and offset 12 is only zeroed
        // here. When first is set, hf runs ij over every 4-byte element in [first, last) before
        // the block is deleted. All three words are then zeroed, so a second call finds first == 0
        // and does nothing.
        int first = *(int*)((byte*)i + 4);
        if (first != 0) {
            int last = *(int*)((byte*)i + 8);
            hf((ATL.CStringT*)first, (ATL.CStringT*)last, (std.allocator<ATL.CStringT>*)i, default(std._Nonscalar_ptr_iterator_tag));
            delete((void*)first);
        }
        *(int*)((byte*)i + 4) = 0;
        *(int*)((byte*)i + 8) = 0;
        *(int*)((byte*)i + 12) = 0;
    }
    public static unsafe void gh(std.vector<int>* i) {
        // Same reset as gg for a std.vector<int>, but its elements are plain ints, so the block is deleted
        // with no per-element pass.
        int first = *(int*)((byte*)i + 4);
        if (first != 0) {
            delete((void*)first);
        }
        *(int*)((byte*)i + 4) = 0;
        *(int*)((byte*)i + 8) = 0;
        *(int*)((byte*)i + 12) = 0;
    }
    public static unsafe void gi(std.vector<ATL.CStringT>* i) {
        // Performs the same element pass, delete and zeroing as gg.
        int first = *(int*)((byte*)i + 4);
        if (first != 0) {
            int last = *(int*)((byte*)i + 8);
            hf((ATL.CStringT*)first, (ATL.CStringT*)last, (std.allocator<ATL.CStringT>*)i, default(std._Nonscalar_ptr_iterator_tag));
            delete((void*)first);
        }
        *(int*)((byte*)i + 4) = 0;
        *(int*)((byte*)i + 8) = 0;
        *(int*)((byte*)i + 12) = 0;
    }
    public static unsafe void gj(std.vector<int>* i) {
        // Performs the same delete and zeroing as gh.
        int first = *(int*)((byte*)i + 4);
        if (first != 0) {
            delete((void*)first);
        }
        *(int*)((byte*)i + 4) = 0;
        *(int*)((byte*)i + 8) = 0;
        *(int*)((byte*)i + 12) = 0;
    }
    public static unsafe void gk(std.vector<ATL.CStringT>* i, ATL.CStringT* _First, ATL.CStringT* _Last) {
        // Runs ij over [_First, _Last) without freeing any storage; i only fills hf's third
        // argument, which hf never reads.
        hf(_First, _Last, (std.allocator<ATL.CStringT>*)i, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe uint gt(std.vector<ATL.CStringT>* i) {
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
    public static unsafe ATL.CStringT* gv(std.vector<ATL.CStringT>* i, ATL.CStringT* _Ptr, uint _Count, ATL.CStringT* _Val) {
        // After hq handles the _Count slots at _Ptr, the method returns the slot just past them;
        // for example, _Ptr 0x2000 and _Count 3 give 0x200C.
        hq(_Ptr, _Count, _Val, (std.allocator<ATL.CStringT>*)i, default(std._Nonscalar_ptr_iterator_tag));
        return (ATL.CStringT*)((byte*)_Ptr + _Count * 4u);
    }
    public static unsafe uint gx(std.vector<int>* i) {
        // Uses the same count rule as gt, for a std.vector<int>.
        int first = *(int*)((byte*)i + 4);
        int n;
        if (first == 0) {
            n = 0;
        } else {
            n = *(int*)((byte*)i + 8) - first >> 2;
        }
        return (uint)n;
    }
    public static unsafe int* gz(std.vector<int>* i, int* _Ptr, uint _Count, int* _Val) {
        // hr writes *_Val into the _Count ints, and the result is the first slot after them.
        hr(_Ptr, _Count, _Val, (std.allocator<int>*)i, default(std._Scalar_ptr_iterator_tag));
        return (int*)((byte*)_Ptr + _Count * 4u);
    }
    public static unsafe void hf(ATL.CStringT* _First, ATL.CStringT* _Last, std.allocator<ATL.CStringT>* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        // The loop stops only when _First equals _Last, so _Last must lie a whole number of 4-byte
        // steps after _First. An empty range calls ij zero times.
        while (_First != _Last) {
            ij(_First);
            _First = (ATL.CStringT*)((byte*)_First + 4);
        }
    }
    public static unsafe ATL.CStringT* hg(std.vector<ATL.CStringT>* i, std.vector<ATL.CStringT>.const_iterator _First, std.vector<ATL.CStringT>.const_iterator _Last, ATL.CStringT* _Ptr) {
        // hg, hh, hi and hj only forward the range and destination to hm through hp, adding the
        // vector pointer as the last argument.
        return hm(_First, _Last, _Ptr, (std.allocator<ATL.CStringT>*)i);
    }
    public static unsafe ATL.CStringT* hh(std.vector<ATL.CStringT>* i, std.vector<ATL.CStringT>.iterator _First, std.vector<ATL.CStringT>.iterator _Last, ATL.CStringT* _Ptr) {
        return hn(_First, _Last, _Ptr, (std.allocator<ATL.CStringT>*)i);
    }
    public static unsafe int* hi(std.vector<int>* i, std.vector<int>.const_iterator _First, std.vector<int>.const_iterator _Last, int* _Ptr) {
        return ho(_First, _Last, _Ptr, (std.allocator<int>*)i);
    }
    public static unsafe int* hj(std.vector<int>* i, std.vector<int>.iterator _First, std.vector<int>.iterator _Last, int* _Ptr) {
        return hp(_First, _Last, _Ptr, (std.allocator<int>*)i);
    }
    public static unsafe ATL.CStringT* hk(std.vector<ATL.CStringT>* i, ATL.CStringT* _First, ATL.CStringT* _Last, ATL.CStringT* _Ptr) {
        // Uses the non-scalar tag with hy, while hl uses hz with the scalar tag, so int vectors
        // get a plain byte copy.
        return hy(_First, _Last, _Ptr, (std.allocator<ATL.CStringT>*)i, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe int* hl(std.vector<int>* i, int* _First, int* _Last, int* _Ptr) {
        return hz(_First, _Last, _Ptr, (std.allocator<int>*)i, default(std._Scalar_ptr_iterator_tag));
    }
    public static unsafe ATL.CStringT* hm(std.vector<ATL.CStringT>.const_iterator _First, std.vector<ATL.CStringT>.const_iterator _Last, ATL.CStringT* _Dest, std.allocator<ATL.CStringT>* _Al) {
        // hm through hp forward to hu through hx, and all four pass the non-scalar tag, including
        // the int forms ho and hp.
        return hu(_First, _Last, _Dest, _Al, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe ATL.CStringT* hn(std.vector<ATL.CStringT>.iterator _First, std.vector<ATL.CStringT>.iterator _Last, ATL.CStringT* _Dest, std.allocator<ATL.CStringT>* _Al) {
        return hv(_First, _Last, _Dest, _Al, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe int* ho(std.vector<int>.const_iterator _First, std.vector<int>.const_iterator _Last, int* _Dest, std.allocator<int>* _Al) {
        return hw(_First, _Last, _Dest, _Al, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe int* hp(std.vector<int>.iterator _First, std.vector<int>.iterator _Last, int* _Dest, std.allocator<int>* _Al) {
        return hx(_First, _Last, _Dest, _Al, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe void hr(int* _First, uint _Count, int* _Val, std.allocator<int>* _Al, std._Scalar_ptr_iterator_tag tag) {
        // _Val is read again for every slot, and a _Count of 0 writes nothing.
        int* p = _First;
        for (uint n = _Count; n > 0u; --n) {
            *p = *_Val;
            ++p;
        }
    }
    public static unsafe ATL.CStringT* hs(ATL.CStringT* _First, ATL.CStringT* _Last, ATL.CStringT* _Dest, std._Nonscalar_ptr_iterator_tag tag) {
        // Walks both ranges from the end. Each step moves _Last and _Dest down 4 bytes and calls
        // ia(_Dest, _Last). The return is the lowest destination slot reached: three elements
        // ending at 0x300C return 0x3000.
        while (_Last != _First) {
            _Last = (ATL.CStringT*)((byte*)_Last - 4);
            _Dest = (ATL.CStringT*)((byte*)_Dest - 4);
            ia(_Dest, _Last);
        }
        return _Dest;
    }
    public static unsafe int* ht(int* _First, int* _Last, int* _Dest, std._Scalar_ptr_iterator_tag tag) {
        // n is the range size in bytes, rounded down to whole ints, so 12 bytes give n = 12. The
        // block is placed to end exactly at _Dest, and memmove's return, the new start, is passed
        // back.
        uint n = (uint)(((byte*)_Last - (byte*)_First >> 2) * 4);
        return (int*)memmove((byte*)_Dest - n, _First, n);
    }
    public static unsafe int* hz(int* _First, int* _Last, int* _Dest, std.allocator<int>* _Al, std._Scalar_ptr_iterator_tag tag) {
        // Forward counterpart of ht: it copies n bytes to _Dest and returns the slot just past the
        // copy, so 12 bytes copied to 0x400 return 0x40C.
        uint n = (uint)(((byte*)_Last - (byte*)_First >> 2) * 4);
        return (int*)((byte*)memmove(_Dest, _First, n) + n);
    }
    public static unsafe void gl(std.vector<ATL.CStringT>* i, string[] a) {
        // Empties the vector as gg does, then gives it new storage holding one CString per
        // string: each slot is constructed on the default string manager and assigned the
        // string's characters, as CString's own constructor from text does.
        gg(i);
        int first = (int)@new((uint)(a.Length * 4));
        ATL.CStringT* slot = (ATL.CStringT*)first;
        foreach (string s in a) {
            ib((ATL.CSimpleStringT*)slot, AfxGetStringManager());
            fixed (char* c = s) {
                ia(slot, c);
            }
            slot = (ATL.CStringT*)((byte*)slot + 4);
        }
        *(int*)((byte*)i + 4) = first;
        *(int*)((byte*)i + 8) = (int)slot;
        *(int*)((byte*)i + 12) = (int)slot;
    }
    public static unsafe void gm(std.vector<int>* i, int[] a) {
        // Empties the vector as gh does, then copies the ints into new storage of the same size.
        gh(i);
        int first = (int)@new((uint)(a.Length * 4));
        int* last;
        fixed (int* s = a) {
            last = hz(s, s + a.Length, (int*)first, (std.allocator<int>*)i, default(std._Scalar_ptr_iterator_tag));
        }
        *(int*)((byte*)i + 4) = first;
        *(int*)((byte*)i + 8) = (int)last;
        *(int*)((byte*)i + 12) = (int)last;
    }
    public static unsafe void hq(ATL.CStringT* _Ptr, uint _Count, ATL.CStringT* _Val, std.allocator<ATL.CStringT>* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        // Copy-constructs *_Val into each of the _Count slots through ik; a _Count of 0
        // constructs nothing.
        for (uint n = _Count; n > 0u; --n) {
            ik(_Ptr, _Val);
            _Ptr = (ATL.CStringT*)((byte*)_Ptr + 4);
        }
    }
    public static unsafe ATL.CStringT* hu(std.vector<ATL.CStringT>.const_iterator _First, std.vector<ATL.CStringT>.const_iterator _Last, ATL.CStringT* _Dest, std.allocator<ATL.CStringT>* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        // An iterator holds only its element pointer, so the range is copied as hy copies a
        // pointer range.
        return hy((ATL.CStringT*)*(int*)&_First, (ATL.CStringT*)*(int*)&_Last, _Dest, _Al, tag);
    }
    public static unsafe ATL.CStringT* hv(std.vector<ATL.CStringT>.iterator _First, std.vector<ATL.CStringT>.iterator _Last, ATL.CStringT* _Dest, std.allocator<ATL.CStringT>* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        return hu(*(std.vector<ATL.CStringT>.const_iterator*)&_First, *(std.vector<ATL.CStringT>.const_iterator*)&_Last, _Dest, _Al, tag);
    }
    public static unsafe int* hw(std.vector<int>.const_iterator _First, std.vector<int>.const_iterator _Last, int* _Dest, std.allocator<int>* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        // The non-scalar tag copies element by element; the result is the slot after the last
        // copy.
        for (int p = *(int*)&_First; p != *(int*)&_Last; p += 4) {
            *_Dest = *(int*)p;
            ++_Dest;
        }
        return _Dest;
    }
    public static unsafe int* hx(std.vector<int>.iterator _First, std.vector<int>.iterator _Last, int* _Dest, std.allocator<int>* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        return hw(*(std.vector<int>.const_iterator*)&_First, *(std.vector<int>.const_iterator*)&_Last, _Dest, _Al, tag);
    }
    public static unsafe ATL.CStringT* hy(ATL.CStringT* _First, ATL.CStringT* _Last, ATL.CStringT* _Dest, std.allocator<ATL.CStringT>* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        // Copy-constructs each CString of [_First, _Last) through ik into the slots from _Dest
        // on, and returns the slot after the last copy.
        while (_First != _Last) {
            ik(_Dest, _First);
            _First = (ATL.CStringT*)((byte*)_First + 4);
            _Dest = (ATL.CStringT*)((byte*)_Dest + 4);
        }
        return _Dest;
    }
    // ~~~~ std::vector helpers
}
