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
        Module.cc(wrapped, "text");
        Module.cc(copy, wrapped);
        Module.cc(assigned);
        Assert.AreEqual(1, Module.cv(assigned));
        int handle = *(int*)assigned;
        Module.cr(assigned, wrapped);

        Assert.AreEqual("text", Module.cd(wrapped));
        Assert.AreNotEqual(*(int*)wrapped, *(int*)copy);
        Assert.AreEqual(handle, *(int*)assigned);
        Assert.AreEqual(0, Module.cv(assigned));
        Assert.AreEqual(1, Module.cs(copy, wrapped));
        Assert.AreEqual(0, Module.cf(copy, wrapped));

        Module.cg(wrapped);
        Assert.AreEqual(0, *(int*)wrapped);
        Assert.AreEqual("text", Module.ce(copy));
        Module.cc(wrapped, "other");
        Assert.AreEqual(0, Module.cs(copy, wrapped));
        Assert.AreEqual(1, Module.cf(copy, wrapped));
        Module.cg(wrapped);
        Module.cg(copy);
        Module.cg(assigned);
    }

    [Test]
    public void ExceptionWrappersReadBackAndRetargetInPlace() {
        var problem = new ArgumentException("bad pattern");
        CMException* error = stackalloc CMException[1];
        CMArgumentException* argument = stackalloc CMArgumentException[1];
        Module.ch(error);
        Assert.IsNull(Module.cj(error));
        Module.ci(error, problem);
        Assert.AreSame(problem, Module.ck(error));
        Module.cm(argument, problem);
        Assert.AreSame(problem, Module.co(argument));
        Module.cl(error);
        Module.cq(argument);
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
            Module.eo(regex, pattern);
            Module.fr(ignoringCase, upper, (int)RegexOptions.IgnoreCase);
            Assert.IsTrue(Module.fu(regex, input));
            Assert.IsFalse(Module.fu(regex, input, 3));
            Assert.IsTrue(Module.fu(ignoringCase, input));
            Assert.IsTrue(Module.fu(input, pattern));
            Assert.IsFalse(Module.fu(input, upper));
        }
        Module.es(regex);
        Module.es(ignoringCase);
    }

    [Test]
    public void GroupsByNumberAndNameWithCapturesAndCounts() {
        Match found = new Regex(@"(?<word>[a-z])+-(\d+)").Match("x abc-42");
        CMMatch* match = stackalloc CMMatch[1];
        CMGroupCollection* groups = stackalloc CMGroupCollection[1];
        CMGroup* group = stackalloc CMGroup[1];
        CMCaptureCollection* captures = stackalloc CMCaptureCollection[1];
        Module.ee(match, found);
        Module.dz(groups, Module.eh(match).Groups);
        Assert.AreEqual(3, Module.fe(groups));
        Assert.AreEqual(1, Module.ff(groups));

        Module.fh(groups, group, 1);
        Assert.IsTrue(Module.fc(group));
        Assert.AreEqual(6, Module.ev((CMCapture*)group));
        Assert.AreEqual(2, Module.ew((CMCapture*)group));
        Module.dy(group);

        fixed (char* name = "word") {
            Module.fh(groups, group, name);
        }
        Module.dp(captures, Module.dx(group).Captures);
        Assert.AreEqual(3, Module.ey(captures));
        Assert.AreEqual(0, Module.fa(captures));
        Module.dt(captures);
        Module.dy(group);

        fixed (char* unknown = "none") {
            Module.fh(groups, group, unknown);
        }
        Assert.IsFalse(Module.fc(group));
        Module.dy(group);
        Module.fh(groups, group, 7);
        Assert.IsFalse(Module.fc(group));
        Module.dy(group);
        Module.ed(groups);
        Module.ei(match);
    }

    [Test]
    public void MatchCollectionCountsEveryMatch() {
        CMMatchCollection* matches = stackalloc CMMatchCollection[1];
        Module.ej(matches, Regex.Matches("a1b22c333", @"\d+"));
        Assert.AreEqual(3, Module.fm(matches));
        Assert.AreEqual(1, Module.fn(matches));
        Assert.AreEqual(0, Module.fo(matches));
        Module.en(matches);
    }
}

[TestFixture]
public unsafe class VectorHelperTests {
    [Test]
    public void CountsComeFromFirstAndLast() {
        int* vector = stackalloc int[4];
        vector[1] = 0x1000;
        vector[2] = 0x100C;
        Assert.AreEqual(3u, Module.gt((std.vector<ATL.CStringT>*)vector));
        Assert.AreEqual(3u, Module.gx((std.vector<int>*)vector));
        vector[1] = 0;
        Assert.AreEqual(0u, Module.gt((std.vector<ATL.CStringT>*)vector));
    }

    [Test]
    public void IntFillWritesEverySlotAndReturnsTheNextOne() {
        int* slots = stackalloc int[4];
        int value = 7;
        Assert.AreEqual((long)(slots + 3), (long)Module.gz((std.vector<int>*)slots, slots, 3, &value));
        Assert.AreEqual(new[] { 7, 7, 7, 0 }, new[] { slots[0], slots[1], slots[2], slots[3] });
    }

    [Test]
    public void ResetOfAnEmptyVectorZeroesItsWords() {
        int* strings = stackalloc int[4];
        int* numbers = stackalloc int[4];
        strings[3] = numbers[3] = 0x2000;
        Module.gg((std.vector<ATL.CStringT>*)strings);
        Module.gh((std.vector<int>*)numbers);
        Assert.AreEqual(new[] { 0, 0, 0 }, new[] { strings[1], strings[2], strings[3] });
        Assert.AreEqual(new[] { 0, 0, 0 }, new[] { numbers[1], numbers[2], numbers[3] });
    }
}
