namespace Fuzzy_Logic_Library
{
	/// <summary>
	/// A named term with the range it covers.
	/// </summary>
	public class FuzzyBasic
	{
		/// <summary>The term.</summary>
		public string Name { get; set; }
		/// <summary>The lowest value of the range.</summary>
		public double Minimum { get; set; }
		/// <summary>The highest value of the range.</summary>
		public double Maximum { get; set; }
	}
}
