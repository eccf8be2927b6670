/*
 * Checks the part regexes rgxDay, rgxMonth and rgxYear against texts they should accept or reject.
 * Some checks also require the Missing, UnreadableCharacter or Capital group to be set.
 */
using valvorix.regex;
using Xunit;

public class PartRegexTests
{
    [Fact]
    public void DayAcceptsOneToThirtyOneAndOneUnreadableDigit()
    {
        var day = new rgxDay();
        foreach (var text in new[] { "1", "31", "01", "09", "19", "20" })
            Assert.Matches(day, text);
        // "*" is expected to match through the Missing group, and one underscore in either digit
        // place through UnreadableCharacter.
        Assert.True(day.Match("*").Groups["Missing"].Success);
        Assert.True(day.Match("_5").Groups["UnreadableCharacter"].Success);
        Assert.True(day.Match("3_").Groups["UnreadableCharacter"].Success);
        // "4_" is rejected while "3_" is accepted, and two underscores fail.
        foreach (var text in new[] { "00", "32", "__", "4_", "0" })
            Assert.DoesNotMatch(day, text);
    }

    [Fact]
    public void MonthAcceptsThreeLettersInAnyCase()
    {
        var month = new rgxMonth();
        foreach (var text in new[] { "Jan", "jan", "JAN", "sEP", "Dec" })
            Assert.True(month.Match(text).Groups["Capital"].Success, text);
        Assert.Matches(month, "*");
        foreach (var text in new[] { "Janu", "13", "Sept" })
            Assert.DoesNotMatch(month, text);
    }

    [Fact]
    public void YearTakesItsFirstTwoDigitsFromTheirRanges()
    {
        var year = new rgxYear();
        // Underscores are accepted in a year as well, while 1450 and 3850 fail on their leading
        // digits and 185 and 18500 fail on length.
        foreach (var text in new[] { "1850", "2012", "1___", "*", "____" })
            Assert.Matches(year, text);
        foreach (var text in new[] { "1450", "3850", "185", "18500" })
            Assert.DoesNotMatch(year, text);
    }
}
