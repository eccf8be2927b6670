namespace valvorix.regex
{

//
// rgxDay
// This class represents a regular expression for the day of a date.
// To use it, create an instance and call its inherited functions.
public class rgxDay: System.Text.RegularExpressions.Regex
{
	/// <summary>
	/// Any day up to 31 passes whatever the month; "00" and "32" fail. "_" may replace either digit
	/// but not both.
	/// </summary>
	public rgxDay()
		: base("^(?<Day>(?<Missing>\\*)|(?<UnreadableCharacter>_[0-9])|(?<UnreadableCharacter>[0-3]_)|(?<DayTens>0[1-9])|(?<DayTwenties>[1-2][0-9])|(?<DayThirties>3[0-1])|(?<SingleDigit>[1-9]))$",
			System.Text.RegularExpressions.RegexOptions.Compiled | System.Text.RegularExpressions.RegexOptions.IgnoreCase | System.Text.RegularExpressions.RegexOptions.Singleline | System.Text.RegularExpressions.RegexOptions.ExplicitCapture)
	{
	}
}

//
// rgxMonth
// This class represents a regular expression for the month of a date.
// To use it, create an instance and call its inherited functions.
public class rgxMonth: System.Text.RegularExpressions.Regex
{
	/// <summary>
	/// IgnoreCase lets "JAN" and "jAN" match, and the Capital group is filled for either case of
	/// the first letter, so its presence does not show the entry was capitalised.
	/// </summary>
	public rgxMonth()
		: base("^(?<Month>\\*|(?<Capital>J|j)an|(?<Capital>F|f)eb|(?<Capital>M|m)ar|(?<Capital>A|a)pr|(?<Capital>M|m)ay|(?<Capital>J|j)un|(?<Capital>J|j)ul|(?<Capital>A|a)ug|(?<Capital>S|s)ep|(?<Capital>O|o)ct|(?<Capital>N|n)ov|(?<Capital>D|d)ec)$",
			System.Text.RegularExpressions.RegexOptions.Compiled | System.Text.RegularExpressions.RegexOptions.IgnoreCase | System.Text.RegularExpressions.RegexOptions.Singleline | System.Text.RegularExpressions.RegexOptions.ExplicitCapture)
	{
	}
}

//
// rgxYear
// This class represents a regular expression for the year of a date.
// To use it, create an instance and call its inherited functions.
public class rgxYear: System.Text.RegularExpressions.Regex
{
	/// <summary>
	/// Each of the four digits may be "_" independently, and "*" stands for the whole year. The
	/// first two positions combine freely, so "1850", "2012", "1___" and also "1099" and "2599" all
	/// match.
	/// </summary>
	public rgxYear()
		: base("^(?<Year>\\*|(?:_|1|2)(?:_|[5-9]|0)(?:_|[0-9])(?:_|[0-9]))$",
			System.Text.RegularExpressions.RegexOptions.Compiled | System.Text.RegularExpressions.RegexOptions.IgnoreCase | System.Text.RegularExpressions.RegexOptions.Singleline | System.Text.RegularExpressions.RegexOptions.ExplicitCapture)
	{
	}
}
}
