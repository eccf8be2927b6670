/*
 * Validates date text with a regular expression that accepts a lone year, a month then a year, or
 * a day, month and year, with optional separators and wildcards. The class below fills in the base
 * Regex fields, then calls InitializeReferences. Through the factory, each match gets an
 * rgxValidateDateRunner. That runner limits match attempts to the start of the input.
 */
namespace valvorix.regex
{
    using System.Collections;
    using System.Text.RegularExpressions;

    internal partial class rgxValidateDateRunner : RegexRunner {
        /// <summary>
        /// The pattern is anchored with ^, so a match is tried only at the starting position; any
        /// later position jumps to the end and reports no candidate.
        /// </summary>
        protected override bool FindFirstChar() {
            if (this.runtextpos > this.runtextbeg) {
                this.runtextpos = this.runtextend;
                return false;
            }
            return true;
        }
    
        /// <summary>
        /// Sets the count the base runner uses to size its backtracking stacks.
        /// </summary>
        protected override void InitTrackCount() {
            this.runtrackcount = 316;
        }
    }

    internal class rgxValidateDateFactory : RegexRunnerFactory {
        /// <summary>
        /// Returns a new runner on each call, so runners share no match state.
        /// </summary>
        protected override RegexRunner CreateInstance() {
            return new rgxValidateDateRunner();
        }
    }

    public class rgxValidateDate : Regex {
        public rgxValidateDate() {
            // Leap years are checked in a lookahead: "29 Feb 2000" passes because "20" fits
            // [2468][048] before "00", while "29 Feb 1900" fails every leap branch.
            pattern = "^(?ni:((?<year>((?<century>(?:_|[0-9])?(?:_|[0-9])?)(?:_|[0-9])?(?:_|[0-9]))|\\*)|(?<month>((?<monthname>(\\*|(?:J|j)an(uary)?|(?:F|f)eb(ruary)?|(?:M|m)a(r(ch)?|y)|(?:A|a)pr(il)?|(?:J|j)u((ly?)|(ne?))|(?:A|a)ug(ust)?|(?:O|o)ct(ober)?|((?:S|s)ept?|(?:N|n)ov|(?:D|d)ec)(ember)?)))|((?<monthnumber>1[012]|0?[1-9])))(?<sep2>[-/ .]*)?(?<year>((?<century>(?:_|[0-9])?(?:_|[0-9])?)(?:_|[0-9])?(?:_|[0-9]))|\\*)|(?<days>(31(?<suffix>st)?(?!(\\ ((?:F|f)eb(ruary)?|(?:A|a)pr(il)?|(?:J|j)une?|((?:S|s)ep(?=\\b|t)t?|(?:N|n)ov)(ember)?))|[ -/.]{0,2}(0?[2469]|11)))|((30|29)(?<suffix>th)?(?!((\\ (?:F|f)eb(ruary)?)|([ -/.]{0,2}0?2))))|(29(?<suffix>th)?(?=(([ -/.]{0,2}(?:F|f)eb(ruary)?[ -/.]{0,2})|([ -/.]{0,2}0?2[ -/.]{0,2}))(((1[5-9]|[2-9]\\d)(0[48]|[2468][048]|[13579][26])|((16|[2468][048]|[3579][26])00)))))|(?<suffix>(?=\\d\\d?[nrst][dht]\\ [JFMASOND])(\\b2?(1st|2nd|3rd|[4-8]th)|20th|1\\dth\\b)|((0?[1-9])|1\\d|2[0-8]))|\\*|[0123]_|_\\d)(?<sep1>[-/ .]+)?(?<month>((?<monthnumber>1[012]|0?[1-9]))|((?<monthname>(\\*|(?:J|j)an(uary)?|(?:F|f)eb(ruary)?|(?:M|m)a(r(ch)?|y)|(?:A|a)pr(il)?|(?:J|j)u((ly?)|(ne?))|(?:A|a)ug(ust)?|(?:O|o)ct(ober)?|((?:S|s)ept?|(?:N|n)ov|(?:D|d)ec)(ember)?))))(?<sep2>[-/ .]*)?(?<year>((?<century>(?:_|[0-9])?(?:_|[0-9])?)(?:_|[0-9])?(?:_|[0-9]))|\\*)))$";
            // With ExplicitCapture, only the named groups capture; the plain parentheses only
            // group.
            roptions = RegexOptions.IgnoreCase | RegexOptions.ExplicitCapture | RegexOptions.Compiled | RegexOptions.Singleline;
            factory = new rgxValidateDateFactory();
            // The names and numbers here must agree with capslist, where index 3 holds "month"
            // just as month maps to 3.
            capnames = new Hashtable();
            capnames.Add("suffix", 8);
            capnames.Add("month", 3);
            capnames.Add("century", 2);
            capnames.Add("sep1", 9);
            capnames.Add("0", 0);
            capnames.Add("days", 7);
            capnames.Add("monthname", 4);
            capnames.Add("monthnumber", 5);
            capnames.Add("sep2", 6);
            capnames.Add("year", 1);
            capslist = new string[10];
            capslist[0] = "0";
            capslist[1] = "year";
            capslist[2] = "century";
            capslist[3] = "month";
            capslist[4] = "monthname";
            capslist[5] = "monthnumber";
            capslist[6] = "sep2";
            capslist[7] = "days";
            capslist[8] = "suffix";
            capslist[9] = "sep1";
            capsize = 10;
            // Runs last, after the pattern, options, factory and group tables are assigned.
            InitializeReferences();
        }
    }
}
