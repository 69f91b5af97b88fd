/*
 * Tests lib2func by loading its assembly, invoking its non-public static Main through reflection
 * on a temporary listing file, and capturing console output. Each test checks what was printed and
 * whether the .asm file beside the input exists.
 */
using System;
using System.IO;
using System.Reflection;
using Xunit;

public class Lib2funcTests
{
    // Runs lib2func's own Main on a listing written to a fresh folder; returns what it printed.
    static string Run(string listing, out string asmPath)
    {
        string dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        Directory.CreateDirectory(dir);
        string input = Path.Combine(dir, "funcs.txt");
        File.WriteAllText(input, listing);
        // The tests expect the program to write funcs.asm next to funcs.txt, so the path is
        // derived here rather than reported by Main.
        asmPath = Path.ChangeExtension(input, ".asm");
        var main = Assembly.Load("lib2func").GetType("lib2func.Program").GetMethod("Main", BindingFlags.NonPublic | BindingFlags.Static);
        var output = new StringWriter();
        var stdout = Console.Out;
        // The finally restores the real writer even if Invoke throws, so later tests still print
        // to the console.
        Console.SetOut(output);
        try { main.Invoke(null, new object[] { new[] { input } }); }
        finally { Console.SetOut(stdout); }
        return output.ToString();
    }

    [Fact]
    public void ListingBecomesDefadrLines()
    {
        string printed = Run(
            "; exported functions\n" +
            "A0000000: 00000000 01100044 ; 4 : int foo(int a)\n" +
            "A0000004: 00000000 03200044 ; 8 : void * bar(char *s)\n" +
            "A0000008: 00000000 04100044 ; 4 : int baz(void)\n" +
            "A000000C: 00000000 03300044 ; 4 : int foo(int a)\n", out string asm);

        // A valid listing prints nothing; every expected result is in the .asm file.
        Assert.Equal("", printed);
        string text = File.ReadAllText(asm);
        Assert.Contains("defadr  MACRO   a,b", text);
        Assert.DoesNotContain("defadr foo,0x44001000+1", text);   // the repeated name keeps its last address
        Assert.Contains("        defadr foo,0x44003002+1", text);
        Assert.Contains("        defadr bar,0x44002003", text);    // a length starting with 8 keeps the odd address
        Assert.Contains("        defadr baz,0x44001004", text);
        Assert.EndsWith("        END" + Environment.NewLine, text);
    }

    [Fact]
    public void LineThatDoesNotMatchStopsWithoutAsm()
    {
        string printed = Run("A0000000: 00000000 01100044 ; 4 : int foo(int a)\nnot a listing line\n", out string asm);
        // The error names the 1-based number of the first bad line.
        Assert.Equal("Syntax error at line 2." + Environment.NewLine, printed);
        Assert.False(File.Exists(asm));
    }
}
