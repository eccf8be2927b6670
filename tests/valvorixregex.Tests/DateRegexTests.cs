/*
 * Runs xUnit facts against rgxValidateDate and rgxValidateDoubleDate, matching sample dates and
 * comparing the named groups they fill. AssertGroups first requires a successful match and then
 * checks each listed group's value.
 */
using System.Text.RegularExpressions;
using valvorix.regex;
using Xunit;

public class DateRegexTests
{
    /// <summary>
    /// namesAndValues alternates group name and expected value, such as "days", "12", so it needs
    /// an even length.
    /// </summary>
    static void AssertGroups(Match match, params string[] namesAndValues)
    {
        Assert.True(match.Success);
        for (int i = 0; i < namesAndValues.Length; i += 2)
            Assert.Equal(namesAndValues[i + 1], match.Groups[namesAndValues[i]].Value);
    }

    [Fact]
    public void ValidateDateSplitsADateIntoItsGroups()
    {
        var date = new rgxValidateDate();
        AssertGroups(date.Match("12 Mar 1850"), "days", "12", "monthname", "Mar", "year", "1850", "century", "18");
        AssertGroups(date.Match("12/3/1850"), "days", "12", "monthnumber", "3", "sep1", "/", "sep2", "/", "year", "1850");
        AssertGroups(date.Match("Mar 1850"), "monthname", "Mar", "year", "1850");
        // A group that took no part in a match reports Success false, so "Mar 1850" shows days as
        // absent rather than empty.
        Assert.False(date.Match("Mar 1850").Groups["days"].Success);
        AssertGroups(date.Match("1850"), "year", "1850", "century", "18");
        AssertGroups(date.Match("3rd June 1799"), "suffix", "3rd", "monthname", "June", "year", "1799");
    }

    [Fact]
    public void ValidateDateKnowsTheDaysOfEachMonth()
    {
        var date = new rgxValidateDate();
        Assert.Matches(date, "29 Feb 1852");
        Assert.Matches(date, "31 May 1850");
        // 1851 is not a leap year, so 29 Feb is rejected there but accepted in 1852.
        Assert.DoesNotMatch(date, "29 Feb 1851");
        Assert.DoesNotMatch(date, "31 Apr 1850");
        Assert.DoesNotMatch(date, "30 Feb 1852");
    }

    [Fact]
    public void ValidateDateMatchesOnlyFromTheStartOfItsText()
    {
        var date = new rgxValidateDate();
        // This fails even though "2 Mar 1850" starts at index 1, while the next line limits the
        // search to eleven characters from index 1 and finds the date inside the brackets.
        Assert.False(date.Match("12 Mar 1850", 1).Success);
        AssertGroups(date.Match("(12 Mar 1850)", 1, 11), "days", "12", "year", "1850");
    }

    [Fact]
    public void ValidateDoubleDateNeedsTheNewYear()
    {
        var date = new rgxValidateDoubleDate();
        // newyear holds only the two digits after the slash.
        AssertGroups(date.Match("1 Jan 1712/13"), "year", "1712", "newyear", "13", "monthname", "Jan");
        Assert.DoesNotMatch(date, "1 Jan 1712");
    }
}
