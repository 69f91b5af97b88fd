/*
 * Converts a text listing of function entries into an assembler source that publishes each
 * function name as a symbol equal to its address. The input is read fully first, building a
 * name-to-address map, and the output file is written only after every line has parsed. Any line
 * that does not fit the expected shape stops the program before an output file is created.
 */
using System;
using System.IO;
using System.Text;
using System.Collections.Generic;
using System.Text.RegularExpressions;

namespace lib2func
{
    class Program
    {
        /// <summary>
        /// Groups 3 and 4 are read later: group 3 holds the address bytes, group 4 a byte length.
        /// Groups 5 to 7 split the C-style declaration into return type, name and parameter list.
        /// </summary>
        public static string LibPattern = @"^([0-9a-fA-F]+):\s*([0-9a-fA-F]+)\s+([0-9a-fA-F]+)\s*;\s*([0-9a-fA-F]+)\s*:\s*([\w\s*&]*?)\s*(\w+)\s*(\(.*\))";
        public static string IsLibPattern = @"^[0-9a-fA-F]+\s*:\s*[0-9a-fA-F]+\s+[0-9a-fA-F]+.*$";

        static void Main(string[] args)
        {
            if (args.Length < 1) { Console.WriteLine("Please specify input file."); return; }
            if (!File.Exists(args[0])) { Console.WriteLine("File {0} isn't exists.", args[0]); return; }

            StreamReader sr = new StreamReader(args[0], Encoding.Default);

            // （1）分析文件
            int lines = 0; // 代码行数计数
            int maxlabel = 0; // 最大标号长度
            Dictionary<string, string> defadrs = new Dictionary<string, string>();

            while (!sr.EndOfStream)
            {
                lines++;
                string line = sr.ReadLine();

                // 替换掉制表符
                line = Regex.Replace(line, "\t", " ");

                // 去掉行首行尾空白
                line = Regex.Replace(line, @"^\s*", "");
                line = Regex.Replace(line, @"\s*$", "");
                // Lines starting with ';' become empty here and are skipped as blank below.
                line = Regex.Replace(line, @"^;.*$", "");

                // 是否是独立一行的数字
                line = Regex.Replace(line, @"^[+-][0-9a-fA-F]+$", "");

                if (line.Length == 0) continue; // 跳过空白行

                if (Regex.IsMatch(line, IsLibPattern))
                {
                    try
                    {
                        Match libMatch = Regex.Match(line, LibPattern);

                        // Group 3 is read as four byte pairs in reverse order, e.g. "78563412"
                        // becomes 0x12345678. Fewer than eight digits, or a line that fails
                        // LibPattern and leaves the group empty, makes Substring throw, and that
                        // is reported as a syntax error.
                        long dwAddr = long.Parse(libMatch.Groups[3].Value.Substring(6, 2)+ libMatch.Groups[3].Value.Substring(4, 2)+libMatch.Groups[3].Value.Substring(2, 2)+libMatch.Groups[3].Value.Substring(0,2),System.Globalization.NumberStyles.HexNumber);
                        var bytelength = libMatch.Groups[4].Value;
                        var functype = libMatch.Groups[5].Value;
                        var funcname = libMatch.Groups[6].Value;
                        var funcparam = libMatch.Groups[7].Value;

                        var outaddr = "";
                        if (bytelength.StartsWith("8")) outaddr = string.Format("{0:X}", dwAddr);
                        else {
                            // An odd address is written as the even address plus one, e.g. 0x1001
                            // becomes "1000+1".
                            if (dwAddr % 2 == 1) outaddr = string.Format("{0:X}+1", dwAddr-1);
                            else outaddr = string.Format("{0:X}", dwAddr);
                        }

                        // A repeated function name keeps only the address from its last line.
                        defadrs[funcname] = String.Format("0x{0}",outaddr);
                        if (funcname.Length > maxlabel) maxlabel = funcname.Length;
                    }
                    catch (Exception e)
                    {
                        Console.WriteLine("Syntax error at line {0}.\n{1}", lines, e.ToString());
                        sr.Close();
                        return;
                    }
                }
                else
                {
                    Console.WriteLine("Syntax error at line {0}.", lines);
                    sr.Close();
                    return;
                }
            }
            sr.Close();

            // （2）保存结果
            StreamWriter sw = new StreamWriter(Path.ChangeExtension(args[0], ".asm"));

            // This header defines the defadr macro, which expands each entry into a PUBLIC
            // declaration and an EQU assignment.
            sw.WriteLine(@"
        RSEG CODE

        CODE32

defadr  MACRO   a,b
        PUBLIC  a
a       EQU     b
        ENDM

        RSEG  CODE
");

            foreach (string item in defadrs.Keys)
            {
                sw.WriteLine(@"        defadr {0},{1}", item, defadrs[item]);
            }

            sw.WriteLine("        END");

            sw.Close();
        }
    }

}
