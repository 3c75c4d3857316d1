/*
 * Drives the Module wrappers through raw pointers. Each wrapper is a 4-byte handle slot made with
 * stackalloc, constructed, read through Get, Target and the comparison helpers, then destroyed.
 * The tests read the slot as an int to see what construction, assignment and destruction do to it.
 * The vector tests lay a 16-byte vector out as four ints, with words 1, 2 and 3 holding the first,
 * last and end addresses.
 */
using System;
using System.Text.RegularExpressions;
using NUnit.Framework;

[TestFixture]
public unsafe class WrapperTests {
    [Test]
    public void ObjectWrapperCopiesAssignsComparesAndFrees() {
        CMObject* wrapped = stackalloc CMObject[1];
        CMObject* copy = stackalloc CMObject[1];
        CMObject* assigned = stackalloc CMObject[1];
        Module.Construct(wrapped, "text");
        Module.Construct(copy, wrapped);
        Module.Construct(assigned);
        Assert.AreEqual(1, Module.IsNull(assigned));
        // The handle is kept so the check after Assign can show that the slot is retargeted in
        // place rather than given a new handle.
        int handle = *(int*)assigned;
        Module.Assign(assigned, wrapped);

        Assert.AreEqual("text", Module.Get(wrapped));
        // The copy gets its own handle, yet Equal still reports 1, so equality compares the
        // wrapped objects, not the handle values.
        Assert.AreNotEqual(*(int*)wrapped, *(int*)copy);
        Assert.AreEqual(handle, *(int*)assigned);
        Assert.AreEqual(0, Module.IsNull(assigned));
        Assert.AreEqual(1, Module.Equal(copy, wrapped));
        Assert.AreEqual(0, Module.NotEqual(copy, wrapped));

        Module.Destroy(wrapped);
        // Destroy leaves a zero handle in the slot, while the copy, which holds a separate handle,
        // still reaches "text".
        Assert.AreEqual(0, *(int*)wrapped);
        Assert.AreEqual("text", Module.Target(copy));
        Module.Construct(wrapped, "other");
        Assert.AreEqual(0, Module.Equal(copy, wrapped));
        Assert.AreEqual(1, Module.NotEqual(copy, wrapped));
        Module.Destroy(wrapped);
        Module.Destroy(copy);
        Module.Destroy(assigned);
    }

    [Test]
    public void ExceptionWrappersReadBackAndRetargetInPlace() {
        var problem = new ArgumentException("bad pattern");
        CMException* error = stackalloc CMException[1];
        CMArgumentException* argument = stackalloc CMArgumentException[1];
        Module.Construct(error);
        Assert.IsNull(Module.Get(error));
        Module.Assign(error, problem);
        Assert.AreSame(problem, Module.Target(error));
        Module.Construct(argument, problem);
        Assert.AreSame(problem, Module.Get(argument));
        Module.Destroy(error);
        Module.Destroy(argument);
        // Destroy is expected to zero the argument wrapper's slot just as it does the object
        // wrapper's.
        Assert.AreEqual(0, *(int*)argument);
    }
}

[TestFixture]
public unsafe class RegexTests {
    [Test]
    public void IsMatchWithStartIndexOptionsAndStaticForm() {
        CMRegex* regex = stackalloc CMRegex[1];
        CMRegex* ignoringCase = stackalloc CMRegex[1];
        fixed (char* pattern = "b+")
        fixed (char* upper = "B+")
        fixed (char* input = "abbc") {
            Module.Construct(regex, pattern);
            Module.Construct(ignoringCase, upper, (int)RegexOptions.IgnoreCase);
            Assert.IsTrue(Module.IsMatch(regex, input));
            // From start index 3 only "c" remains, so "b+" finds nothing.
            Assert.IsFalse(Module.IsMatch(regex, input, 3));
            Assert.IsTrue(Module.IsMatch(ignoringCase, input));
            // The static form takes the input first and the pattern second, and without options
            // "B+" misses the lowercase b's.
            Assert.IsTrue(Module.IsMatch(input, pattern));
            Assert.IsFalse(Module.IsMatch(input, upper));
        }
        Module.Destroy(regex);
        Module.Destroy(ignoringCase);
    }

    [Test]
    public void GroupsByNumberAndNameWithCapturesAndCounts() {
        // Named groups are numbered after unnamed ones, so (\d+) is group 1 and word is group 2,
        // which makes three groups counting group 0.
        Match found = new Regex(@"(?<word>[a-z])+-(\d+)").Match("x abc-42");
        CMMatch* match = stackalloc CMMatch[1];
        CMGroupCollection* groups = stackalloc CMGroupCollection[1];
        CMGroup* group = stackalloc CMGroup[1];
        CMCaptureCollection* captures = stackalloc CMCaptureCollection[1];
        Module.Construct(match, found);
        Module.Construct(groups, Module.Target(match).Groups);
        Assert.AreEqual(3, Module.Count(groups));
        Assert.AreEqual(1, Module.IsReadOnly(groups));

        Module.Item(groups, group, 1);
        Assert.IsTrue(Module.Success(group));
        // In "x abc-42" the digits start at index 6 and run for 2 characters. The group pointer
        // can be cast to a capture pointer because both are one handle slot.
        Assert.AreEqual(6, Module.Index((CMCapture*)group));
        Assert.AreEqual(2, Module.Length((CMCapture*)group));
        Module.Destroy(group);

        fixed (char* name = "word") {
            Module.Item(groups, group, name);
        }
        Module.Construct(captures, Module.Target(group).Captures);
        // The repeated word group records a, b and c as separate captures.
        Assert.AreEqual(3, Module.Count(captures));
        Assert.AreEqual(0, Module.IsSynchronized(captures));
        Module.Destroy(captures);
        Module.Destroy(group);

        fixed (char* unknown = "none") {
            Module.Item(groups, group, unknown);
        }
        // An unknown name, like the out-of-range number 7 below, is expected to yield an
        // unsuccessful group rather than an exception.
        Assert.IsFalse(Module.Success(group));
        Module.Destroy(group);
        Module.Item(groups, group, 7);
        Assert.IsFalse(Module.Success(group));
        Module.Destroy(group);
        Module.Destroy(groups);
        Module.Destroy(match);
    }

    [Test]
    public void MatchCollectionCountsEveryMatch() {
        CMMatchCollection* matches = stackalloc CMMatchCollection[1];
        Module.Construct(matches, Regex.Matches("a1b22c333", @"\d+"));
        Assert.AreEqual(3, Module.Count(matches));
        Assert.AreEqual(1, Module.IsReadOnly(matches));
        Assert.AreEqual(0, Module.IsSynchronized(matches));
        Module.Destroy(matches);
    }
}

[TestFixture]
public unsafe class VectorHelperTests {
    [Test]
    public void CountsComeFromFirstAndLast() {
        int* vector = stackalloc int[4];
        vector[1] = 0x1000;
        vector[2] = 0x100C;
        // 0x100C minus 0x1000 is 12 bytes, which is three 4-byte elements for both element types.
        Assert.AreEqual(3u, Module.size((std.vector<ATL.CStringT>*)vector));
        Assert.AreEqual(3u, Module.size((std.vector<int>*)vector));
        vector[1] = 0;
        // Once the first word is zero the size is expected to be 0, even though the last word
        // still holds 0x100C.
        Assert.AreEqual(0u, Module.size((std.vector<ATL.CStringT>*)vector));
    }

    [Test]
    public void IntFillWritesEverySlotAndReturnsTheNextOne() {
        int* slots = stackalloc int[4];
        int value = 7;
        // Filling 3 slots with 7 returns slots + 3, the address just past the last written slot,
        // and the fourth slot must stay 0.
        Assert.AreEqual((long)(slots + 3), (long)Module._Ufill((std.vector<int>*)slots, slots, 3, &value));
        Assert.AreEqual(new[] { 7, 7, 7, 0 }, new[] { slots[0], slots[1], slots[2], slots[3] });
    }

    [Test]
    public void ResetOfAnEmptyVectorZeroesItsWords() {
        int* strings = stackalloc int[4];
        int* numbers = stackalloc int[4];
        // Only the end word is nonzero, so there is no block to free, yet all three pointer words
        // must end up zero.
        strings[3] = numbers[3] = 0x2000;
        Module._Tidy((std.vector<ATL.CStringT>*)strings);
        Module._Tidy((std.vector<int>*)numbers);
        Assert.AreEqual(new[] { 0, 0, 0 }, new[] { strings[1], strings[2], strings[3] });
        Assert.AreEqual(new[] { 0, 0, 0 }, new[] { numbers[1], numbers[2], numbers[3] });
    }
}
