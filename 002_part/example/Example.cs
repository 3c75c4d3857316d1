/*
 * Does a native caller's part for Module: keeps the 4-byte wrappers in its own memory, builds a
 * CMRegex from a pattern, tests inputs against it, wraps a match's groups and captures and reads
 * them through Module's calls, wraps an exception, and prints what comes back.
 * Usage: Part.Example.exe [pattern [input...]]
 */
using System;
using System.Linq;
using System.Text.RegularExpressions;

unsafe class Example {
    static void Main(string[] args) {
        string pattern = args.Length > 0 ? args[0] : @"(?<word>[a-z]+)-(\d+)";
        string[] inputs = args.Length > 1 ? args.Skip(1).ToArray() : new[] { "build abc-42 and xy-7", "no numbers here" };

        CMRegex* regex = stackalloc CMRegex[1];
        fixed (char* p = pattern) {
            Module.eo(regex, p);
        }
        foreach (string input in inputs) {
            fixed (char* s = input) {
                Console.WriteLine("\"{0}\" matches /{1}/: {2}", input, pattern, Module.fu(regex, s));
            }
        }

        CMMatch* match = stackalloc CMMatch[1];
        CMGroupCollection* groups = stackalloc CMGroupCollection[1];
        CMGroup* group = stackalloc CMGroup[1];
        CMCaptureCollection* captures = stackalloc CMCaptureCollection[1];
        Module.ee(match, Module.er(regex).Match(inputs[0]));
        Module.dz(groups, Module.eg(match).Groups);
        Console.WriteLine("first match in \"{0}\": {1} groups", inputs[0], Module.fe(groups));
        for (int n = 0; n < Module.fe(groups); n++) {
            Module.fh(groups, group, n);
            Module.dp(captures, Module.dw(group).Captures);
            Console.WriteLine("  group {0}: success {1}, index {2}, length {3}, {4} capture(s)",
                n, Module.fc(group), Module.ev((CMCapture*)group), Module.ew((CMCapture*)group), Module.ey(captures));
            Module.dt(captures);
            Module.dy(group);
        }
        foreach (string name in Module.er(regex).GetGroupNames()) {
            fixed (char* c = name) {
                Module.fh(groups, group, c);
            }
            Console.WriteLine("  group \"{0}\": \"{1}\"", name, Module.dw(group).Value);
            Module.dy(group);
        }
        Module.ed(groups);
        Module.ei(match);
        Module.es(regex);

        CMException* error = stackalloc CMException[1];
        try {
            new Regex(pattern + "(");
        } catch (ArgumentException e) {
            Module.ch(error, e);
        }
        Console.WriteLine("wrapped exception: {0}", Module.cj(error).GetType().Name);
        Module.cl(error);
    }
}
