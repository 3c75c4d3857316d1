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
            Module.Construct(regex, p);
        }
        foreach (string input in inputs) {
            fixed (char* s = input) {
                Console.WriteLine("\"{0}\" matches /{1}/: {2}", input, pattern, Module.IsMatch(regex, s));
            }
        }

        CMMatch* match = stackalloc CMMatch[1];
        CMGroupCollection* groups = stackalloc CMGroupCollection[1];
        CMGroup* group = stackalloc CMGroup[1];
        CMCaptureCollection* captures = stackalloc CMCaptureCollection[1];
        Module.Construct(match, Module.Target(regex).Match(inputs[0]));
        Module.Construct(groups, Module.Get(match).Groups);
        Console.WriteLine("first match in \"{0}\": {1} groups", inputs[0], Module.Count(groups));
        for (int n = 0; n < Module.Count(groups); n++) {
            Module.Item(groups, group, n);
            Module.Construct(captures, Module.Get(group).Captures);
            Console.WriteLine("  group {0}: success {1}, index {2}, length {3}, {4} capture(s)",
                n, Module.Success(group), Module.Index((CMCapture*)group), Module.Length((CMCapture*)group), Module.Count(captures));
            Module.Destroy(captures);
            Module.Destroy(group);
        }
        foreach (string name in Module.Target(regex).GetGroupNames()) {
            fixed (char* c = name) {
                Module.Item(groups, group, c);
            }
            Console.WriteLine("  group \"{0}\": \"{1}\"", name, Module.Get(group).Value);
            Module.Destroy(group);
        }
        Module.Destroy(groups);
        Module.Destroy(match);
        Module.Destroy(regex);

        CMException* error = stackalloc CMException[1];
        try {
            new Regex(pattern + "(");
        } catch (ArgumentException e) {
            Module.Construct(error, e);
        }
        Console.WriteLine("wrapped exception: {0}", Module.Get(error).GetType().Name);
        Module.Destroy(error);
    }
}
