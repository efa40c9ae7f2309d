namespace Fuzzy_Logic_Library
{
	/// <summary>
	/// A FuzzyBasic range that also holds a number and its membership.
	/// </summary>
	public class FuzzyNumber : FuzzyBasic
	{
		/// <summary>The number in the range; FuzzyNumberSet sets it to its FuzzySetValue or 0.</summary>
		public double Number { get; set; }
		/// <summary>The degree of membership.</summary>
		public double Membership { get; set; }

		/// <summary>
		/// The default constructor for the FuzzyNumber class.
		/// </summary>
		public FuzzyNumber(){}

		/// <summary>
		/// Creates a FuzzyNumber with a number and its range.
		/// </summary>
		public FuzzyNumber(double number,double minimum,double maximum)
		{
			Number=number;
			Minimum=minimum;
			Maximum=maximum;
		}

		/// <summary>
		/// Creates a copy of another FuzzyNumber.
		/// </summary>
		public FuzzyNumber(FuzzyNumber fuzzyNum)
		{
			Name=fuzzyNum.Name;
			Minimum=fuzzyNum.Minimum;
			Maximum=fuzzyNum.Maximum;
			Number=fuzzyNum.Number;
			Membership=fuzzyNum.Membership;
		}
	}
}
