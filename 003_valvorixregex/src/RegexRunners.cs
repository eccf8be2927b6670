namespace valvorix.regex
{
    using System;
    using System.Collections.Concurrent;
    using System.Text.RegularExpressions;

    // The matching half of the runners: each hands its regex's pattern on to the framework's own engine.
    internal static class FrameworkRunner {
        private static readonly ConcurrentDictionary<string, Regex> engines = new ConcurrentDictionary<string, Regex>();

        // Matches regex at textpos within textbeg..textend, records each capture of each group under the
        // regex's own group number, and returns where the match ends, or textpos when there is none.
        internal static int Go(Regex regex, string text, int textbeg, int textend, int textpos, Action<int, int, int> capture) {
            Regex engine = engines.GetOrAdd(regex.ToString(), pattern => new Regex(pattern, regex.Options));
            Match match = engine.Match(text, textbeg, textend - textbeg);
            if (!match.Success || match.Index != textpos)
                return textpos;
            foreach (int number in engine.GetGroupNumbers()) {
                int group = regex.GroupNumberFromName(engine.GroupNameFromNumber(number));
                foreach (Capture found in match.Groups[number].Captures)
                    capture(group, found.Index, found.Index + found.Length);
            }
            return match.Index + match.Length;
        }
    }

    internal partial class rgxValidateDateRunner {
        protected override void Go() {
            runtextpos = FrameworkRunner.Go(runregex, runtext, runtextbeg, runtextend, runtextpos, Capture);
        }
    }

    internal partial class rgxValidateDoubleDateRunner {
        protected override void Go() {
            runtextpos = FrameworkRunner.Go(runregex, runtext, runtextbeg, runtextend, runtextpos, Capture);
        }
    }
}
