// Checks each date given as an argument with rgxValidateDate and rgxValidateDoubleDate and prints the named groups found.
using System;
using System.Text.RegularExpressions;
using valvorix.regex;

static class Program {
    static void Main(string[] args) {
        Regex[] checks = { new rgxValidateDate(), new rgxValidateDoubleDate() };
        foreach (string date in args) {
            Console.WriteLine(date);
            foreach (Regex check in checks) {
                Match match = check.Match(date);
                Console.Write("  {0}: {1}", check.GetType().Name, match.Success ? "accepted" : "rejected");
                foreach (string name in check.GetGroupNames())
                    if (name != "0" && match.Groups[name].Success)
                        Console.Write(" {0}=\"{1}\"", name, match.Groups[name].Value);
                Console.WriteLine();
            }
        }
    }
}
