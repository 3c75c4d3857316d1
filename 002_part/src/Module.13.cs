unsafe partial class Module {
    /// <summary>
    /// Passes the std.f member found 12 bytes into the logic_error to ih and returns the sbyte
    /// pointer that ih gives back.
    /// </summary>
    public static unsafe sbyte* de(std.logic_error* i) {
        return ih((std.f*)((byte*)i + 12));
    }

    // ++++ std::vector helpers
    public static unsafe void gg(std.k* i) {
        // Offsets 4 and 8 hold the first and last element pointers, and offset 12 is only zeroed
        // here. When first is set, hf runs ij over every 4-byte element in [first, last) before
        // the block is deleted. All three words are then zeroed, so a second call finds first == 0
        // and does nothing.
        int first = *(int*)((byte*)i + 4);
        if (first != 0) {
            int last = *(int*)((byte*)i + 8);
            hf((ATL.g*)first, (ATL.g*)last, (std.p*)i, default(std._Nonscalar_ptr_iterator_tag));
            delete((void*)first);
        }
        *(int*)((byte*)i + 4) = 0;
        *(int*)((byte*)i + 8) = 0;
        *(int*)((byte*)i + 12) = 0;
    }
    public static unsafe void gh(std.l* i) {
        // Same reset as gg for a std.l, but its elements are plain ints, so the block is deleted
        // with no per-element pass.
        int first = *(int*)((byte*)i + 4);
        if (first != 0) {
            delete((void*)first);
        }
        *(int*)((byte*)i + 4) = 0;
        *(int*)((byte*)i + 8) = 0;
        *(int*)((byte*)i + 12) = 0;
    }
    public static unsafe void gi(std.k* i) {
        // Performs the same element pass, delete and zeroing as gg.
        int first = *(int*)((byte*)i + 4);
        if (first != 0) {
            int last = *(int*)((byte*)i + 8);
            hf((ATL.g*)first, (ATL.g*)last, (std.p*)i, default(std._Nonscalar_ptr_iterator_tag));
            delete((void*)first);
        }
        *(int*)((byte*)i + 4) = 0;
        *(int*)((byte*)i + 8) = 0;
        *(int*)((byte*)i + 12) = 0;
    }
    public static unsafe void gj(std.l* i) {
        // Performs the same delete and zeroing as gh.
        int first = *(int*)((byte*)i + 4);
        if (first != 0) {
            delete((void*)first);
        }
        *(int*)((byte*)i + 4) = 0;
        *(int*)((byte*)i + 8) = 0;
        *(int*)((byte*)i + 12) = 0;
    }
    public static unsafe void gk(std.k* i, ATL.g* _First, ATL.g* _Last) {
        // Runs ij over [_First, _Last) without freeing any storage; i only fills hf's third
        // argument, which hf never reads.
        hf(_First, _Last, (std.p*)i, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe uint gt(std.k* i) {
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
    public static unsafe ATL.g* gv(std.k* i, ATL.g* _Ptr, uint _Count, ATL.g* _Val) {
        // After hq handles the _Count slots at _Ptr, the method returns the slot just past them;
        // for example, _Ptr 0x2000 and _Count 3 give 0x200C.
        hq(_Ptr, _Count, _Val, (std.p*)i, default(std._Nonscalar_ptr_iterator_tag));
        return (ATL.g*)((byte*)_Ptr + _Count * 4u);
    }
    public static unsafe uint gx(std.l* i) {
        // Uses the same count rule as gt, for a std.l.
        int first = *(int*)((byte*)i + 4);
        int n;
        if (first == 0) {
            n = 0;
        } else {
            n = *(int*)((byte*)i + 8) - first >> 2;
        }
        return (uint)n;
    }
    public static unsafe int* gz(std.l* i, int* _Ptr, uint _Count, int* _Val) {
        // hr writes *_Val into the _Count ints, and the result is the first slot after them.
        hr(_Ptr, _Count, _Val, (std.q*)i, default(std._Scalar_ptr_iterator_tag));
        return (int*)((byte*)_Ptr + _Count * 4u);
    }
    public static unsafe void hf(ATL.g* _First, ATL.g* _Last, std.p* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        // The loop stops only when _First equals _Last, so _Last must lie a whole number of 4-byte
        // steps after _First. An empty range calls ij zero times.
        while (_First != _Last) {
            ij(_First);
            _First = (ATL.g*)((byte*)_First + 4);
        }
    }
    public static unsafe ATL.g* hg(std.k* i, std.k.const_iterator _First, std.k.const_iterator _Last, ATL.g* _Ptr) {
        // hg, hh, hi and hj only forward the range and destination to hm through hp, adding the
        // vector pointer as the last argument.
        return hm(_First, _Last, _Ptr, (std.p*)i);
    }
    public static unsafe ATL.g* hh(std.k* i, std.k.iterator _First, std.k.iterator _Last, ATL.g* _Ptr) {
        return hn(_First, _Last, _Ptr, (std.p*)i);
    }
    public static unsafe int* hi(std.l* i, std.l.const_iterator _First, std.l.const_iterator _Last, int* _Ptr) {
        return ho(_First, _Last, _Ptr, (std.q*)i);
    }
    public static unsafe int* hj(std.l* i, std.l.iterator _First, std.l.iterator _Last, int* _Ptr) {
        return hp(_First, _Last, _Ptr, (std.q*)i);
    }
    public static unsafe ATL.g* hk(std.k* i, ATL.g* _First, ATL.g* _Last, ATL.g* _Ptr) {
        // Uses the non-scalar tag with hy, while hl uses hz with the scalar tag, so int vectors
        // get a plain byte copy.
        return hy(_First, _Last, _Ptr, (std.p*)i, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe int* hl(std.l* i, int* _First, int* _Last, int* _Ptr) {
        return hz(_First, _Last, _Ptr, (std.q*)i, default(std._Scalar_ptr_iterator_tag));
    }
    public static unsafe ATL.g* hm(std.k.const_iterator _First, std.k.const_iterator _Last, ATL.g* _Dest, std.p* _Al) {
        // hm through hp forward to hu through hx, and all four pass the non-scalar tag, including
        // the int forms ho and hp.
        return hu(_First, _Last, _Dest, _Al, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe ATL.g* hn(std.k.iterator _First, std.k.iterator _Last, ATL.g* _Dest, std.p* _Al) {
        return hv(_First, _Last, _Dest, _Al, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe int* ho(std.l.const_iterator _First, std.l.const_iterator _Last, int* _Dest, std.q* _Al) {
        return hw(_First, _Last, _Dest, _Al, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe int* hp(std.l.iterator _First, std.l.iterator _Last, int* _Dest, std.q* _Al) {
        return hx(_First, _Last, _Dest, _Al, default(std._Nonscalar_ptr_iterator_tag));
    }
    public static unsafe void hr(int* _First, uint _Count, int* _Val, std.q* _Al, std._Scalar_ptr_iterator_tag tag) {
        // _Val is read again for every slot, and a _Count of 0 writes nothing.
        int* p = _First;
        for (uint n = _Count; n > 0u; --n) {
            *p = *_Val;
            ++p;
        }
    }
    public static unsafe ATL.g* hs(ATL.g* _First, ATL.g* _Last, ATL.g* _Dest, std._Nonscalar_ptr_iterator_tag tag) {
        // Walks both ranges from the end. Each step moves _Last and _Dest down 4 bytes and calls
        // ia(_Dest, _Last). The return is the lowest destination slot reached: three elements
        // ending at 0x300C return 0x3000.
        while (_Last != _First) {
            _Last = (ATL.g*)((byte*)_Last - 4);
            _Dest = (ATL.g*)((byte*)_Dest - 4);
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
    public static unsafe int* hz(int* _First, int* _Last, int* _Dest, std.q* _Al, std._Scalar_ptr_iterator_tag tag) {
        // Forward counterpart of ht: it copies n bytes to _Dest and returns the slot just past the
        // copy, so 12 bytes copied to 0x400 return 0x40C.
        uint n = (uint)(((byte*)_Last - (byte*)_First >> 2) * 4);
        return (int*)((byte*)memmove(_Dest, _First, n) + n);
    }
    public static unsafe void gl(std.k* i, string[] a) {
        // Empties the vector as gg does, then gives it new storage holding one CString per
        // string: each slot is constructed on the default string manager and assigned the
        // string's characters, as CString's own constructor from text does.
        gg(i);
        int first = (int)@new((uint)(a.Length * 4));
        ATL.g* slot = (ATL.g*)first;
        foreach (string s in a) {
            ib((ATL.j*)slot, AfxGetStringManager());
            fixed (char* c = s) {
                ia(slot, c);
            }
            slot = (ATL.g*)((byte*)slot + 4);
        }
        *(int*)((byte*)i + 4) = first;
        *(int*)((byte*)i + 8) = (int)slot;
        *(int*)((byte*)i + 12) = (int)slot;
    }
    public static unsafe void gm(std.l* i, int[] a) {
        // Empties the vector as gh does, then copies the ints into new storage of the same size.
        gh(i);
        int first = (int)@new((uint)(a.Length * 4));
        int* last;
        fixed (int* s = a) {
            last = hz(s, s + a.Length, (int*)first, (std.q*)i, default(std._Scalar_ptr_iterator_tag));
        }
        *(int*)((byte*)i + 4) = first;
        *(int*)((byte*)i + 8) = (int)last;
        *(int*)((byte*)i + 12) = (int)last;
    }
    public static unsafe void hq(ATL.g* _Ptr, uint _Count, ATL.g* _Val, std.p* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        // Copy-constructs *_Val into each of the _Count slots through ik; a _Count of 0
        // constructs nothing.
        for (uint n = _Count; n > 0u; --n) {
            ik(_Ptr, _Val);
            _Ptr = (ATL.g*)((byte*)_Ptr + 4);
        }
    }
    public static unsafe ATL.g* hu(std.k.const_iterator _First, std.k.const_iterator _Last, ATL.g* _Dest, std.p* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        // An iterator holds only its element pointer, so the range is copied as hy copies a
        // pointer range.
        return hy((ATL.g*)*(int*)&_First, (ATL.g*)*(int*)&_Last, _Dest, _Al, tag);
    }
    public static unsafe ATL.g* hv(std.k.iterator _First, std.k.iterator _Last, ATL.g* _Dest, std.p* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        return hu(*(std.k.const_iterator*)&_First, *(std.k.const_iterator*)&_Last, _Dest, _Al, tag);
    }
    public static unsafe int* hw(std.l.const_iterator _First, std.l.const_iterator _Last, int* _Dest, std.q* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        // The non-scalar tag copies element by element; the result is the slot after the last
        // copy.
        for (int p = *(int*)&_First; p != *(int*)&_Last; p += 4) {
            *_Dest = *(int*)p;
            ++_Dest;
        }
        return _Dest;
    }
    public static unsafe int* hx(std.l.iterator _First, std.l.iterator _Last, int* _Dest, std.q* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        return hw(*(std.l.const_iterator*)&_First, *(std.l.const_iterator*)&_Last, _Dest, _Al, tag);
    }
    public static unsafe ATL.g* hy(ATL.g* _First, ATL.g* _Last, ATL.g* _Dest, std.p* _Al, std._Nonscalar_ptr_iterator_tag tag) {
        // Copy-constructs each CString of [_First, _Last) through ik into the slots from _Dest
        // on, and returns the slot after the last copy.
        while (_First != _Last) {
            ik(_Dest, _First);
            _First = (ATL.g*)((byte*)_First + 4);
            _Dest = (ATL.g*)((byte*)_Dest + 4);
        }
        return _Dest;
    }
    // ~~~~ std::vector helpers
}
